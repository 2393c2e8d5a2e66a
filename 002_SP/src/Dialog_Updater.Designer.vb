<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog_Updater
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
        Me.lblVersi = New System.Windows.Forms.Label()
        Me.RTB = New System.Windows.Forms.RichTextBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblVersi
        '
        Me.lblVersi.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblVersi.Location = New System.Drawing.Point(10, 10)
        Me.lblVersi.Name = "lblVersi"
        Me.lblVersi.Size = New System.Drawing.Size(380, 20)
        Me.lblVersi.TabIndex = 0
        '
        'RTB
        '
        Me.RTB.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RTB.Location = New System.Drawing.Point(10, 35)
        Me.RTB.Name = "RTB"
        Me.RTB.Size = New System.Drawing.Size(380, 175)
        Me.RTB.TabIndex = 1
        Me.RTB.ReadOnly = True
        '
        'OK_Button
        '
        Me.OK_Button.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.OK_Button.Location = New System.Drawing.Point(234, 220)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 30)
        Me.OK_Button.TabIndex = 2
        Me.OK_Button.Text = "Update"
        Me.OK_Button.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Cancel_Button.Location = New System.Drawing.Point(315, 220)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 30)
        Me.Cancel_Button.TabIndex = 3
        Me.Cancel_Button.Text = "Nanti"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'Dialog_Updater
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(400, 260)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.RTB)
        Me.Controls.Add(Me.lblVersi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "Dialog_Updater"
        Me.Text = "Update"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblVersi As System.Windows.Forms.Label
    Friend WithEvents RTB As System.Windows.Forms.RichTextBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
