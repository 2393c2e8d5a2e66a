<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Proses_Komparatif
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
        Me.dtSampai = New System.Windows.Forms.DateTimePicker()
        Me.PB = New System.Windows.Forms.ProgressBar()
        Me.btnProses = New System.Windows.Forms.Button()
        Me.btnTutup = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Periode"
        '
        'dtSampai
        '
        Me.dtSampai.CustomFormat = "MMMM yyyy"
        Me.dtSampai.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.dtSampai.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtSampai.Location = New System.Drawing.Point(100, 12)
        Me.dtSampai.Name = "dtSampai"
        Me.dtSampai.Size = New System.Drawing.Size(180, 25)
        Me.dtSampai.TabIndex = 1
        '
        'PB
        '
        Me.PB.Location = New System.Drawing.Point(12, 50)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(336, 20)
        Me.PB.TabIndex = 2
        '
        'btnProses
        '
        Me.btnProses.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProses.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnProses.Location = New System.Drawing.Point(222, 80)
        Me.btnProses.Name = "btnProses"
        Me.btnProses.Size = New System.Drawing.Size(60, 39)
        Me.btnProses.TabIndex = 3
        Me.btnProses.Text = "&Proses"
        Me.btnProses.UseVisualStyleBackColor = True
        '
        'btnTutup
        '
        Me.btnTutup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTutup.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnTutup.Location = New System.Drawing.Point(288, 80)
        Me.btnTutup.Name = "btnTutup"
        Me.btnTutup.Size = New System.Drawing.Size(60, 39)
        Me.btnTutup.TabIndex = 4
        Me.btnTutup.Text = "&Tutup"
        Me.btnTutup.UseVisualStyleBackColor = True
        '
        'Proses_Komparatif
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 130)
        Me.Controls.Add(Me.btnTutup)
        Me.Controls.Add(Me.btnProses)
        Me.Controls.Add(Me.PB)
        Me.Controls.Add(Me.dtSampai)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Proses_Komparatif"
        Me.Text = "Proses Laporan Komparatif"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtSampai As System.Windows.Forms.DateTimePicker
    Friend WithEvents PB As System.Windows.Forms.ProgressBar
    Friend WithEvents btnProses As System.Windows.Forms.Button
    Friend WithEvents btnTutup As System.Windows.Forms.Button
End Class
