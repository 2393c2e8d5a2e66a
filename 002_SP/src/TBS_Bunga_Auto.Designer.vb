<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TBS_Bunga_Auto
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TBS_Bunga_Auto))
        Me.DG = New System.Windows.Forms.DataGridView()
        Me.txtBebanBunga = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PB = New System.Windows.Forms.ProgressBar()
        Me.btnProcess = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnSimpan = New System.Windows.Forms.Button()
        Me.ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CetakLaporanBebanBungaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CetakBuktiMemorialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CR = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblProcess = New System.Windows.Forms.Label()
        Me.lblRemaining = New System.Windows.Forms.Label()
        Me.btnTutup = New System.Windows.Forms.Button()
        Me.PB2 = New System.Windows.Forms.ProgressBar()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTotalSplited = New System.Windows.Forms.TextBox()
        Me.btnKalkulasi = New System.Windows.Forms.Button()
        Me.btnBungaBertingkat = New System.Windows.Forms.Button()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'DG
        '
        Me.DG.AllowUserToAddRows = False
        Me.DG.AllowUserToDeleteRows = False
        Me.DG.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG.Dock = System.Windows.Forms.DockStyle.Top
        Me.DG.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DG.Location = New System.Drawing.Point(0, 0)
        Me.DG.Name = "DG"
        Me.DG.Size = New System.Drawing.Size(806, 405)
        Me.DG.TabIndex = 147
        '
        'txtBebanBunga
        '
        Me.txtBebanBunga.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBebanBunga.ForeColor = System.Drawing.Color.Black
        Me.txtBebanBunga.Location = New System.Drawing.Point(552, 436)
        Me.txtBebanBunga.Name = "txtBebanBunga"
        Me.txtBebanBunga.Size = New System.Drawing.Size(242, 25)
        Me.txtBebanBunga.TabIndex = 218
        Me.txtBebanBunga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label19.Location = New System.Drawing.Point(429, 439)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(116, 17)
        Me.Label19.TabIndex = 219
        Me.Label19.Text = "Total Beban Bunga"
        '
        'lblDate
        '
        Me.lblDate.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblDate.Location = New System.Drawing.Point(552, 411)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(157, 17)
        Me.lblDate.TabIndex = 220
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(486, 411)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 17)
        Me.Label1.TabIndex = 221
        Me.Label1.Text = "Periode :"
        '
        'PB
        '
        Me.PB.Location = New System.Drawing.Point(12, 498)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(782, 39)
        Me.PB.TabIndex = 223
        '
        'btnProcess
        '
        Me.btnProcess.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnProcess.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnProcess.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProcess.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProcess.ForeColor = System.Drawing.Color.Black
        Me.btnProcess.Image = CType(resources.GetObject("btnProcess.Image"), System.Drawing.Image)
        Me.btnProcess.Location = New System.Drawing.Point(15, 411)
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.Size = New System.Drawing.Size(138, 39)
        Me.btnProcess.TabIndex = 225
        Me.btnProcess.Text = "Cetak"
        Me.btnProcess.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnProcess.UseVisualStyleBackColor = True
        Me.btnProcess.Visible = False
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
        Me.btnRefresh.Location = New System.Drawing.Point(306, 262)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(29, 25)
        Me.btnRefresh.TabIndex = 224
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnSimpan
        '
        Me.btnSimpan.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSimpan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSimpan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSimpan.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSimpan.ForeColor = System.Drawing.Color.Black
        Me.btnSimpan.Image = CType(resources.GetObject("btnSimpan.Image"), System.Drawing.Image)
        Me.btnSimpan.Location = New System.Drawing.Point(15, 411)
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
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(15, 411)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(138, 39)
        Me.btnCancel.TabIndex = 230
        Me.btnCancel.Text = "Batalkan Transaksi"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(14, 580)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 17)
        Me.Label2.TabIndex = 231
        Me.Label2.Text = "Processing :"
        '
        'lblProcess
        '
        Me.lblProcess.AutoSize = True
        Me.lblProcess.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblProcess.Location = New System.Drawing.Point(98, 580)
        Me.lblProcess.Name = "lblProcess"
        Me.lblProcess.Size = New System.Drawing.Size(53, 17)
        Me.lblProcess.TabIndex = 232
        Me.lblProcess.Text = "Process"
        '
        'lblRemaining
        '
        Me.lblRemaining.AutoSize = True
        Me.lblRemaining.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblRemaining.Location = New System.Drawing.Point(98, 597)
        Me.lblRemaining.Name = "lblRemaining"
        Me.lblRemaining.Size = New System.Drawing.Size(53, 17)
        Me.lblRemaining.TabIndex = 233
        Me.lblRemaining.Text = "Process"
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
        Me.btnTutup.Location = New System.Drawing.Point(234, 411)
        Me.btnTutup.Name = "btnTutup"
        Me.btnTutup.Size = New System.Drawing.Size(69, 39)
        Me.btnTutup.TabIndex = 235
        Me.btnTutup.Text = "&Tutup"
        Me.btnTutup.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTutup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnTutup.UseVisualStyleBackColor = True
        '
        'PB2
        '
        Me.PB2.Location = New System.Drawing.Point(12, 543)
        Me.PB2.Name = "PB2"
        Me.PB2.Size = New System.Drawing.Size(782, 39)
        Me.PB2.TabIndex = 234
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ForeColor = System.Drawing.Color.Black
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(159, 411)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(69, 39)
        Me.btnPrint.TabIndex = 236
        Me.btnPrint.Text = "Cetak"
        Me.btnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(429, 470)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 17)
        Me.Label3.TabIndex = 238
        Me.Label3.Text = "Total Bunga Splited"
        '
        'txtTotalSplited
        '
        Me.txtTotalSplited.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalSplited.ForeColor = System.Drawing.Color.Black
        Me.txtTotalSplited.Location = New System.Drawing.Point(552, 467)
        Me.txtTotalSplited.Name = "txtTotalSplited"
        Me.txtTotalSplited.Size = New System.Drawing.Size(242, 25)
        Me.txtTotalSplited.TabIndex = 237
        Me.txtTotalSplited.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnKalkulasi
        '
        Me.btnKalkulasi.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnKalkulasi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnKalkulasi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnKalkulasi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnKalkulasi.ForeColor = System.Drawing.Color.Black
        Me.btnKalkulasi.Location = New System.Drawing.Point(309, 411)
        Me.btnKalkulasi.Name = "btnKalkulasi"
        Me.btnKalkulasi.Size = New System.Drawing.Size(106, 39)
        Me.btnKalkulasi.TabIndex = 239
        Me.btnKalkulasi.Text = "Kalkulasi Ulang Semua Saldo"
        Me.btnKalkulasi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnKalkulasi.UseVisualStyleBackColor = True
        '
        'btnBungaBertingkat
        '
        Me.btnBungaBertingkat.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnBungaBertingkat.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBungaBertingkat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBungaBertingkat.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBungaBertingkat.ForeColor = System.Drawing.Color.Black
        Me.btnBungaBertingkat.Image = CType(resources.GetObject("btnBungaBertingkat.Image"), System.Drawing.Image)
        Me.btnBungaBertingkat.Location = New System.Drawing.Point(15, 453)
        Me.btnBungaBertingkat.Name = "btnBungaBertingkat"
        Me.btnBungaBertingkat.Size = New System.Drawing.Size(138, 39)
        Me.btnBungaBertingkat.TabIndex = 240
        Me.btnBungaBertingkat.Text = "Proses Bunga Bertingkat"
        Me.btnBungaBertingkat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBungaBertingkat.UseVisualStyleBackColor = True
        '
        'TBS_Bunga_Auto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnTutup
        Me.ClientSize = New System.Drawing.Size(806, 627)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnBungaBertingkat)
        Me.Controls.Add(Me.btnKalkulasi)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtTotalSplited)
        Me.Controls.Add(Me.DG)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnTutup)
        Me.Controls.Add(Me.PB2)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.lblRemaining)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CR)
        Me.Controls.Add(Me.lblProcess)
        Me.Controls.Add(Me.PB)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtBebanBunga)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.btnProcess)
        Me.Controls.Add(Me.btnCancel)
        Me.Name = "TBS_Bunga_Auto"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Perhitungan Beban Bunga Bulanan"
        CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DG As System.Windows.Forms.DataGridView
    Friend WithEvents txtBebanBunga As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents PB As System.Windows.Forms.ProgressBar
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnProcess As System.Windows.Forms.Button
    Friend WithEvents ContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CetakLaporanBebanBungaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CetakBuktiMemorialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CR As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblProcess As System.Windows.Forms.Label
    Friend WithEvents lblRemaining As System.Windows.Forms.Label
    Friend WithEvents btnTutup As System.Windows.Forms.Button
    Friend WithEvents PB2 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTotalSplited As System.Windows.Forms.TextBox
    Friend WithEvents btnKalkulasi As System.Windows.Forms.Button
    Friend WithEvents btnBungaBertingkat As System.Windows.Forms.Button
End Class
