<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Report_Accounting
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
        Me.GroupBox = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtDari = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtSampai = New System.Windows.Forms.DateTimePicker
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rdoNH = New System.Windows.Forms.RadioButton
        Me.rdoNP = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboLaporan = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboRupiah = New System.Windows.Forms.ComboBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnTutup = New System.Windows.Forms.Button
        Me.GroupBox.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox
        '
        Me.GroupBox.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.GroupBox.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox.Size = New System.Drawing.Size(380, 58)
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "Periode"
        Me.GroupBox.Name = "GroupBox"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label5.Location = New System.Drawing.Point(15, 24)
        Me.Label5.Text = "Dari"
        Me.Label5.Name = "Label5"
        Me.GroupBox.Controls.Add(Me.Label5)
        '
        'dtDari
        '
        Me.dtDari.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.dtDari.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDari.Location = New System.Drawing.Point(53, 20)
        Me.dtDari.Size = New System.Drawing.Size(113, 25)
        Me.dtDari.TabIndex = 0
        Me.dtDari.Name = "dtDari"
        Me.GroupBox.Controls.Add(Me.dtDari)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(190, 24)
        Me.Label1.Text = "Sampai"
        Me.Label1.Name = "Label1"
        Me.GroupBox.Controls.Add(Me.Label1)
        '
        'dtSampai
        '
        Me.dtSampai.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.dtSampai.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtSampai.Location = New System.Drawing.Point(250, 20)
        Me.dtSampai.Size = New System.Drawing.Size(113, 25)
        Me.dtSampai.TabIndex = 1
        Me.dtSampai.Name = "dtSampai"
        Me.GroupBox.Controls.Add(Me.dtSampai)
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 76)
        Me.GroupBox1.Size = New System.Drawing.Size(380, 118)
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Laporan"
        Me.GroupBox1.Name = "GroupBox1"
        '
        'rdoNH
        '
        Me.rdoNH.AutoSize = True
        Me.rdoNH.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.rdoNH.Location = New System.Drawing.Point(15, 20)
        Me.rdoNH.TabIndex = 2
        Me.rdoNH.Text = "Internal"
        Me.rdoNH.UseVisualStyleBackColor = True
        Me.rdoNH.Name = "rdoNH"
        Me.GroupBox1.Controls.Add(Me.rdoNH)
        '
        'rdoNP
        '
        Me.rdoNP.AutoSize = True
        Me.rdoNP.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.rdoNP.Location = New System.Drawing.Point(190, 20)
        Me.rdoNP.TabIndex = 3
        Me.rdoNP.Text = "Resmi / Dinas"
        Me.rdoNP.UseVisualStyleBackColor = True
        Me.rdoNP.Name = "rdoNP"
        Me.GroupBox1.Controls.Add(Me.rdoNP)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(15, 53)
        Me.Label2.Text = "Jenis"
        Me.Label2.Name = "Label2"
        Me.GroupBox1.Controls.Add(Me.Label2)
        '
        'cboLaporan
        '
        Me.cboLaporan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLaporan.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboLaporan.Location = New System.Drawing.Point(90, 50)
        Me.cboLaporan.Size = New System.Drawing.Size(280, 25)
        Me.cboLaporan.TabIndex = 4
        Me.cboLaporan.Name = "cboLaporan"
        Me.GroupBox1.Controls.Add(Me.cboLaporan)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(15, 84)
        Me.Label3.Text = "Satuan"
        Me.Label3.Name = "Label3"
        Me.GroupBox1.Controls.Add(Me.Label3)
        '
        'cboRupiah
        '
        Me.cboRupiah.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRupiah.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboRupiah.Location = New System.Drawing.Point(90, 81)
        Me.cboRupiah.Size = New System.Drawing.Size(180, 25)
        Me.cboRupiah.TabIndex = 5
        Me.cboRupiah.Name = "cboRupiah"
        Me.GroupBox1.Controls.Add(Me.cboRupiah)
        '
        'btnPrint
        '
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Location = New System.Drawing.Point(228, 205)
        Me.btnPrint.Size = New System.Drawing.Size(75, 39)
        Me.btnPrint.TabIndex = 6
        Me.btnPrint.Text = "Cetak"
        Me.btnPrint.UseVisualStyleBackColor = True
        Me.btnPrint.Name = "btnPrint"
        '
        'btnTutup
        '
        Me.btnTutup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTutup.Location = New System.Drawing.Point(313, 205)
        Me.btnTutup.Size = New System.Drawing.Size(75, 39)
        Me.btnTutup.TabIndex = 7
        Me.btnTutup.Text = "Esc"
        Me.btnTutup.UseVisualStyleBackColor = True
        Me.btnTutup.Name = "btnTutup"
        '
        'Report_Accounting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnTutup
        Me.ClientSize = New System.Drawing.Size(400, 260)
        Me.Controls.Add(Me.GroupBox)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnTutup)
        Me.Name = "Report_Accounting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Laporan Keuangan"
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtDari As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtSampai As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoNH As System.Windows.Forms.RadioButton
    Friend WithEvents rdoNP As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboLaporan As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboRupiah As System.Windows.Forms.ComboBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnTutup As System.Windows.Forms.Button
End Class
