<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PB_Angsuran_Per_Nasabah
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PB_Angsuran_Per_Nasabah))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtSisa = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtPinjaman = New System.Windows.Forms.TextBox
        Me.btnCari = New System.Windows.Forms.Button
        Me.txtNama = New System.Windows.Forms.TextBox
        Me.txtNo_Rek = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnTutup = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnLayout = New System.Windows.Forms.Button
        Me.btnPrintPassbook = New System.Windows.Forms.Button
        Me.txtJumlahBaris = New System.Windows.Forms.TextBox
        Me.txtNo_Trx = New System.Windows.Forms.TextBox
        Me.txtBarisMulai = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.DG = New System.Windows.Forms.DataGridView
        Me.CR = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtSisa)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtPinjaman)
        Me.GroupBox1.Controls.Add(Me.btnCari)
        Me.GroupBox1.Controls.Add(Me.txtNama)
        Me.GroupBox1.Controls.Add(Me.txtNo_Rek)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(329, 158)
        Me.GroupBox1.TabIndex = 229
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Nasabah"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(21, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 17)
        Me.Label1.TabIndex = 176
        Me.Label1.Text = "Nama"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label9.Location = New System.Drawing.Point(33, 125)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 17)
        Me.Label9.TabIndex = 175
        Me.Label9.Text = "Sisa"
        '
        'txtSisa
        '
        Me.txtSisa.Enabled = False
        Me.txtSisa.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSisa.Location = New System.Drawing.Point(77, 122)
        Me.txtSisa.Name = "txtSisa"
        Me.txtSisa.Size = New System.Drawing.Size(246, 25)
        Me.txtSisa.TabIndex = 174
        Me.txtSisa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label8.Location = New System.Drawing.Point(11, 94)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 17)
        Me.Label8.TabIndex = 173
        Me.Label8.Text = "Pinjaman"
        '
        'txtPinjaman
        '
        Me.txtPinjaman.Enabled = False
        Me.txtPinjaman.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPinjaman.Location = New System.Drawing.Point(77, 91)
        Me.txtPinjaman.Name = "txtPinjaman"
        Me.txtPinjaman.Size = New System.Drawing.Size(246, 25)
        Me.txtPinjaman.TabIndex = 172
        Me.txtPinjaman.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnCari
        '
        Me.btnCari.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnCari.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCari.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCari.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCari.ForeColor = System.Drawing.Color.Black
        Me.btnCari.Image = CType(resources.GetObject("btnCari.Image"), System.Drawing.Image)
        Me.btnCari.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCari.Location = New System.Drawing.Point(260, 29)
        Me.btnCari.Name = "btnCari"
        Me.btnCari.Size = New System.Drawing.Size(60, 25)
        Me.btnCari.TabIndex = 171
        Me.btnCari.Text = "Cari"
        Me.btnCari.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCari.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCari.UseVisualStyleBackColor = True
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
        Me.txtNo_Rek.Size = New System.Drawing.Size(177, 25)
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
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ForeColor = System.Drawing.Color.Black
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(197, 333)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(69, 39)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "Cetak"
        Me.btnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPrint.UseVisualStyleBackColor = True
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
        Me.btnTutup.Location = New System.Drawing.Point(272, 333)
        Me.btnTutup.Name = "btnTutup"
        Me.btnTutup.Size = New System.Drawing.Size(69, 39)
        Me.btnTutup.TabIndex = 230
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
        Me.GroupBox2.Location = New System.Drawing.Point(12, 176)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(329, 151)
        Me.GroupBox2.TabIndex = 238
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Cetak Buku"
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
        Me.btnLayout.TabIndex = 159
        Me.btnLayout.Text = "Layout"
        Me.btnLayout.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnLayout.UseVisualStyleBackColor = True
        '
        'btnPrintPassbook
        '
        Me.btnPrintPassbook.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPrintPassbook.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrintPassbook.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintPassbook.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintPassbook.ForeColor = System.Drawing.Color.Black
        Me.btnPrintPassbook.Image = CType(resources.GetObject("btnPrintPassbook.Image"), System.Drawing.Image)
        Me.btnPrintPassbook.Location = New System.Drawing.Point(218, 55)
        Me.btnPrintPassbook.Name = "btnPrintPassbook"
        Me.btnPrintPassbook.Size = New System.Drawing.Size(99, 56)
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
        'DG
        '
        Me.DG.AllowUserToAddRows = False
        Me.DG.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DG.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DG.DefaultCellStyle = DataGridViewCellStyle4
        Me.DG.Location = New System.Drawing.Point(347, 12)
        Me.DG.Name = "DG"
        Me.DG.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DG.Size = New System.Drawing.Size(633, 406)
        Me.DG.TabIndex = 240
        '
        'CR
        '
        Me.CR.ActiveViewIndex = -1
        Me.CR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CR.DisplayGroupTree = False
        Me.CR.Location = New System.Drawing.Point(4, 378)
        Me.CR.Name = "CR"
        Me.CR.SelectionFormula = ""
        Me.CR.Size = New System.Drawing.Size(331, 18)
        Me.CR.TabIndex = 241
        Me.CR.ViewTimeSelectionFormula = ""
        Me.CR.Visible = False
        '
        'PB_Angsuran_Per_Nasabah
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnTutup
        Me.ClientSize = New System.Drawing.Size(985, 425)
        Me.Controls.Add(Me.CR)
        Me.Controls.Add(Me.DG)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnTutup)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnPrint)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PB_Angsuran_Per_Nasabah"
        Me.Text = "Laporan Transaksi Pinjaman"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNama As System.Windows.Forms.TextBox
    Friend WithEvents txtNo_Rek As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnCari As System.Windows.Forms.Button
    Friend WithEvents btnTutup As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPrintPassbook As System.Windows.Forms.Button
    Friend WithEvents txtJumlahBaris As System.Windows.Forms.TextBox
    Friend WithEvents txtNo_Trx As System.Windows.Forms.TextBox
    Friend WithEvents txtBarisMulai As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DG As System.Windows.Forms.DataGridView
    Friend WithEvents CR As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSisa As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPinjaman As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnLayout As System.Windows.Forms.Button
End Class
