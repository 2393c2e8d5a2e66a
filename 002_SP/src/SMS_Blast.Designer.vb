<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SMS_Blast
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
        Me.rdoTBS = New System.Windows.Forms.RadioButton()
        Me.rdoPB = New System.Windows.Forms.RadioButton()
        Me.txtPesan = New System.Windows.Forms.TextBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.btnKirim = New System.Windows.Forms.Button()
        Me.btnTutup = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'rdoTBS
        '
        Me.rdoTBS.AutoSize = True
        Me.rdoTBS.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.rdoTBS.Location = New System.Drawing.Point(10, 10)
        Me.rdoTBS.Name = "rdoTBS"
        Me.rdoTBS.TabIndex = 0
        Me.rdoTBS.Text = "Nasabah Tabungan"
        Me.rdoTBS.UseVisualStyleBackColor = True
        '
        'rdoPB
        '
        Me.rdoPB.AutoSize = True
        Me.rdoPB.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.rdoPB.Location = New System.Drawing.Point(200, 10)
        Me.rdoPB.Name = "rdoPB"
        Me.rdoPB.TabIndex = 1
        Me.rdoPB.Text = "Nasabah Kredit"
        Me.rdoPB.UseVisualStyleBackColor = True
        '
        'txtPesan
        '
        Me.txtPesan.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPesan.Location = New System.Drawing.Point(10, 40)
        Me.txtPesan.Name = "txtPesan"
        Me.txtPesan.Size = New System.Drawing.Size(400, 180)
        Me.txtPesan.TabIndex = 2
        Me.txtPesan.Multiline = True
        Me.txtPesan.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblStatus.Location = New System.Drawing.Point(10, 230)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(400, 20)
        Me.lblStatus.TabIndex = 3
        '
        'btnKirim
        '
        Me.btnKirim.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnKirim.Location = New System.Drawing.Point(254, 258)
        Me.btnKirim.Name = "btnKirim"
        Me.btnKirim.Size = New System.Drawing.Size(75, 30)
        Me.btnKirim.TabIndex = 4
        Me.btnKirim.Text = "Kirim"
        Me.btnKirim.UseVisualStyleBackColor = True
        '
        'btnTutup
        '
        Me.btnTutup.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnTutup.Location = New System.Drawing.Point(335, 258)
        Me.btnTutup.Name = "btnTutup"
        Me.btnTutup.Size = New System.Drawing.Size(75, 30)
        Me.btnTutup.TabIndex = 5
        Me.btnTutup.Text = "Tutup"
        Me.btnTutup.UseVisualStyleBackColor = True
        '
        'SMS_Blast
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnTutup
        Me.ClientSize = New System.Drawing.Size(420, 300)
        Me.Controls.Add(Me.btnTutup)
        Me.Controls.Add(Me.btnKirim)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.txtPesan)
        Me.Controls.Add(Me.rdoPB)
        Me.Controls.Add(Me.rdoTBS)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "SMS_Blast"
        Me.Text = "SMS Blast"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rdoTBS As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPB As System.Windows.Forms.RadioButton
    Friend WithEvents txtPesan As System.Windows.Forms.TextBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnKirim As System.Windows.Forms.Button
    Friend WithEvents btnTutup As System.Windows.Forms.Button
End Class
