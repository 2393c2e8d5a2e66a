<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CALDATRO_Transaksi_Per_Nasabah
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CALDATRO_Transaksi_Per_Nasabah))
        Me.btnPrint = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtNama = New System.Windows.Forms.TextBox
        Me.txtNo_Rek = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtSampai = New System.Windows.Forms.DateTimePicker
        Me.dtDari = New System.Windows.Forms.DateTimePicker
        Me.btnRecalulate = New System.Windows.Forms.Button
        Me.PB = New System.Windows.Forms.ProgressBar
        Me.btnTutup = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnPrintPassbook = New System.Windows.Forms.Button
        Me.txtJumlahBaris = New System.Windows.Forms.TextBox
        Me.txtNo_Trx = New System.Windows.Forms.TextBox
        Me.txtBarisMulai = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.CR = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.DG = New System.Windows.Forms.DataGridView
        Me.btnLayout = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ForeColor = System.Drawing.Color.Black
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(200, 364)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(69, 57)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "Cetak"
        Me.btnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtNama)
        Me.GroupBox1.Controls.Add(Me.txtNo_Rek)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 52)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(331, 102)
        Me.GroupBox1.TabIndex = 229
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Nasabah"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label7.Location = New System.Drawing.Point(21, 63)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 17)
        Me.Label7.TabIndex = 153
        Me.Label7.Text = "Nama"
        '
        'txtNama
        '
        Me.txtNama.Enabled = False
        Me.txtNama.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNama.Location = New System.Drawing.Point(77, 60)
        Me.txtNama.Name = "txtNama"
        Me.txtNama.Size = New System.Drawing.Size(246, 25)
        Me.txtNama.TabIndex = 151
        '
        'txtNo_Rek
        '
        Me.txtNo_Rek.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNo_Rek.Location = New System.Drawing.Point(77, 29)
        Me.txtNo_Rek.Name = "txtNo_Rek"
        Me.txtNo_Rek.Size = New System.Drawing.Size(115, 25)
        Me.txtNo_Rek.TabIndex = 0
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(171, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 17)
        Me.Label1.TabIndex = 233
        Me.Label1.Text = "Sampai"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label5.Location = New System.Drawing.Point(7, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 17)
        Me.Label5.TabIndex = 231
        Me.Label5.Text = "Dari"
        '
        'dtSampai
        '
        Me.dtSampai.Enabled = False
        Me.dtSampai.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.dtSampai.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtSampai.Location = New System.Drawing.Point(228, 12)
        Me.dtSampai.Name = "dtSampai"
        Me.dtSampai.Size = New System.Drawing.Size(113, 25)
        Me.dtSampai.TabIndex = 232
        '
        'dtDari
        '
        Me.dtDari.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.dtDari.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDari.Location = New System.Drawing.Point(45, 12)
        Me.dtDari.Name = "dtDari"
        Me.dtDari.Size = New System.Drawing.Size(113, 25)
        Me.dtDari.TabIndex = 230
        '
        'btnRecalulate
        '
        Me.btnRecalulate.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnRecalulate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnRecalulate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRecalulate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRecalulate.ForeColor = System.Drawing.Color.Black
        Me.btnRecalulate.Image = CType(resources.GetObject("btnRecalulate.Image"), System.Drawing.Image)
        Me.btnRecalulate.Location = New System.Drawing.Point(10, 364)
        Me.btnRecalulate.Name = "btnRecalulate"
        Me.btnRecalulate.Size = New System.Drawing.Size(148, 57)
        Me.btnRecalulate.TabIndex = 234
        Me.btnRecalulate.Text = "&Kalkulasi Ulang Saldo"
        Me.btnRecalulate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRecalulate.UseVisualStyleBackColor = True
        '
        'PB
        '
        Me.PB.Location = New System.Drawing.Point(10, 341)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(331, 22)
        Me.PB.TabIndex = 235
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
        Me.btnTutup.Location = New System.Drawing.Point(272, 364)
        Me.btnTutup.Name = "btnTutup"
        Me.btnTutup.Size = New System.Drawing.Size(69, 56)
        Me.btnTutup.TabIndex = 236
        Me.btnTutup.Text = "&Tutup"
        Me.btnTutup.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTutup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnTutup.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnLayout)
        Me.GroupBox2.Controls.Add(Me.btnPrintPassbook)
        Me.GroupBox2.Controls.Add(Me.txtJumlahBaris)
        Me.GroupBox2.Controls.Add(Me.txtNo_Trx)
        Me.GroupBox2.Controls.Add(Me.txtBarisMulai)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(10, 160)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(331, 152)
        Me.GroupBox2.TabIndex = 237
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Cetak Buku / Print Passbook"
        '
        'btnPrintPassbook
        '
        Me.btnPrintPassbook.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPrintPassbook.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrintPassbook.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintPassbook.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintPassbook.ForeColor = System.Drawing.Color.Black
        Me.btnPrintPassbook.Image = CType(resources.GetObject("btnPrintPassbook.Image"), System.Drawing.Image)
        Me.btnPrintPassbook.Location = New System.Drawing.Point(218, 54)
        Me.btnPrintPassbook.Name = "btnPrintPassbook"
        Me.btnPrintPassbook.Size = New System.Drawing.Size(99, 57)
        Me.btnPrintPassbook.TabIndex = 158
        Me.btnPrintPassbook.Text = "Cetak Buku"
        Me.btnPrintPassbook.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPrintPassbook.UseVisualStyleBackColor = True
        '
        'txtJumlahBaris
        '
        Me.txtJumlahBaris.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJumlahBaris.Location = New System.Drawing.Point(132, 86)
        Me.txtJumlahBaris.Name = "txtJumlahBaris"
        Me.txtJumlahBaris.Size = New System.Drawing.Size(80, 25)
        Me.txtJumlahBaris.TabIndex = 157
        '
        'txtNo_Trx
        '
        Me.txtNo_Trx.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNo_Trx.Location = New System.Drawing.Point(106, 19)
        Me.txtNo_Trx.Name = "txtNo_Trx"
        Me.txtNo_Trx.Size = New System.Drawing.Size(211, 25)
        Me.txtNo_Trx.TabIndex = 153
        '
        'txtBarisMulai
        '
        Me.txtBarisMulai.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBarisMulai.Location = New System.Drawing.Point(132, 55)
        Me.txtBarisMulai.Name = "txtBarisMulai"
        Me.txtBarisMulai.Size = New System.Drawing.Size(80, 25)
        Me.txtBarisMulai.TabIndex = 156
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(15, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 17)
        Me.Label2.TabIndex = 152
        Me.Label2.Text = "No_Trx Mulai"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label6.Location = New System.Drawing.Point(15, 89)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 17)
        Me.Label6.TabIndex = 155
        Me.Label6.Text = "Jml. Baris (Maks.)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label4.Location = New System.Drawing.Point(15, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 17)
        Me.Label4.TabIndex = 154
        Me.Label4.Text = "Mulai Baris"
        '
        'CR
        '
        Me.CR.ActiveViewIndex = -1
        Me.CR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CR.DisplayGroupTree = False
        Me.CR.Location = New System.Drawing.Point(398, 400)
        Me.CR.Name = "CR"
        Me.CR.SelectionFormula = ""
        Me.CR.Size = New System.Drawing.Size(331, 18)
        Me.CR.TabIndex = 238
        Me.CR.ViewTimeSelectionFormula = ""
        Me.CR.Visible = False
        '
        'DG
        '
        Me.DG.AllowUserToAddRows = False
        Me.DG.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG.Location = New System.Drawing.Point(351, 12)
        Me.DG.Name = "DG"
        Me.DG.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DG.Size = New System.Drawing.Size(598, 409)
        Me.DG.TabIndex = 239
        '
        'btnLayout
        '
        Me.btnLayout.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnLayout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLayout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLayout.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLayout.ForeColor = System.Drawing.Color.Black
        Me.btnLayout.Location = New System.Drawing.Point(218, 117)
        Me.btnLayout.Name = "btnLayout"
        Me.btnLayout.Size = New System.Drawing.Size(99, 26)
        Me.btnLayout.TabIndex = 161
        Me.btnLayout.Text = "Layout"
        Me.btnLayout.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnLayout.UseVisualStyleBackColor = True
        '
        'CALDATRO_Transaksi_Per_Nasabah
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnTutup
        Me.ClientSize = New System.Drawing.Size(961, 429)
        Me.Controls.Add(Me.DG)
        Me.Controls.Add(Me.CR)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnTutup)
        Me.Controls.Add(Me.PB)
        Me.Controls.Add(Me.btnRecalulate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dtSampai)
        Me.Controls.Add(Me.dtDari)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnPrint)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CALDATRO_Transaksi_Per_Nasabah"
        Me.Text = "Transaksi Tabungan Berjangka Per Nasabah"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNama As System.Windows.Forms.TextBox
    Friend WithEvents txtNo_Rek As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtSampai As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtDari As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnRecalulate As System.Windows.Forms.Button
    Friend WithEvents PB As System.Windows.Forms.ProgressBar
    Friend WithEvents btnTutup As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPrintPassbook As System.Windows.Forms.Button
    Friend WithEvents txtJumlahBaris As System.Windows.Forms.TextBox
    Friend WithEvents txtNo_Trx As System.Windows.Forms.TextBox
    Friend WithEvents txtBarisMulai As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CR As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents DG As System.Windows.Forms.DataGridView
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnLayout As System.Windows.Forms.Button
End Class
