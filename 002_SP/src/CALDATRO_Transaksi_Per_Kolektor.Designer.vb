<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CALDATRO_Transaksi_Per_Kolektor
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
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtKolektor = New System.Windows.Forms.TextBox
        Me.txtNama = New System.Windows.Forms.TextBox
        Me.btnCari = New System.Windows.Forms.Button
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
        Me.GroupBox1.Size = New System.Drawing.Size(380, 58)
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Kolektor"
        Me.GroupBox1.Name = "GroupBox1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(15, 24)
        Me.Label3.Text = "ID"
        Me.Label3.Name = "Label3"
        Me.GroupBox1.Controls.Add(Me.Label3)
        '
        'txtKolektor
        '
        Me.txtKolektor.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtKolektor.Location = New System.Drawing.Point(53, 20)
        Me.txtKolektor.Size = New System.Drawing.Size(80, 25)
        Me.txtKolektor.TabIndex = 2
        Me.txtKolektor.Name = "txtKolektor"
        Me.GroupBox1.Controls.Add(Me.txtKolektor)
        '
        'txtNama
        '
        Me.txtNama.Enabled = False
        Me.txtNama.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNama.Location = New System.Drawing.Point(139, 20)
        Me.txtNama.Size = New System.Drawing.Size(200, 25)
        Me.txtNama.TabIndex = 3
        Me.txtNama.Name = "txtNama"
        Me.GroupBox1.Controls.Add(Me.txtNama)
        '
        'btnCari
        '
        Me.btnCari.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCari.Location = New System.Drawing.Point(343, 20)
        Me.btnCari.Size = New System.Drawing.Size(31, 25)
        Me.btnCari.TabIndex = 4
        Me.btnCari.Text = "F5"
        Me.btnCari.UseVisualStyleBackColor = True
        Me.btnCari.Name = "btnCari"
        Me.GroupBox1.Controls.Add(Me.btnCari)
        '
        'btnPrint
        '
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Location = New System.Drawing.Point(228, 145)
        Me.btnPrint.Size = New System.Drawing.Size(75, 39)
        Me.btnPrint.TabIndex = 5
        Me.btnPrint.Text = "Cetak"
        Me.btnPrint.UseVisualStyleBackColor = True
        Me.btnPrint.Name = "btnPrint"
        '
        'btnTutup
        '
        Me.btnTutup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTutup.Location = New System.Drawing.Point(313, 145)
        Me.btnTutup.Size = New System.Drawing.Size(75, 39)
        Me.btnTutup.TabIndex = 6
        Me.btnTutup.Text = "Esc"
        Me.btnTutup.UseVisualStyleBackColor = True
        Me.btnTutup.Name = "btnTutup"
        '
        'CALDATRO_Transaksi_Per_Kolektor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnTutup
        Me.ClientSize = New System.Drawing.Size(400, 200)
        Me.Controls.Add(Me.GroupBox)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnTutup)
        Me.Name = "CALDATRO_Transaksi_Per_Kolektor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Transaksi Tabungan Berjangka Per Kolektor"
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
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtKolektor As System.Windows.Forms.TextBox
    Friend WithEvents txtNama As System.Windows.Forms.TextBox
    Friend WithEvents btnCari As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnTutup As System.Windows.Forms.Button
End Class
