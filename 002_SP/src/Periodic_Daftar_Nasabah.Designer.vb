<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Periodic_Daftar_Nasabah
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
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnCheck = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtDari = New System.Windows.Forms.DateTimePicker()
        Me.dtSampai = New System.Windows.Forms.DateTimePicker()
        Me.PB = New System.Windows.Forms.ProgressBar()
        Me.Context = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuRekapSemua = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRekapKolektor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRekapWilayah = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupByKolektorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupByWilayahToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupByJenisTabunganToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Kredit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupByJenisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupByAlokasiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBySektorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupByKelompokToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupByKolektorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Klasifikasi = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuLPB_KSumaries = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLPB_KDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailPerWilayahToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextKRK = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuKRKDaftar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox.SuspendLayout()
        Me.Context.SuspendLayout()
        Me.Context_Kredit.SuspendLayout()
        Me.Context_Klasifikasi.SuspendLayout()
        Me.ContextKRK.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.Label1)
        Me.GroupBox.Controls.Add(Me.dtDari)
        Me.GroupBox.Controls.Add(Me.Label7)
        Me.GroupBox.Controls.Add(Me.dtSampai)
        Me.GroupBox.Controls.Add(Me.btnCheck)
        Me.GroupBox.Controls.Add(Me.btnPrint)
        Me.GroupBox.Controls.Add(Me.btnClose)
        Me.GroupBox.Location = New System.Drawing.Point(12, 6)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(520, 62)
        Me.GroupBox.TabIndex = 0
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "Periode"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Dari"
        '
        'dtDari
        '
        Me.dtDari.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDari.Location = New System.Drawing.Point(45, 22)
        Me.dtDari.Name = "dtDari"
        Me.dtDari.Size = New System.Drawing.Size(100, 20)
        Me.dtDari.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(150, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Sampai"
        '
        'dtSampai
        '
        Me.dtSampai.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtSampai.Location = New System.Drawing.Point(200, 22)
        Me.dtSampai.Name = "dtSampai"
        Me.dtSampai.Size = New System.Drawing.Size(100, 20)
        Me.dtSampai.TabIndex = 4
        '
        'btnCheck
        '
        Me.btnCheck.Location = New System.Drawing.Point(305, 16)
        Me.btnCheck.Name = "btnCheck"
        Me.btnCheck.Size = New System.Drawing.Size(75, 32)
        Me.btnCheck.TabIndex = 5
        Me.btnCheck.Text = "CHECK"
        Me.btnCheck.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(380, 16)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 32)
        Me.btnPrint.TabIndex = 6
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        Me.btnPrint.Enabled = False
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(455, 16)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 32)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        Me.btnClose.Size = New System.Drawing.Size(55, 32)
        '
        'PB
        '
        Me.PB.Location = New System.Drawing.Point(12, 74)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(520, 10)
        Me.PB.TabIndex = 1
        '
        'Context
        '
        Me.Context.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRekapSemua, Me.mnuRekapKolektor, Me.mnuRekapWilayah, Me.GroupByKolektorToolStripMenuItem, Me.GroupByWilayahToolStripMenuItem, Me.GroupByJenisTabunganToolStripMenuItem})
        Me.Context.Name = "Context"
        '
        'mnuRekapSemua
        '
        Me.mnuRekapSemua.Name = "mnuRekapSemua"
        Me.mnuRekapSemua.Text = "Rekap Semua"
        '
        'mnuRekapKolektor
        '
        Me.mnuRekapKolektor.Name = "mnuRekapKolektor"
        Me.mnuRekapKolektor.Text = "Rekap Per Kolektor"
        '
        'mnuRekapWilayah
        '
        Me.mnuRekapWilayah.Name = "mnuRekapWilayah"
        Me.mnuRekapWilayah.Text = "Rekap Per Wilayah"
        '
        'GroupByKolektorToolStripMenuItem
        '
        Me.GroupByKolektorToolStripMenuItem.Name = "GroupByKolektorToolStripMenuItem"
        Me.GroupByKolektorToolStripMenuItem.Text = "Group By Kolektor"
        '
        'GroupByWilayahToolStripMenuItem
        '
        Me.GroupByWilayahToolStripMenuItem.Name = "GroupByWilayahToolStripMenuItem"
        Me.GroupByWilayahToolStripMenuItem.Text = "Group By Wilayah"
        '
        'GroupByJenisTabunganToolStripMenuItem
        '
        Me.GroupByJenisTabunganToolStripMenuItem.Name = "GroupByJenisTabunganToolStripMenuItem"
        Me.GroupByJenisTabunganToolStripMenuItem.Text = "Group By Jenis Tabungan"
        '
        'Context_Kredit
        '
        Me.Context_Kredit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem4, Me.GroupByJenisToolStripMenuItem, Me.GroupByAlokasiToolStripMenuItem, Me.GroupBySektorToolStripMenuItem, Me.GroupByKelompokToolStripMenuItem, Me.GroupByKolektorToolStripMenuItem1})
        Me.Context_Kredit.Name = "Context_Kredit"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "Daftar Nasabah"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "Daftar Nasabah Per Tanggal"
        '
        'GroupByJenisToolStripMenuItem
        '
        Me.GroupByJenisToolStripMenuItem.Name = "GroupByJenisToolStripMenuItem"
        Me.GroupByJenisToolStripMenuItem.Text = "Group By Jenis"
        '
        'GroupByAlokasiToolStripMenuItem
        '
        Me.GroupByAlokasiToolStripMenuItem.Name = "GroupByAlokasiToolStripMenuItem"
        Me.GroupByAlokasiToolStripMenuItem.Text = "Group By Alokasi"
        '
        'GroupBySektorToolStripMenuItem
        '
        Me.GroupBySektorToolStripMenuItem.Name = "GroupBySektorToolStripMenuItem"
        Me.GroupBySektorToolStripMenuItem.Text = "Group By Sektor"
        '
        'GroupByKelompokToolStripMenuItem
        '
        Me.GroupByKelompokToolStripMenuItem.Name = "GroupByKelompokToolStripMenuItem"
        Me.GroupByKelompokToolStripMenuItem.Text = "Group By Kelompok"
        '
        'GroupByKolektorToolStripMenuItem1
        '
        Me.GroupByKolektorToolStripMenuItem1.Name = "GroupByKolektorToolStripMenuItem1"
        Me.GroupByKolektorToolStripMenuItem1.Text = "Group By Kolektor"
        '
        'Context_Klasifikasi
        '
        Me.Context_Klasifikasi.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLPB_KSumaries, Me.mnuLPB_KDetail, Me.DetailPerWilayahToolStripMenuItem})
        Me.Context_Klasifikasi.Name = "Context_Klasifikasi"
        '
        'mnuLPB_KSumaries
        '
        Me.mnuLPB_KSumaries.Name = "mnuLPB_KSumaries"
        Me.mnuLPB_KSumaries.Text = "Sumaries"
        '
        'mnuLPB_KDetail
        '
        Me.mnuLPB_KDetail.Name = "mnuLPB_KDetail"
        Me.mnuLPB_KDetail.Text = "Detail"
        '
        'DetailPerWilayahToolStripMenuItem
        '
        Me.DetailPerWilayahToolStripMenuItem.Name = "DetailPerWilayahToolStripMenuItem"
        Me.DetailPerWilayahToolStripMenuItem.Text = "Detail Per Wilayah"
        '
        'ContextKRK
        '
        Me.ContextKRK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuKRKDaftar, Me.ToolStripMenuItem3})
        Me.ContextKRK.Name = "ContextKRK"
        '
        'mnuKRKDaftar
        '
        Me.mnuKRKDaftar.Name = "mnuKRKDaftar"
        Me.mnuKRKDaftar.Text = "Daftar Nasabah"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "Daftar Nominatif"
        '
        'Periodic_Daftar_Nasabah
        '
        Me.ClientSize = New System.Drawing.Size(544, 92)
        Me.Controls.Add(Me.PB)
        Me.Controls.Add(Me.GroupBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Periodic_Daftar_Nasabah"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Daftar Nasabah Periodic"
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.Context.ResumeLayout(False)
        Me.Context_Kredit.ResumeLayout(False)
        Me.Context_Klasifikasi.ResumeLayout(False)
        Me.ContextKRK.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
