<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tutup_Buku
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Tutup_Buku))
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtSampai = New System.Windows.Forms.DateTimePicker
        Me.btnProses = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtDari = New System.Windows.Forms.DateTimePicker
        Me.PB = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 44)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 17)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Periode Akhir : "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtSampai
        '
        Me.dtSampai.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtSampai.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtSampai.Location = New System.Drawing.Point(172, 41)
        Me.dtSampai.Name = "dtSampai"
        Me.dtSampai.Size = New System.Drawing.Size(113, 25)
        Me.dtSampai.TabIndex = 11
        Me.dtSampai.Value = New Date(2012, 1, 5, 0, 0, 0, 0)
        '
        'btnProses
        '
        Me.btnProses.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProses.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProses.Image = CType(resources.GetObject("btnProses.Image"), System.Drawing.Image)
        Me.btnProses.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnProses.Location = New System.Drawing.Point(172, 72)
        Me.btnProses.Name = "btnProses"
        Me.btnProses.Size = New System.Drawing.Size(113, 50)
        Me.btnProses.TabIndex = 12
        Me.btnProses.Text = "Proses"
        Me.btnProses.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnProses.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnProses.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 9)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 17)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Periode Awal : "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtDari
        '
        Me.dtDari.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDari.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDari.Location = New System.Drawing.Point(172, 6)
        Me.dtDari.Name = "dtDari"
        Me.dtDari.Size = New System.Drawing.Size(113, 25)
        Me.dtDari.TabIndex = 14
        Me.dtDari.Value = New Date(2012, 1, 5, 0, 0, 0, 0)
        '
        'PB
        '
        Me.PB.Location = New System.Drawing.Point(17, 140)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(268, 23)
        Me.PB.TabIndex = 15
        '
        'Tutup_Buku
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(297, 172)
        Me.Controls.Add(Me.PB)
        Me.Controls.Add(Me.dtDari)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnProses)
        Me.Controls.Add(Me.dtSampai)
        Me.Controls.Add(Me.Label3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Tutup_Buku"
        Me.Text = "Tutup_Buku"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtSampai As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnProses As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtDari As System.Windows.Forms.DateTimePicker
    Friend WithEvents PB As System.Windows.Forms.ProgressBar
End Class
