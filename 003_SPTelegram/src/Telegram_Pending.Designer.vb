<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Telegram_Pending
    Inherits MetroFramework.Forms.MetroForm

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
        Me.lblBot = New System.Windows.Forms.Label()
        Me.lblExpired = New System.Windows.Forms.Label()
        Me.btnRefreshExpired = New System.Windows.Forms.Button()
        Me.btnSetting = New System.Windows.Forms.Button()
        Me.btnPending = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.SuspendLayout()
        '
        'lblBot
        '
        Me.lblBot.AutoSize = True
        Me.lblBot.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBot.Location = New System.Drawing.Point(23, 70)
        Me.lblBot.Name = "lblBot"
        Me.lblBot.Size = New System.Drawing.Size(40, 17)
        Me.lblBot.TabIndex = 0
        Me.lblBot.Text = "Bot :"
        '
        'lblExpired
        '
        Me.lblExpired.AutoSize = True
        Me.lblExpired.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpired.Location = New System.Drawing.Point(23, 95)
        Me.lblExpired.Name = "lblExpired"
        Me.lblExpired.Size = New System.Drawing.Size(40, 17)
        Me.lblExpired.TabIndex = 1
        Me.lblExpired.Text = "Expired :"
        '
        'btnRefreshExpired
        '
        Me.btnRefreshExpired.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRefreshExpired.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshExpired.Location = New System.Drawing.Point(23, 130)
        Me.btnRefreshExpired.Name = "btnRefreshExpired"
        Me.btnRefreshExpired.Size = New System.Drawing.Size(84, 30)
        Me.btnRefreshExpired.TabIndex = 2
        Me.btnRefreshExpired.Text = "Refresh"
        Me.btnRefreshExpired.UseVisualStyleBackColor = True
        '
        'btnSetting
        '
        Me.btnSetting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSetting.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetting.Location = New System.Drawing.Point(113, 130)
        Me.btnSetting.Name = "btnSetting"
        Me.btnSetting.Size = New System.Drawing.Size(84, 30)
        Me.btnSetting.TabIndex = 3
        Me.btnSetting.Text = "Setting"
        Me.btnSetting.UseVisualStyleBackColor = True
        '
        'btnPending
        '
        Me.btnPending.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPending.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPending.Location = New System.Drawing.Point(203, 130)
        Me.btnPending.Name = "btnPending"
        Me.btnPending.Size = New System.Drawing.Size(84, 30)
        Me.btnPending.TabIndex = 4
        Me.btnPending.Text = "Pending SMS"
        Me.btnPending.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(293, 130)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(84, 30)
        Me.btnExit.TabIndex = 5
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'TrayIcon
        '
        Me.TrayIcon.Text = "Telegram Bot"
        '
        'Telegram_Pending
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 180)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnPending)
        Me.Controls.Add(Me.btnSetting)
        Me.Controls.Add(Me.btnRefreshExpired)
        Me.Controls.Add(Me.lblExpired)
        Me.Controls.Add(Me.lblBot)
        Me.MaximizeBox = False
        Me.Name = "Telegram_Pending"
        Me.Text = "Telegram Bot"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblBot As System.Windows.Forms.Label
    Friend WithEvents lblExpired As System.Windows.Forms.Label
    Friend WithEvents btnRefreshExpired As System.Windows.Forms.Button
    Friend WithEvents btnSetting As System.Windows.Forms.Button
    Friend WithEvents btnPending As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
End Class
