' Lays out a database-upgrade dialog: a progress bar that tops out at 50, a read-only
' white-on-black log box, and Start and OK buttons. The control box is hidden, so the buttons are
' the way to close it.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<Microsoft.VisualBasic.ComClass()> _
Partial Public Class DB_Upgrade
    Inherits System.Windows.Forms.Form

    Dim con As SqlConnection
    Dim cmd As SqlCommand
    Dim ErrorCount As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed even if releasing the component
            ' list throws.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DB_Upgrade))
        Me.OKButton = New System.Windows.Forms.Button
        Me.StartButton = New System.Windows.Forms.Button
        Me.RT2 = New System.Windows.Forms.RichTextBox
        Me.PB = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        '
        'OKButton
        '
        Me.OKButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OKButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.OKButton.Location = New System.Drawing.Point(768, 451)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(75, 23)
        Me.OKButton.TabIndex = 23
        Me.OKButton.Text = "&OK"
        '
        'StartButton
        '
        Me.StartButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StartButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.StartButton.Location = New System.Drawing.Point(12, 451)
        Me.StartButton.Name = "StartButton"
        Me.StartButton.Size = New System.Drawing.Size(75, 23)
        Me.StartButton.TabIndex = 24
        Me.StartButton.Text = "&Start"
        '
        'RT2
        '
        Me.RT2.BackColor = System.Drawing.Color.Black
        Me.RT2.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RT2.ForeColor = System.Drawing.Color.White
        Me.RT2.Location = New System.Drawing.Point(12, 46)
        Me.RT2.Name = "RT2"
        Me.RT2.ReadOnly = True
        Me.RT2.Size = New System.Drawing.Size(831, 399)
        Me.RT2.TabIndex = 25
        Me.RT2.Text = ""
        '
        'PB
        '
        Me.PB.Location = New System.Drawing.Point(12, 12)
        Me.PB.Maximum = 50
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(831, 23)
        Me.PB.TabIndex = 26
        '
        'DB_Upgrade
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(855, 486)
        Me.ControlBox = False
        Me.Controls.Add(Me.PB)
        Me.Controls.Add(Me.RT2)
        Me.Controls.Add(Me.StartButton)
        Me.Controls.Add(Me.OKButton)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DB_Upgrade"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "DB Upgrade"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OKButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Like OKButton, this button has DialogResult.Cancel, so clicking it closes the form when it
    ''' is shown modally.
    ''' </summary>
    Friend WithEvents StartButton As System.Windows.Forms.Button
    Friend WithEvents RT2 As System.Windows.Forms.RichTextBox
    Friend WithEvents PB As System.Windows.Forms.ProgressBar
End Class
