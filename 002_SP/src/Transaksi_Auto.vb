Imports System.Data.SqlClient

''' <summary>
''' Shows and corrects the lines of one journal, such as a daily automatic journal built by
''' Proses_Jurnal (List_Type "Auto"). A line is added with an account (Find_Account, StatusAkun
''' "Auto"), side and amount; Del or Hapus Baris removes the current line. A posted journal is
''' shown read-only. Proses_Jurnal rebuilds an automatic journal when that day is processed again.
''' </summary>
Public Class Transaksi_Auto
    Public Status As String
    ''' <summary>
    ''' Running totals of the loaded lines: SELECT_Jurnal resets and refills them on every load, and
    ''' btnClose_Click reads them to check the balance.
    ''' </summary>
    Private Debet, Kredit As Double

    ''' <summary>
    ''' Loads the head and lines of the journal in txtNo and totals both sides.
    ''' </summary>
    Sub SELECT_Jurnal()
        Dim Found As Boolean = False
        ' The head query reads through the shared Reader on the connection that CONN.Open hands
        ' back.
        Dim cmd As New SqlCommand("SELECT Tanggal, Posted FROM Jurnal_Head WHERE No_Trx=@No_Trx", CONN.Open)
        cmd.Parameters.AddWithValue("@No_Trx", txtNo.Text)
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                Found = True
                dtTanggal.Value = Reader("Tanggal")
                ' Posted is the program-wide flag. A NULL in the column counts as not posted, so
                ' those lines stay editable.
                Posted = If(IsDBNull(Reader("Posted")), False, Reader("Posted"))
            End If
            ' Closing the connection ends the open reader. The same command, with its @No_Trx
            ' parameter still attached, is then reused for the detail query on a freshly opened
            ' connection.
            CONN.Close()
            ' Lines are sorted by Idx, so the grid shows them in line-number order. DEL_Detail
            ' reads Idx from the grid to pick the row to delete.
            cmd.CommandText = "SELECT No_Trx, Tanggal, Idx, KodeAkun, NamaAkun, Debet, Kredit, Keterangan FROM QJurnal_Detail WHERE No_Trx=@No_Trx ORDER BY Idx"
            cmd.Connection = CONN.Open
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
            DGJurnal.DataSource = dt
            ' The grid builds its columns when the DataTable is bound, so the width and formats
            ' can only be set after DataSource is assigned.
            DGJurnal.Columns("NamaAkun").Width = 200
            For Each c As String In New String() {"Debet", "Kredit"}
                ' With "###,##0.#0", 1234567.5 is shown as 1,234,567.50.
                DGJurnal.Columns(c).DefaultCellStyle.Format = "###,##0.#0"
                DGJurnal.Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
            ' The totals are zeroed before summing, so reloading after an insert or delete does
            ' not add the same lines twice.
            Debet = 0
            Kredit = 0
            For Each r As DataRow In dt.Rows
                ' A NULL amount on either side adds nothing to that side's total.
                If Not IsDBNull(r("Debet")) Then Debet += r("Debet")
                If Not IsDBNull(r("Kredit")) Then Kredit += r("Kredit")
            Next
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        CONN.Close()
        ' The balance shown is debit minus credit. For example, debits of 500,000 and credits of
        ' 450,000 show 50,000.00.
        txtDebet.Text = Format(CDec(Debet), "###,##0.#0")
        txtKredit.Text = Format(CDec(Kredit), "###,##0.#0")
        txtBalance.Text = Format(CDec(Debet - Kredit), "###,##0.#0")
        If Not Found Then MsgBox("Jurnal Nomor " & txtNo.Text & " Tidak Ditemukan.", MsgBoxStyle.Information)
        ' Lines can be changed only on an unposted journal and by a user who may edit.
        Dim Bisa As Boolean = Found And Not Posted And Editing
        ' Disabling btnDelete also blocks the Delete key, because DEL_Detail checks
        ' btnDelete.Enabled.
        For Each c As Control In New Control() {txtNokun, txtKet, cmbPosisi, txtNominal, btnSubmit, btnDelete}
            c.Enabled = Bisa
        Next
    End Sub

    ''' <summary>
    ''' Validates the typed account code. On a match it fills the name and moves on to the
    ''' description. On no match it clears the name, which makes btnSubmit_Click refuse the line.
    ''' </summary>
    Sub CEK_Akun()
        Dim cmd As New SqlCommand("Select (KodeAkun),(NamaAkun) From Akun_Daftar Where KodeAkun=@KodeAkun", CONN.Open)
        cmd.Parameters.AddWithValue("@KodeAkun", txtNokun.Text)
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read = True Then
                ' Column 1 is NamaAkun, the second column in the SELECT list.
                txtNakun.Text = Reader.GetValue(1)
                txtKet.Select()
            Else
                txtNakun.Text = ""
                MsgBox("Akun Dengan Nomor " & txtNokun.Text & " Tidak Ditemukan. Tekan F5 Untuk Mencari", MsgBoxStyle.Information)
                txtNokun.Select()
            End If
        Catch ex As Exception
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Adds a line after the last Idx and keeps the head's Nominal equal to the debit total.
    ''' </summary>
    Sub INSERT_Detail()
        ' btnSubmit_Click has already checked that the text is numeric and above zero. Errors here
        ' reach its Catch, which also closes CONN.
        Dim Jumlah As Decimal = Convert.ToDecimal(txtNominal.Text)
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", txtNo.Text)
            .Parameters.AddWithValue("@Tanggal", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@KodeAkun", txtNokun.Text)
            .Parameters.AddWithValue("@NamaAkun", txtNakun.Text)
            ' The amount goes to exactly one side and the other side gets 0. For example, "Kredit"
            ' with 250000 stores Debet 0 and Kredit 250000.
            .Parameters.AddWithValue("@Debet", If(cmbPosisi.Text = "Debet", Jumlah, 0))
            .Parameters.AddWithValue("@Kredit", If(cmbPosisi.Text = "Kredit", Jumlah, 0))
            .Parameters.AddWithValue("@Keterangan", txtKet.Text)
            .CommandText = "INSERT INTO Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) " & _
                           "SELECT @No_Trx,@Tanggal,ISNULL(MAX(Idx),0)+1,@KodeAkun,@NamaAkun,@Debet,@Kredit,@Keterangan,0 FROM Jurnal_Detail WHERE No_Trx=@No_Trx"
            .ExecuteNonQuery()
            ' Nominal is recomputed from every line rather than increased by this amount, so it
            ' always matches the stored lines.
            .CommandText = "UPDATE Jurnal_Head SET Nominal=(SELECT SUM(Debet) FROM Jurnal_Detail WHERE No_Trx=@No_Trx) WHERE No_Trx=@No_Trx"
            .ExecuteNonQuery()
        End With
        CONN.Close()
    End Sub

    Sub DEL_Detail()
        ' Nothing happens with an empty grid, with no current row, or when editing is off. The
        ' last check matters for the Delete key, which bypasses the button.
        If DGJurnal.RowCount < 1 Or DGJurnal.CurrentRow Is Nothing Or Not btnDelete.Enabled Then Exit Sub
        ' The stored line number is used, not the grid position, so gaps left by earlier deletions
        ' do not point the delete at the wrong line.
        Dim Idx As Integer = DGJurnal.Item("Idx", DGJurnal.CurrentRow.Index).Value
        Msg = MsgBox("Hapus Baris " & Idx & " Akun " & DGJurnal.Item("KodeAkun", DGJurnal.CurrentRow.Index).Value & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Msg <> vbYes Then Exit Sub
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", txtNo.Text)
            .Parameters.AddWithValue("@Idx", Idx)
            .CommandText = "DELETE FROM Jurnal_Detail WHERE No_Trx=@No_Trx AND Idx=@Idx"
            .ExecuteNonQuery()
            ' ISNULL sets Nominal to 0 when the last line is deleted.
            .CommandText = "UPDATE Jurnal_Head SET Nominal=(SELECT ISNULL(SUM(Debet),0) FROM Jurnal_Detail WHERE No_Trx=@No_Trx) WHERE No_Trx=@No_Trx"
            .ExecuteNonQuery()
        End With
        CONN.Close()
        LOG("Delete", "Jurnal Otomatis", txtNo.Text, 0, "Baris " & Idx)
        ' Reloading refreshes the grid, the totals and the balance shown.
        SELECT_Jurnal()
    End Sub

    Private Sub Transaksi_Auto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        BackColor = My.Settings.FormColour
        ' These strings must match the ones INSERT_Detail compares against to choose the side.
        cmbPosisi.Items.AddRange(New Object() {"Debet", "Kredit"})
        cmbPosisi.SelectedIndex = 0
        ' A caller may fill txtNo before showing the form.
        If txtNo.Text <> "" Then SELECT_Jurnal() Else txtNo.Select()
    End Sub

    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        If txtNo.Text <> "" Then SELECT_Jurnal()
    End Sub

    Private Sub txtNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo.KeyDown
        If e.KeyCode = Keys.Enter Then btnCari.PerformClick()
    End Sub

    Private Sub txtNokun_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNokun.KeyDown
        ' Enter on an empty code, or F5 at any time, opens the account picker with StatusAkun
        ' "Auto". Enter on a typed code checks it through CEK_Akun instead.
        If (e.KeyCode = Keys.Enter And txtNokun.Text = "") Or e.KeyCode = Keys.F5 Then
            StatusAkun = "Auto"
            With Find_Account
                ' In Basic mode the picker opens as a window of its own.
                If Mode <> "Basic" Then .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        ElseIf e.KeyCode = Keys.Enter Then
            CEK_Akun()
        End If
    End Sub

    Private Sub txtKet_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKet.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty description is stored as "-".
            If txtKet.Text = "" Then txtKet.Text = "-"
            cmbPosisi.Select()
        End If
    End Sub

    Private Sub cmbPosisi_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbPosisi.KeyDown
        If e.KeyCode = Keys.Enter Then txtNominal.Select()
    End Sub

    Private Sub txtNominal_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNominal.KeyDown
        If e.KeyCode = Keys.Enter Then btnSubmit.PerformClick()
    End Sub

    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        ' (A Or B) OrElse C: CDec runs only when the name is filled and the text is numeric. The
        ' name is filled only by a successful lookup or by the picker.
        If txtNakun.Text = "" Or Not IsNumeric(txtNominal.Text) OrElse CDec(txtNominal.Text) <= 0 Then
            MsgBox("Data belum Lengkap.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Try
            INSERT_Detail()
            ' Logged before the fields are cleared, so the entry records the amount, account and
            ' side just saved.
            LOG("Insert", "Jurnal Otomatis", txtNo.Text, txtNominal.Text, txtNokun.Text & " " & cmbPosisi.Text)
            ' The fields are cleared only after a successful insert. On failure they stay filled
            ' so the user can retry.
            txtNokun.Text = ""
            txtNakun.Text = ""
            txtKet.Text = ""
            txtNominal.Text = ""
            SELECT_Jurnal()
            txtNokun.Select()
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
            ' INSERT_Detail leaves the connection open when it throws, so it is closed here.
            CONN.Close()
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        DEL_Detail()
    End Sub

    Private Sub DGJurnal_KeyDown(sender As Object, e As KeyEventArgs) Handles DGJurnal.KeyDown
        If e.KeyCode = Keys.Delete Then DEL_Detail()
    End Sub

    ''' <summary>
    ''' An unbalanced journal is reported before the form closes.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Rounding to two decimals hides the residue of Double sums. Without it, 0.1 + 0.2 against
        ' 0.3 would count as unbalanced. The totals come from the last SELECT_Jurnal.
        If Math.Round(Debet - Kredit, 2) <> 0 Then
            Msg = MsgBox("Jurnal Tidak Balance. Tetap Tutup?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If Msg <> vbYes Then Exit Sub
        End If
        Me.Close()
    End Sub
End Class
