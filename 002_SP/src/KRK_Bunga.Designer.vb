<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KRK_Bunga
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KRK_Bunga))
        Me.lblDate = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PB = New System.Windows.Forms.ProgressBar()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnSimpan = New System.Windows.Forms.Button()
        Me.ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CetakLaporanBebanBungaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CetakBuktiMemorialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CR = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblProcess = New System.Windows.Forms.Label()
        Me.lblRemaining = New System.Windows.Forms.Label()
        Me.PB2 = New System.Windows.Forms.ProgressBar()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtBebanBunga = New System.Windows.Forms.TextBox()
        Me.btnTutup = New System.Windows.Forms.Button()
        Me.ContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDate
        '
        Me.lblDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDate.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblDate.Location = New System.Drawing.Point(551, 34)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(157, 17)
        Me.lblDate.TabIndex = 220
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(485, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 17)
        Me.Label1.TabIndex = 221
        Me.Label1.Text = "Periode :"
        '
        'PB
        '
        Me.PB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PB.Location = New System.Drawing.Point(12, 69)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(696, 39)
        Me.PB.TabIndex = 223
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.ForeColor = System.Drawing.Color.White
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Location = New System.Drawing.Point(220, 262)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(29, 25)
        Me.btnRefresh.TabIndex = 224
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnSimpan
        '
        Me.btnSimpan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSimpan.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSimpan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSimpan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSimpan.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSimpan.ForeColor = System.Drawing.Color.Black
        Me.btnSimpan.Image = CType(resources.GetObject("btnSimpan.Image"), System.Drawing.Image)
        Me.btnSimpan.Location = New System.Drawing.Point(12, 24)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(138, 39)
        Me.btnSimpan.TabIndex = 222
        Me.btnSimpan.Text = "Proses Transaksi"
        Me.btnSimpan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSimpan.UseVisualStyleBackColor = True
        '
        'ContextMenu
        '
        Me.ContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CetakLaporanBebanBungaToolStripMenuItem, Me.CetakBuktiMemorialToolStripMenuItem})
        Me.ContextMenu.Name = "ContextMenu"
        Me.ContextMenu.Size = New System.Drawing.Size(224, 48)
        '
        'CetakLaporanBebanBungaToolStripMenuItem
        '
        Me.CetakLaporanBebanBungaToolStripMenuItem.Name = "CetakLaporanBebanBungaToolStripMenuItem"
        Me.CetakLaporanBebanBungaToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.CetakLaporanBebanBungaToolStripMenuItem.Text = "Cetak Laporan Beban Bunga"
        '
        'CetakBuktiMemorialToolStripMenuItem
        '
        Me.CetakBuktiMemorialToolStripMenuItem.Name = "CetakBuktiMemorialToolStripMenuItem"
        Me.CetakBuktiMemorialToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.CetakBuktiMemorialToolStripMenuItem.Text = "Cetak Bukti Memorial"
        '
        'CR
        '
        Me.CR.ActiveViewIndex = -1
        Me.CR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CR.DisplayGroupTree = False
        Me.CR.Location = New System.Drawing.Point(40, 322)
        Me.CR.Name = "CR"
        Me.CR.SelectionFormula = ""
        Me.CR.Size = New System.Drawing.Size(207, 27)
        Me.CR.TabIndex = 229
        Me.CR.ViewTimeSelectionFormula = ""
        Me.CR.Visible = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(14, 134)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 17)
        Me.Label2.TabIndex = 231
        Me.Label2.Text = "Processing :"
        '
        'lblProcess
        '
        Me.lblProcess.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProcess.AutoSize = True
        Me.lblProcess.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblProcess.Location = New System.Drawing.Point(98, 134)
        Me.lblProcess.Name = "lblProcess"
        Me.lblProcess.Size = New System.Drawing.Size(53, 17)
        Me.lblProcess.TabIndex = 232
        Me.lblProcess.Text = "Process"
        '
        'lblRemaining
        '
        Me.lblRemaining.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRemaining.AutoSize = True
        Me.lblRemaining.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblRemaining.Location = New System.Drawing.Point(98, 151)
        Me.lblRemaining.Name = "lblRemaining"
        Me.lblRemaining.Size = New System.Drawing.Size(53, 17)
        Me.lblRemaining.TabIndex = 233
        Me.lblRemaining.Text = "Process"
        '
        'PB2
        '
        Me.PB2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PB2.Location = New System.Drawing.Point(12, 114)
        Me.PB2.Name = "PB2"
        Me.PB2.Size = New System.Drawing.Size(696, 17)
        Me.PB2.TabIndex = 234
        '
        'Label19
        '
        Me.Label19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label19.Location = New System.Drawing.Point(429, 141)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(117, 17)
        Me.Label19.TabIndex = 236
        Me.Label19.Text = "Total Beban Bunga"
        Me.Label19.Visible = False
        '
        'txtBebanBunga
        '
        Me.txtBebanBunga.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBebanBunga.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBebanBunga.ForeColor = System.Drawing.Color.Black
        Me.txtBebanBunga.Location = New System.Drawing.Point(552, 138)
        Me.txtBebanBunga.Name = "txtBebanBunga"
        Me.txtBebanBunga.Size = New System.Drawing.Size(156, 25)
        Me.txtBebanBunga.TabIndex = 235
        Me.txtBebanBunga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBebanBunga.Visible = False
        '
        'btnTutup
        '
        Me.btnTutup.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnTutup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnTutup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTutup.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnTutup.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTutup.ForeColor = System.Drawing.Color.Black
        Me.btnTutup.Image = CType(resources.GetObject("btnTutup.Image"), System.Drawing.Image)
        Me.btnTutup.Location = New System.Drawing.Point(156, 24)
        Me.btnTutup.Name = "btnTutup"
        Me.btnTutup.Size = New System.Drawing.Size(69, 39)
        Me.btnTutup.TabIndex = 237
        Me.btnTutup.Text = "&Tutup"
        Me.btnTutup.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTutup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnTutup.UseVisualStyleBackColor = True
        '
        'KRK_Bunga
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 175)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnTutup)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtBebanBunga)
        Me.Controls.Add(Me.PB2)
        Me.Controls.Add(Me.lblRemaining)
        Me.Controls.Add(Me.lblProcess)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.CR)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.PB)
        Me.Name = "KRK_Bunga"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Proses Rekening Koran"
        Me.ContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents PB As System.Windows.Forms.ProgressBar
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents ContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CetakLaporanBebanBungaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CetakBuktiMemorialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CR As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblProcess As System.Windows.Forms.Label
    Friend WithEvents lblRemaining As System.Windows.Forms.Label
    Friend WithEvents PB2 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtBebanBunga As System.Windows.Forms.TextBox
    Friend WithEvents btnTutup As System.Windows.Forms.Button
End Class
