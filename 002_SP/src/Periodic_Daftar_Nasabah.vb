Partial Public Class Periodic_Daftar_Nasabah
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox53 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents dtSampai As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnCheck As System.Windows.Forms.Button
    Friend WithEvents PB As System.Windows.Forms.ProgressBar
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents dtDari As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Context As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuRekapSemua As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRekapKolektor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRekapWilayah As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupByKolektorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupByWilayahToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Kredit As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Klasifikasi As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuLPB_KSumaries As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLPB_KDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetailPerWilayahToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextKRK As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuKRKDaftar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupByJenisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupByAlokasiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBySektorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupByKelompokToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupByKolektorToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupByJenisTabunganToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Sets the screen's colour, progress bar and default start date. dtSampai is not touched here
    ''' and keeps whatever value the designer or picker gives it.
    ''' </summary>
    Private Sub Conected_Account_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' SetStyle must run before BackColor is assigned. Without SupportsTransparentBackColor,
        ' WinForms throws if the configured colour has an alpha below 255.
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        ' The colour comes from application settings, so every form that reads FormColour follows
        ' the same user choice.
        Me.BackColor = My.Settings.FormColour
        ' Clears the progress bar so a reopened screen does not show progress left over from an
        ' earlier report.
        PB.Value = 0
        ' Only the start of the range is defaulted. Opened on the 17th, the range runs from the
        ' 1st of that month to dtSampai.
        dtDari.Value = Fungsi.GetFirstDayOfMonth(Date.Today.Date)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
