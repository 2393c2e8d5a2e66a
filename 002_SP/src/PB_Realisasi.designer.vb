<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PB_Realisasi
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtSampai = New System.Windows.Forms.DateTimePicker
        Me.dtDari = New System.Windows.Forms.DateTimePicker
        Me.btnAll = New System.Windows.Forms.Button
        Me.btnPerKolektor = New System.Windows.Forms.Button
        Me.btnRekapKolektor = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(171, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 17)
        Me.Label1.TabIndex = 151
        Me.Label1.Text = "Sampai"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label5.Location = New System.Drawing.Point(7, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 17)
        Me.Label5.TabIndex = 149
        Me.Label5.Text = "Dari"
        '
        'dtSampai
        '
        Me.dtSampai.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.dtSampai.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtSampai.Location = New System.Drawing.Point(228, 12)
        Me.dtSampai.Name = "dtSampai"
        Me.dtSampai.Size = New System.Drawing.Size(113, 25)
        Me.dtSampai.TabIndex = 150
        '
        'dtDari
        '
        Me.dtDari.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.dtDari.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDari.Location = New System.Drawing.Point(45, 12)
        Me.dtDari.Name = "dtDari"
        Me.dtDari.Size = New System.Drawing.Size(113, 25)
        Me.dtDari.TabIndex = 148
        '
        'btnAll
        '
        Me.btnAll.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnAll.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAll.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAll.ForeColor = System.Drawing.Color.Black
        Me.btnAll.Location = New System.Drawing.Point(44, 59)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(297, 30)
        Me.btnAll.TabIndex = 204
        Me.btnAll.Text = "Cetak Semua"
        Me.btnAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAll.UseVisualStyleBackColor = True
        '
        'btnPerKolektor
        '
        Me.btnPerKolektor.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPerKolektor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPerKolektor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPerKolektor.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPerKolektor.ForeColor = System.Drawing.Color.Black
        Me.btnPerKolektor.Location = New System.Drawing.Point(43, 95)
        Me.btnPerKolektor.Name = "btnPerKolektor"
        Me.btnPerKolektor.Size = New System.Drawing.Size(297, 30)
        Me.btnPerKolektor.TabIndex = 205
        Me.btnPerKolektor.Text = "Cetak Group By Kolektor"
        Me.btnPerKolektor.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnPerKolektor.UseVisualStyleBackColor = True
        '
        'btnRekapKolektor
        '
        Me.btnRekapKolektor.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnRekapKolektor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRekapKolektor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRekapKolektor.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRekapKolektor.ForeColor = System.Drawing.Color.Black
        Me.btnRekapKolektor.Location = New System.Drawing.Point(44, 131)
        Me.btnRekapKolektor.Name = "btnRekapKolektor"
        Me.btnRekapKolektor.Size = New System.Drawing.Size(297, 30)
        Me.btnRekapKolektor.TabIndex = 206
        Me.btnRekapKolektor.Text = "Cetak Rekap Kolektor"
        Me.btnRekapKolektor.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnRekapKolektor.UseVisualStyleBackColor = True
        '
        'PB_Realisasi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(354, 179)
        Me.Controls.Add(Me.btnRekapKolektor)
        Me.Controls.Add(Me.btnPerKolektor)
        Me.Controls.Add(Me.btnAll)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dtSampai)
        Me.Controls.Add(Me.dtDari)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PB_Realisasi"
        Me.Text = "Periode Realisasi"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtSampai As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtDari As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnAll As System.Windows.Forms.Button
    Friend WithEvents btnPerKolektor As System.Windows.Forms.Button
    Friend WithEvents btnRekapKolektor As System.Windows.Forms.Button
End Class
