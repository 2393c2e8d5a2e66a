<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DB_Maintenance
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DB_Maintenance))
        Me.cmbbackup = New System.Windows.Forms.Button()
        Me.cmdrestore = New System.Windows.Forms.Button()
        Me.PB = New System.Windows.Forms.ProgressBar()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.btnQuery = New System.Windows.Forms.Button()
        Me.btnUpdate_Database = New System.Windows.Forms.Button()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cmbbackup
        '
        Me.cmbbackup.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbbackup.Image = CType(resources.GetObject("cmbbackup.Image"), System.Drawing.Image)
        Me.cmbbackup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmbbackup.Location = New System.Drawing.Point(12, 12)
        Me.cmbbackup.Name = "cmbbackup"
        Me.cmbbackup.Size = New System.Drawing.Size(88, 46)
        Me.cmbbackup.TabIndex = 18
        Me.cmbbackup.Text = "Backup"
        Me.cmbbackup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmbbackup.UseVisualStyleBackColor = True
        '
        'cmdrestore
        '
        Me.cmdrestore.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdrestore.Image = CType(resources.GetObject("cmdrestore.Image"), System.Drawing.Image)
        Me.cmdrestore.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdrestore.Location = New System.Drawing.Point(232, 12)
        Me.cmdrestore.Name = "cmdrestore"
        Me.cmdrestore.Size = New System.Drawing.Size(95, 46)
        Me.cmdrestore.TabIndex = 19
        Me.cmdrestore.Text = "Restore"
        Me.cmdrestore.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdrestore.UseVisualStyleBackColor = True
        '
        'PB
        '
        Me.PB.Location = New System.Drawing.Point(12, 293)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(315, 23)
        Me.PB.TabIndex = 20
        Me.PB.Visible = False
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "Bakup files (*.Bak)|*.Bak"
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.Filter = "Bakup files (*.Bak)|*.Bak"
        '
        'btnQuery
        '
        Me.btnQuery.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQuery.Image = CType(resources.GetObject("btnQuery.Image"), System.Drawing.Image)
        Me.btnQuery.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnQuery.Location = New System.Drawing.Point(100, 64)
        Me.btnQuery.Name = "btnQuery"
        Me.btnQuery.Size = New System.Drawing.Size(132, 46)
        Me.btnQuery.TabIndex = 21
        Me.btnQuery.Text = "Run Query"
        Me.btnQuery.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnQuery.UseVisualStyleBackColor = True
        '
        'btnUpdate_Database
        '
        Me.btnUpdate_Database.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate_Database.Image = CType(resources.GetObject("btnUpdate_Database.Image"), System.Drawing.Image)
        Me.btnUpdate_Database.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdate_Database.Location = New System.Drawing.Point(76, 116)
        Me.btnUpdate_Database.Name = "btnUpdate_Database"
        Me.btnUpdate_Database.Size = New System.Drawing.Size(189, 53)
        Me.btnUpdate_Database.TabIndex = 26
        Me.btnUpdate_Database.Text = "Run Database Update"
        Me.btnUpdate_Database.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdate_Database.UseVisualStyleBackColor = True
        '
        'btnImport
        '
        Me.btnImport.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImport.Image = CType(resources.GetObject("btnImport.Image"), System.Drawing.Image)
        Me.btnImport.Location = New System.Drawing.Point(76, 175)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(189, 53)
        Me.btnImport.TabIndex = 28
        Me.btnImport.Text = "Import Data"
        Me.btnImport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnImport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.Image = CType(resources.GetObject("btnReset.Image"), System.Drawing.Image)
        Me.btnReset.Location = New System.Drawing.Point(76, 234)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(189, 53)
        Me.btnReset.TabIndex = 29
        Me.btnReset.Text = "RESET JURNAL"
        Me.btnReset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnReset.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'DB_Maintenance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(336, 333)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.btnUpdate_Database)
        Me.Controls.Add(Me.btnQuery)
        Me.Controls.Add(Me.PB)
        Me.Controls.Add(Me.cmdrestore)
        Me.Controls.Add(Me.cmbbackup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DB_Maintenance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Database Maintenance"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbbackup As System.Windows.Forms.Button
    Friend WithEvents cmdrestore As System.Windows.Forms.Button
    Friend WithEvents PB As System.Windows.Forms.ProgressBar
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents btnQuery As System.Windows.Forms.Button
    Friend WithEvents btnUpdate_Database As System.Windows.Forms.Button
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
End Class
