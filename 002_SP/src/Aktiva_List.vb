' A Windows form lists fixed assets, optionally filtered by type, shows totals for four money
' columns, and posts one depreciation row per asset for the current month. Preview writes the
' query into the shared strSQLAktiva, then PopulateDG binds its result and FORMAT_DG styles the
' columns that binding created, so the two must run in that order. Load fills the type combo and
' then clicks Preview. Proses first checks whether this month already has depreciation rows and,
' if the user agrees, deletes them. Proses_Penyusutan then inserts one row per asset through
' INSERT_Penyusutan, numbered by GETNUM.
Option Strict Off
Option Explicit On
Imports System.Math
Imports System.Data.SqlClient

Public Class Aktiva_List
    Public Status_Form As String
    ''' <summary>
    ''' Runs whatever query Preview last placed in strSQLAktiva, binds it to DG, and then sums the
    ''' bound rows into the four total boxes.
    ''' </summary>
    Private Sub PopulateDG()
        Try
            Dim sdr As DataTable = New DataTable
            DTCreate(strSQLAktiva, sdr)
            With DG
                .DataSource = sdr
                .Refresh()
            End With

            Dim Perolehan, Penyusutan, Akumulasi, NilaiBuku As Double
            Perolehan = 0
            Penyusutan = 0
            Akumulasi = 0
            NilaiBuku = 0

            ' Cells are read late-bound under Option Strict Off, so each value is converted to
            ' Double as it is added.
            For x As Integer = 0 To DG.Rows.Count - 1
                Perolehan += DG.Rows(x).Cells("HargaPerolehan").Value
                Penyusutan += DG.Rows(x).Cells("Penyusutan").Value
                Akumulasi += DG.Rows(x).Cells("AkumulasiPenyusutan").Value
                NilaiBuku += DG.Rows(x).Cells("NilaiBuku").Value
            Next
            ' The format rounds to whole units and adds group separators, so 1234567.6 is shown as
            ' 1,234,568 under a comma-grouping culture.
            txtHargaPerolehan.Text = Format(Perolehan, "###,##0")
            txtPenyusutan.Text = Format(Penyusutan, "###,##0")
            txtAkumulasi.Text = Format(Akumulasi, "###,##0")
            txtN_Buku.Text = Format(NilaiBuku, "###,##0")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Refers to columns by the names the Aktiva_Daftar_Q result provides, so it only works once DG
    ''' has been bound by PopulateDG.
    ''' </summary>
    Sub FORMAT_DG()
        With DG
            .AllowUserToAddRows = False
            .Columns("Kode").Width = 80
            .Columns("Kode").HeaderText = "Kode"
            .Columns("Jenis").Width = 80
            .Columns("Nama").Width = 210
            With .Columns("HargaPerolehan")
                .HeaderText = "H.Perolehan"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("TanggalPerolehan")
                .Width = 90
                .HeaderText = "Tgl.Perolehan"
            End With
            With .Columns("UmurEkonomis")
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "U.E"
            End With

            With .Columns("Penyusutan")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("AkumulasiPenyusutan")
                .Width = 90
                .HeaderText = "Akumulasi"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("NilaiBuku")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            .Columns("Active").Visible = False
            .Columns("AkunHargaPerolehan").Visible = False
            .Columns("Kas_ID").Visible = False
        End With
    End Sub
    ''' <summary>
    ''' Opens the Aktiva form for the selected row. The code is written into txtKode before CEK_Data
    ''' is called.
    ''' </summary>
    Sub GET_KODE()
        ' With an empty grid there is no current row, so nothing opens.
        If DG.CurrentRow Is Nothing Then Exit Sub
        With Aktiva
            .txtKode.Text = DG.Item("Kode", DG.CurrentRow.Index).Value
            .Show()
            .Focus()
            .CEK_Data()
        End With
    End Sub
    Sub PopulateJenis()
        Try
            cboJenis.Items.Clear()
            ' The blank first entry stands for all types: Preview drops the WHERE clause when the
            ' combo text is empty.
            cboJenis.Items.Add("")
            Dim sdr As DataTable = New DataTable
            DTCreate("Select * From Aktiva_Jenis", sdr)
            For Each r As DataRow In sdr.Rows
                With cboJenis
                    ' Only the first column of each Aktiva_Jenis row becomes a combo item.
                    .Items.Add(r(0))
                End With
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    'EVENTS
    Private Sub Find_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        PopulateJenis()
        ' Loads the grid by taking the same path as the Preview button, using the blank (all
        ' types) filter.
        btnPreview.PerformClick()
    End Sub
    Private Sub DG_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles DG.DoubleClick
        GET_KODE()
    End Sub
    Private Sub DG_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DG.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                GET_KODE()
            Case Keys.Delete
                Try
                    ' OkCancel (1) Or AbortRetryIgnore (2) gives 3, which is the Yes/No/Cancel
                    ' button set. Yes returns 6, so only Yes deletes.
                    Msg = MsgBox("Apakah Anda Yakin?", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, Nothing)
                    If Msg = 6 Then
                        Dim sqlcmd As New SqlCommand
                        With sqlcmd
                            .Connection = CONN.Open
                            .CommandText = "DELETE FROM Aktiva_Daftar WHERE Kode=@Kode"
                            ' Deletes by the Kode of the highlighted row. Re-clicking Preview then
                            ' reloads the grid with the current type filter still applied.
                            .Parameters.AddWithValue("@Kode", DG.Item("Kode", DG.CurrentRow.Index).Value)
                            .ExecuteNonQuery()
                        End With
                        MsgBox("Sukses", MsgBoxStyle.Information, Nothing)
                        btnPreview.PerformClick()
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                End Try
        End Select
    End Sub

    'BUTTONS
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNew.Click
        With Aktiva
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPreview.Click
        If cboJenis.Text <> "" Then
            ' Single quotes in the type are doubled before concatenation, so a type A'B becomes
            ' 'A''B' in the SQL.
            strSQLAktiva = "Select * From Aktiva_Daftar_Q Where Jenis = '" & cboJenis.Text.Replace("'", "''") & "'Order By Kode"
        Else
            strSQLAktiva = "Select * From Aktiva_Daftar_Q Order By Kode"
        End If
        PopulateDG()
        FORMAT_DG()
    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnPrintPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrintPreview.Click
        ' Sets the shared ReportType before showing the general report form. In Basic mode that
        ' form is shown without an MDI parent.
        ReportType = "Daftar Aktiva"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If

            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        ' Printing has no separate path; it opens the same report preview.
        btnPrintPreview.PerformClick()
    End Sub
    Private Sub btnProses_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnProses.Click
        Dim sdr As New DataTable
        ' The range runs from the first to the last day of today's month, so any row dated in the
        ' current month counts as already posted.
        Dim da As New SqlDataAdapter("SELECT * FROM Aktiva_Penyusutan WHERE Tanggal BETWEEN @Dari AND @Sampai", CONN.Open)
        da.SelectCommand.Parameters.AddWithValue("@Dari", GetFirstDayOfMonth(Date.Today.Date))
        da.SelectCommand.Parameters.AddWithValue("@Sampai", GetLastDayOfMonth(Date.Today.Date))
        da.Fill(sdr)
        CONN.Close()
        If sdr.Rows.Count > 0 Then
            Msg = MsgBox("Transaksi Penyusutan Bulan " & Format(Date.Today.Date, "MMM yy") & " Sudah Ada. " & vbNewLine & "Ulangi Transaksi?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
            ' Answering No ends the run without posting. Answering Yes deletes the month's rows,
            ' so the rerun replaces them instead of duplicating them.
            If Msg = vbNo Then
                Exit Sub
            Else
                Dim sqlcmd As New SqlCommand
                With sqlcmd
                    .Connection = CONN.Open
                    .CommandText = "DELETE  FROM Aktiva_Penyusutan WHERE Tanggal BETWEEN @Dari AND @Sampai"
                    .Parameters.AddWithValue("@Dari", GetFirstDayOfMonth(Date.Today.Date))
                    .Parameters.AddWithValue("@Sampai", GetLastDayOfMonth(Date.Today.Date))
                    .ExecuteNonQuery()
                End With
            End If
        End If
        ' Reached either when the month had no rows or after they were deleted.
        Proses_Penyusutan()
    End Sub

    'PENYUSUTAN
    Private Sub Proses_Penyusutan()
        Dim sdr As New DataTable
        ' Reads every asset, ignoring the type filter chosen in the combo. An empty result exits
        ' before the progress bar or cursor is touched.
        DTCreate("SELECT * FROM Aktiva_Daftar_Q", sdr)
        If sdr.Rows.Count <= 0 Then
            Exit Sub
        End If

        Dim n As Integer = sdr.Rows.Count
        PB.Maximum = n
        PB.Value = 0

        Cursor = Cursors.WaitCursor

        Dim cnt As Integer = 0
        For Each r As DataRow In sdr.Rows
            ' Lets the form repaint and the progress bar advance between inserts.
            Application.DoEvents()
            cnt += 1
            ' The counter starts at 1, so the first asset's number ends in 00001, and numbering
            ' restarts on every run.
            INSERT_Penyusutan(GETNUM(cnt), r.Item("Jenis"), r.Item("Kode"), r.Item("Nama"), r.Item("Penyusutan"))
            With PB
                .Value += 1
            End With
        Next
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Errors are caught per row and shown, so one failed insert does not stop the loop in
    ''' Proses_Penyusutan.
    ''' </summary>
    Private Sub INSERT_Penyusutan(ByVal NoTrx As String, ByVal Jenis As String, ByVal KodeAktiva As String, ByVal NamaAktiva As String, ByVal Penyusutan As Decimal)
        Try
            Dim SQLCmd As New SqlCommand
            With SQLCmd
                .Connection = CONN.Open
                ' Jurnal_ID is always written as the literal 'Auto', while Tanggal is today's date
                ' rather than a month-end date.
                .CommandText = "INSERT INTO Aktiva_Penyusutan (" & _
                                             "[NoTrx]," & _
                                             "[Tanggal]," & _
                                             "[Jenis]," & _
                                             "[Kode_Aktiva]," & _
                                             "[Nama]," & _
                                             "[Penyusutan]," & _
                                             "[Jurnal_ID])" & _
                                    "VALUES (@NoTrx,@Tanggal,@Jenis,@Kode_Aktiva,@Nama,@Penyusutan,'Auto')"
                .Parameters.AddWithValue("@NoTrx", NoTrx)
                .Parameters.AddWithValue("@Tanggal", Date.Today.Date)
                .Parameters.AddWithValue("@Jenis", Jenis)
                .Parameters.AddWithValue("@Kode_Aktiva", KodeAktiva)
                .Parameters.AddWithValue("@Nama", NamaAktiva)
                .Parameters.AddWithValue("@Penyusutan", Penyusutan)
                .ExecuteNonQuery()
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a transaction number from today's date as yyMMdd followed by the counter left-padded
    ''' with zeros to five digits. For example, counter 42 gives the suffix 00042 and counter 12345
    ''' gives 12345.
    ''' </summary>
    Private Function GETNUM(ByVal intTrx As Integer) As String
        Dim intLen As Integer
        Dim strFormat As String = ""
        Dim strNum As String = intTrx.ToString
        intLen = strNum.Length
        If intLen = 1 Then
            strFormat = "0000"
        ElseIf intLen = 2 Then
            strFormat = "000"
        ElseIf intLen = 3 Then
            strFormat = "00"
        ElseIf intLen = 4 Then
            strFormat = "0"
        ElseIf intLen = 5 Then
            ' Counters with six or more digits match no branch, so strFormat stays empty and the
            ' counter is appended unpadded.
            strFormat = ""
        End If

        Return Format(Date.Today, "yyMMdd") & strFormat & strNum
    End Function
    Private Sub btnListPenyusutan_Click(sender As System.Object, e As System.EventArgs) Handles btnListPenyusutan.Click
        With AktivaPenyusutan_List
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnJenis_Click(sender As System.Object, e As System.EventArgs) Handles btnJenis.Click
        With Aktiva_Jenis
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

End Class
