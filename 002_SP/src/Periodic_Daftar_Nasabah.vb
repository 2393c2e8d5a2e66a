' A form that rebuilds snapshot copies of the loan, credit-line and savings transaction tables for
' a chosen date range, then opens reports over those copies. Check empties every periodic table
' with DELETE_Periodic and then refills them with INS_Periodic. Both hand their statements to
' RUN_Periodic, which binds @Dari and @Sampai to each one. Print is enabled only after a check.
' Depending on Status_Form, Print either opens a report at once or shows a context menu, and every
' menu item passes a fixed report name to SHOW_Report.
Partial Public Class Periodic_Daftar_Nasabah
    Inherits System.Windows.Forms.Form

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
    ''' Sets the start date to the first day of the current month through Fungsi.GetFirstDayOfMonth.
    ''' The end picker keeps the value it was created with.
    ''' </summary>
    Private Sub Conected_Account_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        PB.Value = 0
        dtDari.Value = Fungsi.GetFirstDayOfMonth(Date.Today.Date)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Which product the screen lists: "PB", "KRK", "TBS", "CALDATRO", "TBJ" or "Klasifikasi",
    ''' set by the MDI_Parent menu before Show.
    ''' </summary>
    Public Status_Form As String

    ''' <summary>
    ''' Fills the periodic tables for the chosen period; printing is possible after that.
    ''' </summary>
    Private Sub btnCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheck.Click
        Cursor = Cursors.WaitCursor
        ' The maximum is 2 because there is one step for the delete and one for the insert, so the
        ' bar reads full once both have run.
        PB.Value = 0 : PB.Maximum = 2
        ' The delete must come before the insert. INS_Periodic appends with INSERT ... SELECT, so
        ' without it the rows left by an earlier check would be doubled.
        DELETE_Periodic() : PB.Value += 1
        INS_Periodic(dtDari.Value.Date, dtSampai.Value.Date) : PB.Value += 1
        Cursor = Cursors.Default
        ' Print is enabled whether or not any statement failed, because RUN_Periodic shows its
        ' errors but returns nothing to the caller.
        btnPrint.Enabled = True
    End Sub

    ''' <summary>
    ''' A new end date needs a new check before printing.
    ''' </summary>
    Private Sub dtSampai_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtSampai.ValueChanged
        ' Only the end date resets the bar and Print. Changing the start date leaves both as they
        ' were.
        PB.Value = 0
        btnPrint.Enabled = False
    End Sub

    ''' <summary>
    ''' Term savings and deposits have one list each and print at once; the other products open
    ''' their menu (btnPrint_MouseClick).
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' A left click raises both Click and MouseClick. For CALDATRO and TBJ only this handler
        ' acts, because MouseClick has no case for them. For the other four values only the menu
        ' appears. Any other Status_Form value does nothing.
        If Status_Form = "CALDATRO" Then SHOW_Report("CALDATRO Daftar Nasabah Periodic")
        If Status_Form = "TBJ" Then SHOW_Report("TBJ Daftar Nasabah Periodic")
    End Sub

    Private Sub btnPrint_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnPrint.MouseClick
        If e.Button = MouseButtons.Left Then
            Select Case Status_Form
                ' e.Location is relative to the button, and Show(control, point) reads it in that
                ' control's coordinates, so the menu opens where the button was clicked.
                Case "PB" : Context_Kredit.Show(btnPrint, e.Location)
                Case "KRK" : ContextKRK.Show(btnPrint, e.Location)
                Case "TBS" : Context.Show(btnPrint, e.Location)
                Case "Klasifikasi" : Context_Klasifikasi.Show(btnPrint, e.Location)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Opens Reports_General on the given report, as the other list screens do.
    ''' </summary>
    Sub SHOW_Report(ByVal Report As String)
        ' The report name reaches Reports_General only through the shared ReportType and not as an
        ' argument, so it is assigned before the form is shown.
        ReportType = Report
        With Reports_General
            ' In Basic mode the report stays a top-level window. In every other mode it becomes a
            ' child of MDI_Parent.
            If Not Mode = "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

#Region "Menu"
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        SHOW_Report("PB Daftar Nasabah Periodic")
    End Sub
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        SHOW_Report("PB Daftar Nasabah Periodic Per Tanggal")
    End Sub
    Private Sub GroupByJenisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupByJenisToolStripMenuItem.Click
        SHOW_Report("PB Daftar Nasabah Periodic Per Jenis")
    End Sub
    Private Sub GroupByAlokasiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupByAlokasiToolStripMenuItem.Click
        SHOW_Report("PB Daftar Nasabah Periodic Per Alokasi")
    End Sub
    Private Sub GroupBySektorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBySektorToolStripMenuItem.Click
        SHOW_Report("PB Daftar Nasabah Periodic Per Sektor")
    End Sub
    Private Sub GroupByKelompokToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupByKelompokToolStripMenuItem.Click
        SHOW_Report("PB Daftar Nasabah Periodic Per Kelompok")
    End Sub
    Private Sub GroupByKolektorToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupByKolektorToolStripMenuItem1.Click
        SHOW_Report("PB Daftar Nasabah Periodic Per Kolektor")
    End Sub
    Private Sub mnuKRKDaftar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKRKDaftar.Click
        SHOW_Report("KRK Daftar Nasabah Periodic")
    End Sub
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        SHOW_Report("KRK Daftar Nominatif")
    End Sub
    Private Sub mnuRekapSemua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRekapSemua.Click
        SHOW_Report("TBS Daftar Nasabah Periodic")
    End Sub
    Private Sub mnuRekapKolektor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRekapKolektor.Click
        SHOW_Report("TBS Daftar Nasabah Periodic Kolektor")
    End Sub
    Private Sub mnuRekapWilayah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRekapWilayah.Click
        SHOW_Report("TBS Daftar Nasabah Periodic Wilayah")
    End Sub
    Private Sub GroupByKolektorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupByKolektorToolStripMenuItem.Click
        SHOW_Report("TBS Daftar Nasabah Periodic List Kolektor")
    End Sub
    Private Sub GroupByWilayahToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupByWilayahToolStripMenuItem.Click
        SHOW_Report("TBS Daftar Nasabah Periodic List Wilayah")
    End Sub
    Private Sub GroupByJenisTabunganToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupByJenisTabunganToolStripMenuItem.Click
        SHOW_Report("TBS Daftar Nasabah Periodic List Jenis")
    End Sub
    Private Sub mnuLPB_KSumaries_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLPB_KSumaries.Click
        SHOW_Report("PB Kaslifikasi Sumaries")
    End Sub
    Private Sub mnuLPB_KDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLPB_KDetail.Click
        SHOW_Report("PB Kaslifikasi Detail")
    End Sub
    ''' <summary>
    ''' The per-region detail needs a region: Wilayah opens the report once one is picked.
    ''' </summary>
    Private Sub DetailPerWilayahToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailPerWilayahToolStripMenuItem.Click
        MsgBox("Silahkan Pilih Wilayah", MsgBoxStyle.Information)
        With Wilayah
            ' Source marks this caller for Wilayah. As in SHOW_Report, the form joins MDI_Parent
            ' unless Mode is Basic.
            .Source = "Laporan Klasifikasi"
            If Not Mode = "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
