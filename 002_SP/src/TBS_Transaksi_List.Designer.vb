<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TBS_Transaksi_List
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
        Me.components = New System.ComponentModel.Container
        Me.GroupBox = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtDari = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtSampai = New System.Windows.Forms.DateTimePicker
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.DG = New System.Windows.Forms.DataGridView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNo_Rek = New System.Windows.Forms.TextBox
        Me.txtNama = New System.Windows.Forms.TextBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.ContextPrint = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuPrintAll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrintWilayah = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrintKolektor = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInsert = New System.Windows.Forms.ToolStripMenuItem
        Me.mnRefresh = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.GroupBox.SuspendLayout()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.ContextPrint.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox
        '
        Me.GroupBox.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.GroupBox.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox.Size = New System.Drawing.Size(576, 58)
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "Periode"
        Me.GroupBox.Name = "GroupBox"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label5.Location = New System.Drawing.Point(15, 24)
        Me.Label5.Text = "Dari"
        Me.Label5.Name = "Label5"
        Me.GroupBox.Controls.Add(Me.Label5)
        '
        'dtDari
        '
        Me.dtDari.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.dtDari.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDari.Location = New System.Drawing.Point(53, 20)
        Me.dtDari.Size = New System.Drawing.Size(113, 25)
        Me.dtDari.TabIndex = 0
        Me.dtDari.Name = "dtDari"
        Me.GroupBox.Controls.Add(Me.dtDari)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(179, 24)
        Me.Label1.Text = "Sampai"
        Me.Label1.Name = "Label1"
        Me.GroupBox.Controls.Add(Me.Label1)
        '
        'dtSampai
        '
        Me.dtSampai.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.dtSampai.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtSampai.Location = New System.Drawing.Point(236, 20)
        Me.dtSampai.Size = New System.Drawing.Size(113, 25)
        Me.dtSampai.TabIndex = 1
        Me.dtSampai.Name = "dtSampai"
        Me.GroupBox.Controls.Add(Me.dtSampai)
        '
        'btnRefresh
        '
        Me.btnRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRefresh.Location = New System.Drawing.Point(355, 20)
        Me.btnRefresh.Size = New System.Drawing.Size(70, 25)
        Me.btnRefresh.TabIndex = 2
        Me.btnRefresh.Text = "Ctrl+R"
        Me.btnRefresh.UseVisualStyleBackColor = True
        Me.btnRefresh.Name = "btnRefresh"
        Me.GroupBox.Controls.Add(Me.btnRefresh)
        '
        'btnNew
        '
        Me.btnNew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNew.Location = New System.Drawing.Point(430, 20)
        Me.btnNew.Size = New System.Drawing.Size(70, 25)
        Me.btnNew.TabIndex = 3
        Me.btnNew.Text = "Insert"
        Me.btnNew.UseVisualStyleBackColor = True
        Me.btnNew.Name = "btnNew"
        Me.GroupBox.Controls.Add(Me.btnNew)
        '
        'btnClose
        '
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Location = New System.Drawing.Point(505, 20)
        Me.btnClose.Size = New System.Drawing.Size(61, 25)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "Esc"
        Me.btnClose.UseVisualStyleBackColor = True
        Me.btnClose.Name = "btnClose"
        Me.GroupBox.Controls.Add(Me.btnClose)
        '
        'DG
        '
        Me.DG.AllowUserToAddRows = False
        Me.DG.AllowUserToDeleteRows = False
        Me.DG.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DG.Location = New System.Drawing.Point(0, 76)
        Me.DG.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DG.Size = New System.Drawing.Size(998, 385)
        Me.DG.TabIndex = 10
        Me.DG.Name = "DG"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 463)
        Me.GroupBox1.Size = New System.Drawing.Size(478, 52)
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filter Nasabah"
        Me.GroupBox1.Name = "GroupBox1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(15, 20)
        Me.Label3.Text = "No.Rek"
        Me.Label3.Name = "Label3"
        Me.GroupBox1.Controls.Add(Me.Label3)
        '
        'txtNo_Rek
        '
        Me.txtNo_Rek.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNo_Rek.Location = New System.Drawing.Point(71, 17)
        Me.txtNo_Rek.Size = New System.Drawing.Size(69, 25)
        Me.txtNo_Rek.TabIndex = 11
        Me.txtNo_Rek.Name = "txtNo_Rek"
        Me.GroupBox1.Controls.Add(Me.txtNo_Rek)
        '
        'txtNama
        '
        Me.txtNama.Enabled = False
        Me.txtNama.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNama.Location = New System.Drawing.Point(146, 17)
        Me.txtNama.Size = New System.Drawing.Size(326, 25)
        Me.txtNama.TabIndex = 12
        Me.txtNama.Name = "txtNama"
        Me.GroupBox1.Controls.Add(Me.txtNama)
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Location = New System.Drawing.Point(917, 470)
        Me.btnPrint.Size = New System.Drawing.Size(69, 39)
        Me.btnPrint.TabIndex = 30
        Me.btnPrint.Text = "Cetak"
        Me.btnPrint.UseVisualStyleBackColor = True
        Me.btnPrint.Name = "btnPrint"
        '
        'ContextPrint
        '
        Me.ContextPrint.Name = "ContextPrint"
        '
        'mnuPrintAll
        '
        Me.mnuPrintAll.Name = "mnuPrintAll"
        Me.mnuPrintAll.Text = "Cetak Semua"
        '
        'mnuPrintWilayah
        '
        Me.mnuPrintWilayah.Name = "mnuPrintWilayah"
        Me.mnuPrintWilayah.Text = "Cetak Per Wilayah"
        '
        'mnuPrintKolektor
        '
        Me.mnuPrintKolektor.Name = "mnuPrintKolektor"
        Me.mnuPrintKolektor.Text = "Cetak Per Kolektor"
        Me.ContextPrint.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrintAll, Me.mnuPrintWilayah, Me.mnuPrintKolektor})
        '
        'mnuInsert
        '
        Me.mnuInsert.Name = "mnuInsert"
        Me.mnuInsert.ShortcutKeys = System.Windows.Forms.Keys.Insert
        Me.mnuInsert.Text = "Insert"
        '
        'mnRefresh
        '
        Me.mnRefresh.Name = "mnRefresh"
        Me.mnRefresh.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnRefresh.Text = "Refresh"
        '
        'MenuStrip
        '
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Size = New System.Drawing.Size(998, 24)
        Me.MenuStrip.Visible = False
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInsert, Me.mnRefresh})
        '
        'TBS_Transaksi_List
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(998, 521)
        Me.Controls.Add(Me.GroupBox)
        Me.Controls.Add(Me.DG)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.MenuStrip)
        Me.Name = "TBS_Transaksi_List"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "List Transaksi Tabungan"
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ContextPrint.ResumeLayout(False)
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtDari As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtSampai As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents DG As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNo_Rek As System.Windows.Forms.TextBox
    Friend WithEvents txtNama As System.Windows.Forms.TextBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents ContextPrint As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuPrintAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintWilayah As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintKolektor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInsert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
End Class