#End Region

#Region "Periodic"
    ''' <summary>
    ''' The tables that hold the transactions up to the end date of a periodic list, and the two
    ''' that hold only the keys of the transactions inside the period.
    ''' </summary>
    Shared ReadOnly Periodic_Tables() As String = {"PIUTANG_B_Header", "PIUTANG_B_Perpanjang", "KRK_Transaksi", "KRK_Perpanjang", "TB_Header", "TBS_Transaksi", "CALDATRO_Transaksi", "TBJ_Transaksi", "TBJ_Bunga_Auto"}
    ''' <summary>
    ''' This array runs parallel to Periodic_Tables: entry i names the date column that filters
    ''' table i. For example, index 0 makes PIUTANG_B_Header filter on Tgl_Bayar, and index 4 makes
    ''' TB_Header filter on Tgl_Transaksi. Both arrays must keep the same order. If Periodic_Tables
    ''' grows alone, INS_Periodic stops with an index error.
    ''' </summary>
    Shared ReadOnly Periodic_Dates() As String = {"Tgl_Bayar", "Tgl_Trx", "Tgl_Trx", "Tgl_Trx", "Tgl_Transaksi", "Tgl_Trx", "Tgl_Trx", "Tgl_Trx", "Tgl_Trx"}

    ''' <summary>
    ''' Empties every periodic table.
    ''' </summary>
    Public Shared Sub DELETE_Periodic()
        ' The two selected-period tables are listed by hand because their names do not follow the
        ' _Periodic suffix rule. With the nine tables from the array, that makes eleven DELETE
        ' statements.
        Dim SQL As New List(Of String) From {"DELETE FROM TBS_Transaksi_Periodic2", "DELETE FROM CALDATRO_Transaksi_Periodic_SelectedPeriod"}
        For Each T As String In Periodic_Tables
            ' Each target name is the source name plus a suffix, for example TBS_Transaksi becomes
            ' TBS_Transaksi_Periodic.
            SQL.Add("DELETE FROM " & T & "_Periodic")
        Next
        ' The DELETE statements use no parameters. The dates are passed only because RUN_Periodic
        ' binds both to every statement.
        RUN_Periodic(SQL, Date.Today, Date.Today)
    End Sub

    ''' <summary>
    ''' Copies each table's rows up to Sampai into its periodic table, and the keys of the savings
    ''' and term-savings transactions from Dari to Sampai into the selected-period tables.
    ''' </summary>
    Public Shared Sub INS_Periodic(ByVal Dari As Date, ByVal Sampai As Date)
        ' BETWEEN includes both ends. Dari is used only by these two key copies, while the full
        ' copies below depend only on Sampai. For example, with Dari on 1 March and Sampai on 31
        ' March, each periodic table holds every row up to 31 March, and the two key tables hold
        ' the No_Trx values from 1 to 31 March.
        Dim SQL As New List(Of String) From {"INSERT INTO TBS_Transaksi_Periodic2 (No_Trx) SELECT No_Trx FROM TBS_Transaksi WHERE Tgl_Trx BETWEEN @Dari AND @Sampai", _
            "INSERT INTO CALDATRO_Transaksi_Periodic_SelectedPeriod (No_Trx) SELECT No_Trx FROM CALDATRO_Transaksi WHERE Tgl_Trx BETWEEN @Dari AND @Sampai"}
        For i As Integer = 0 To Periodic_Tables.Length - 1
            ' SELECT * with no column list requires each _Periodic table to have the same columns,
            ' in the same order, as its source. Table and column names come only from the two
            ' fixed arrays, and the dates travel as parameters.
            SQL.Add("INSERT INTO " & Periodic_Tables(i) & "_Periodic SELECT * FROM " & Periodic_Tables(i) & " WHERE " & Periodic_Dates(i) & " <= @Sampai")
        Next
        RUN_Periodic(SQL, Dari, Sampai)
    End Sub

    ''' <summary>
    ''' Runs each statement on its own, so one that fails does not stop the others.
    ''' </summary>
    Shared Sub RUN_Periodic(ByVal SQL As List(Of String), ByVal Dari As Date, ByVal Sampai As Date)
        ' Each statement gets its own command and its own open and close of the connection, and
        ' there is no transaction. If one statement fails, its table is left as it was after the
        ' delete pass while the others are still filled.
        For Each S As String In SQL
            Dim cmd As New SqlClient.SqlCommand
            With cmd
                Try
                    ' The open sits inside the Try, so a failure to connect is reported for that
                    ' statement and the loop moves on to the next one.
                    .Connection = CONN.Open
                    .CommandText = S
                    .Parameters.AddWithValue("@Dari", Dari)
                    .Parameters.AddWithValue("@Sampai", Sampai)
                    .ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox("ERROR Periodic " & ex.Message, MsgBoxStyle.Critical)
                End Try
            End With
            ' The close is outside the Try, so it runs after both success and failure, before the
            ' next statement opens the connection again.
            CONN.Close()
        Next
    End Sub
#End Region

End Class
