' Reconciles subledger totals for the period chosen with dtDari and dtSampai against the journal
' and against rpt_Neraca_Saldo. For each account it shows the subledger figure, the ledger figure
' and their difference, in red when that difference is not zero. btnCheck runs a fixed chain of
' steps: it clears and refills Jurnal_PI, Jurnal_PA and the periodic tables, then fills each tab
' through CEK_Akun, and finally runs Administrasi and Materai_Read. The form fields Adm and
' Materai carry totals from Kredit and RC to those last two steps. btnRejurnalKredit uses the
' differences left by the last check, rebuilds out-of-balance loan journals through PBR, and then
' runs the check again.
Imports System.Data.SqlClient

Partial Public Class Cross_Cek
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Administration fees of loans and credit lines opened in the period. btnCheck sets it to
    ''' zero, Kredit and RC add to it, and Administrasi displays it.
    ''' </summary>
    Dim Adm As Double
    ''' <summary>
    ''' Stamp-duty total, kept the same way as Adm and displayed by Materai_Read.
    ''' </summary>
    Dim Materai As Double

    ''' <summary>
    ''' AA1 holds the subledger administration total, AA2 the ledger credit, and AA3 their
    ''' difference.
    ''' </summary>
    Friend WithEvents AA1 As System.Windows.Forms.TextBox
    Friend WithEvents AA2 As System.Windows.Forms.TextBox
    Friend WithEvents AA3 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' dtDari and dtSampai bound every period query, with the time part removed through .Date, so
    ''' both end days are included by BETWEEN.
    ''' </summary>
    Friend WithEvents dtSampai As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnCheck As System.Windows.Forms.Button
    ''' <summary>
    ''' PB tracks the thirteen check steps, but PBR also borrows it to count loans.
    ''' </summary>
    Friend WithEvents PB As System.Windows.Forms.ProgressBar
    Friend WithEvents dtDari As System.Windows.Forms.DateTimePicker

    ''' <summary>
    ''' AM holds the stamp-duty account code, and AM1 to AM3 mirror AA1 to AA3 for stamp duty.
    ''' </summary>
    Friend WithEvents AM As System.Windows.Forms.TextBox
    Friend WithEvents AM1 As System.Windows.Forms.TextBox
    Friend WithEvents AM3 As System.Windows.Forms.TextBox
    Friend WithEvents AM2 As System.Windows.Forms.TextBox
    Friend WithEvents btnRejurnalKredit As System.Windows.Forms.Button
    ''' <summary>
    ''' PB2 counts the two rebuild steps of btnRejurnalKredit.
    ''' </summary>
    Friend WithEvents PB2 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnRejurnalKRK As System.Windows.Forms.Button
    Friend WithEvents btnRejurnalTBS As System.Windows.Forms.Button
    Friend WithEvents btnRejurnalCALDATRO As System.Windows.Forms.Button
    Friend WithEvents btnReJurnalTBJ As System.Windows.Forms.Button

    Sub Administrasi()
        ' The "###,##0" format groups thousands and drops decimals, so this box shows Adm rounded
        ' to a whole number.
        AA1.Text = Format(CDec(Adm), "###,##0")

        ' CHECK MASING-MASING KREDIT
        Dim L_CMD As New SqlCommand
        With L_CMD
            Try
                ' AA.Text holds the account code that Kredit wrote into it, so Kredit has to run
                ' before this method.
                .Connection = CONN.Open
                .CommandText = "SELECT Kredit FROM rpt_Neraca_Saldo WHERE KodeAkun=@KodeAkun"
                .Parameters.AddWithValue("@KodeAkun", AA.Text)
                Reader = .ExecuteReader
                ' Only the first row returned is used. Any further rows for the same code are
                ' ignored.
                If Reader.Read Then
                    ' The ledger side is the Kredit column of rpt_Neraca_Saldo, because
                    ' administration is income that is booked as a credit.
                    AA2.Text = Format(CDec(Reader.GetValue(0)), "###,##0")
                Else
                    ' When the account is missing, the ledger side counts as zero, so the
                    ' difference equals the whole Adm total and is marked red. If an exception is
                    ' raised instead, the boxes are cleared and the difference is marked red.
                    AA2.Text = 0
                    MsgBox("Account Pendapatan Administrasi " & AA.Text & " Tidak Ditemukan", MsgBoxStyle.Critical)
                End If
            Catch ex As Exception
                ' The method name goes into the message, so the user can tell which tab's check
                ' failed.
                MsgBox(Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
                AA2.Text = "" : AA3.Text = "" : AA3.BackColor = Color.Red
                ' Leaving here skips the difference step below, so AA3 stays empty and marked red.
                Exit Sub
            End Try
        End With
        ' The difference is taken from the rounded display strings, not from Adm itself. Format
        ' and Convert.ToDecimal both follow the current culture's group separator, so the text
        ' parses back to the same value. For example, Adm 1,500.40 shows as "1,500", and against a
        ' ledger of 1,500 the difference is 0.
        AA3.Text = Format(Convert.ToDecimal(AA1.Text) - Convert.ToDecimal(AA2.Text), "###,##0")
        ' Because both sides were rounded first, a gap of less than half a unit can still come out
        ' as zero and be marked Aqua.
        If CDbl(AA3.Text) <> 0 Then
            AA3.BackColor = Color.Red
        Else
            AA3.BackColor = Color.Aqua
        End If
    End Sub

    ''' <summary>
    ''' Mirrors Administrasi for stamp duty. It uses the Materai total and the account code in AM,
    ''' which Kredit also fills in.
    ''' </summary>
    Sub Materai_Read()
        AM1.Text = Format(CDec(Materai), "###,##0")

        ' CHECK MASING-MASING KREDIT
        Dim L_CMD As New SqlCommand
        With L_CMD
            Try
                .Connection = CONN.Open
                .CommandText = "SELECT Kredit FROM rpt_Neraca_Saldo WHERE KodeAkun=@KodeAkun"
                .Parameters.AddWithValue("@KodeAkun", AM.Text)
                Reader = .ExecuteReader
                If Reader.Read Then
                    AM2.Text = Format(CDec(Reader.GetValue(0)), "###,##0")
                Else
                    ' A missing account counts as zero on the ledger side, so the whole Materai
                    ' total appears as the difference.
                    AM2.Text = 0
                    MsgBox("Account Pendapatan Materai " & AM.Text & " Tidak Ditemukan", MsgBoxStyle.Critical)
                End If
            Catch ex As Exception
                MsgBox(Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
                AM2.Text = "" : AM3.Text = "" : AM3.BackColor = Color.Red
                Exit Sub
            End Try
        End With
        ' Like Administrasi, this subtracts the rounded display values rather than the raw totals.
        AM3.Text = Format(Convert.ToDecimal(AM1.Text) - Convert.ToDecimal(AM2.Text), "###,##0")
        If CDbl(AM3.Text) <> 0 Then
            AM3.BackColor = Color.Red
        Else
            AM3.BackColor = Color.Aqua
        End If
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheck.Click
        ' The totals are reset here because Kredit and RC add to them. Without the reset, a second
        ' check would double the figures.
        Adm = 0 : Materai = 0
        ' Thirteen matches the calls below. The maximum is set again on every check because PBR
        ' may have changed it.
        PB.Value = 0 : PB.Maximum = 13 'total sub

        ' Both copy tables are emptied before they are refilled, so no rows from an earlier period
        ' remain.
        DEL_PI() : PB.Value += 1
        DEL_PA() : PB.Value += 1
        COPY_PI() : PB.Value += 1
        COPY_PA() : PB.Value += 1
        ' Deleting comes before inserting here as well, so the periodic tables hold only the
        ' current period.
        DELETE_Periodic() : PB.Value += 1
        INS_Periodic() : PB.Value += 1
        ' Kredit and RC must run before Administrasi and Materai_Read, because they add to Adm and
        ' Materai and fill in the AA and AM codes.
        Kredit() : PB.Value += 1
        RC() : PB.Value += 1
        Tabungan() : PB.Value += 1
        CALDATRO() : PB.Value += 1
        Deposito() : PB.Value += 1
        ' Since RUN_SQL and SUM_Periode report errors without stopping, the chain always reaches
        ' this point even after a step has failed.
        Administrasi() : PB.Value += 1
        Materai_Read() : PB.Value += 1
        ' The re-journal buttons become usable only once a check has filled the difference boxes
        ' that their handlers read.
        btnRejurnalKredit.Enabled = True
        btnRejurnalKRK.Enabled = True
        btnRejurnalTBS.Enabled = True
        btnRejurnalCALDATRO.Enabled = True
        btnReJurnalTBJ.Enabled = True
    End Sub

    Private Sub btnRejurnalKredit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRejurnalKredit.Click
        ' The ledgers count as balanced only when each of the four loan differences is zero.
        If Convert.ToDecimal(KK3.Text) = 0 AndAlso Convert.ToDecimal(KB3.Text) = 0 AndAlso Convert.ToDecimal(KD3.Text) = 0 AndAlso Convert.ToDecimal(KW3.Text) = 0 Then
            ' When every loan difference is zero, nothing is rewritten and no confirmation is
            ' asked.
            MsgBox("Saldo dan Saldo Neraca Sudah Balance. Penjurnalan Ulang Tidak Diperlukan.", MsgBoxStyle.Information)
        Else

            ' The shared Msg holds the answer. Choosing No leaves every journal untouched.
            Msg = MsgBox("Anda Yakin?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical)
            If Msg = MsgBoxResult.No Then
                Exit Sub
            End If

            ' The two steps are PBR and PBH, in that order.
            PB2.Value = 0 : PB2.Maximum = 2
            ' Check and the re-journal buttons stay locked while the steps run, because their loops
            ' call DoEvents and a click would start a nested run on the shared connection.
            TabControl1.Enabled = False : btnCheck.Enabled = False
            PBR() : PB2.Value += 1
            PBH() : PB2.Value += 1
            TabControl1.Enabled = True : btnCheck.Enabled = True

            ' Running the check again refreshes every difference box, so the user sees whether the
            ' rebuilt journals now balance.
            btnCheck.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the realisation journal of each loan in the period whose CEK_PBR row shows Kredit,
    ''' Debet and Jumlah disagreeing. For each such loan it deletes the old Jurnal_Head and
    ''' Jurnal_Detail rows of its No_Trx and writes one head and eight detail lines in a single
    ''' transaction.
    ''' </summary>
    Sub PBR()
        Dim NoPinj As String = ""
        Dim Nm_Nasabah As String = ""
        Dim Realisasi As Date
        Dim No_Trx As Long
        Dim Nominal As Double
        Dim Pokok As Double
        ' This local Materai hides the form-level Materai field, so rebuilding journals never
        ' changes the total that Materai_Read shows. The local CALDATRO likewise hides the CALDATRO method
        ' inside this procedure.
        Dim Materai As Double
        Dim Notaris As Double
        Dim Asuransi As Double
        Dim Provisi As Double
        Dim CALDATRO As Double
        Dim DS = New DataSet
        Dim DT As New DataTable
        Dim DR As DataRow
        Dim DA As SqlDataAdapter
        Dim TRX As SqlTransaction = Nothing
        ' An exception ends the loop at once. Loans already handled keep their rebuilt journals,
        ' and the loan that failed is rolled back to its old journal by its transaction.
        Try
            Dim L_CMD As New SqlCommand
            With L_CMD
                .Connection = CONN.Open
                .CommandType = CommandType.Text
                ' Loans whose three totals already agree are filtered out here, so their journals
                ' are never rewritten.
                .CommandText = "Select * From CEK_PBR Where (Kredit<>Debet Or Debet<>Jumlah Or Kredit<>Jumlah) AND Realisasi Between @Dari AND @Sampai Order By No_Rek"
                .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
                .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
                DA = New SqlDataAdapter(L_CMD)
                ' The data is loaded in full and the connection closed before the loop, because
                ' each loan opens the connection again for its own transaction.
                DS.Clear()
                DA.Fill(DS, "MDT_PBR")
                CONN.Close()
                DT = DS.Tables("MDT_PBR")

                ' With no rows, nothing is written and the progress bar keeps its check-step
                ' values.
                If DT.Rows.Count > 0 Then
                    Dim a As Integer = DT.Rows.Count
                    ' PB is switched over to count loans. btnCheck restores its thirteen-step
                    ' maximum.
                    PB.Maximum = a : PB.Value = 0
                    Cursor = Cursors.WaitCursor : btnClose.Enabled = False
                    For Each DR In DT.Rows
                        Application.DoEvents()
                        ' Values are read by column position, so the order of CEK_PBR's columns
                        ' decides what each variable receives. Positions 4 and 5 are not read. A
                        ' DBNull in any of the read columns fails to convert and ends the loop
                        ' through the Catch.
                        NoPinj = DR(0)
                        Nm_Nasabah = DR(1)
                        Realisasi = DR(2)
                        No_Trx = DR(3)
                        Nominal = DR(6)
                        Pokok = DR(7)
                        Provisi = DR(8)
                        Materai = DR(9)
                        CALDATRO = DR(10)
                        Notaris = DR(11)
                        Asuransi = DR(12)

                        Dim L_CMD1 As New SqlCommand
                        With L_CMD1
                            .Connection = CONN.Open
                            ' Each loan gets its own transaction, so a failure undoes only that
                            ' loan's delete and inserts.
                            TRX = .Connection.BeginTransaction()
                            .Transaction = TRX
                            ' Both deletes share this one @No_Trx parameter. Detail lines are
                            ' removed first, then the head with the same No_Trx.
                            .Parameters.AddWithValue("@No_Trx", No_Trx)
                            .CommandText = "Delete From Jurnal_Detail Where No_Trx=@No_Trx"
                            .ExecuteNonQuery()
                            .CommandText = "Delete From Jurnal_Head Where No_Trx=@No_Trx"
                            .ExecuteNonQuery()
                            ' The list is cleared before each statement because adding a name that
                            ' already exists would give the command a duplicate parameter, and the
                            ' server would reject it.
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", No_Trx)
                            .Parameters.AddWithValue("@Tanggal", Realisasi)
                            .Parameters.AddWithValue("@Jenis_Trx", "Auto")
                            .Parameters.AddWithValue("@Nominal", Nominal)
                            ' The values are positional, so they must match Jurnal_Head's column
                            ' order. The head amount is the full Nominal.
                            .CommandText = "INSERT INTO Jurnal_Head VALUES(@No_Trx,@Tanggal,@Jenis_Trx,@Nominal,0)"
                            .ExecuteNonQuery()
                            'Jurnal Detail
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", No_Trx)
                            .Parameters.AddWithValue("@Tanggal", Realisasi)
                            ' Idx numbers the eight lines from 1 to 8 in the order they are
                            ' written here.
                            .Parameters.AddWithValue("@Idx", 1)
                            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Piutang_Bulanan)
                            .Parameters.AddWithValue("@NamaAkun", "Piutang Bulanan")
                            ' The receivable is debited with the principal, Pokok, not with
                            ' Nominal.
                            .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Pokok))
                            .Parameters.AddWithValue("@Kredit", 0)
                            .Parameters.AddWithValue("@Keterangan", "Realisasi Pinjaman No." & NoPinj & " AN." & Nm_Nasabah & "")
                            .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)" & _
                        "VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", No_Trx)
                            .Parameters.AddWithValue("@Tanggal", Realisasi)
                            .Parameters.AddWithValue("@Idx", 2)
                            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Kas)
                            .Parameters.AddWithValue("@NamaAkun", "Kas")
                            .Parameters.AddWithValue("@Debet", 0)
                            .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Pokok))
                            .Parameters.AddWithValue("@Keterangan", "Realisasi Pinjaman No." & NoPinj & " AN. " & Nm_Nasabah & "")
                            .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)" & _
                        "VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", No_Trx)
                            .Parameters.AddWithValue("@Tanggal", Realisasi)
                            .Parameters.AddWithValue("@Idx", 3)
                            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Kas)
                            .Parameters.AddWithValue("@NamaAkun", "Kas")
                            ' Debits for one loan total Nominal (Pokok here plus Nominal - Pokok),
                            ' while credits total Pokok plus Provisi, Materai, Notaris, Asuransi
                            ' and CALDATRO. The journal balances only when Nominal equals that sum. For
                            ' example, with Nominal 10,000,000 and Pokok 9,500,000, the five fee
                            ' lines must add up to 500,000.
                            .Parameters.AddWithValue("@Debet", (Nominal - Pokok))
                            .Parameters.AddWithValue("@Kredit", 0)
                            .Parameters.AddWithValue("@Keterangan", "Potongan Pinjaman No." & NoPinj & " AN. " & Nm_Nasabah & "")
                            .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)" & _
                        "VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", No_Trx)
                            .Parameters.AddWithValue("@Tanggal", Realisasi)
                            .Parameters.AddWithValue("@Idx", 4)
                            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Pendapatan_Adm)
                            .Parameters.AddWithValue("@NamaAkun", "Pendapatan Administrasi/Provisi")
                            .Parameters.AddWithValue("@Debet", 0)
                            ' Provisi goes to the administration income account that Administrasi
                            ' and the Kredit tab compare against.
                            .Parameters.AddWithValue("@Kredit", Provisi)
                            .Parameters.AddWithValue("@Keterangan", "Provisi/Adm Pinjaman No." & NoPinj & " AN. " & Nm_Nasabah & "")
                            .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)" & _
                        "VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", No_Trx)
                            .Parameters.AddWithValue("@Tanggal", Realisasi)
                            .Parameters.AddWithValue("@Idx", 5)
                            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Materai)
                            .Parameters.AddWithValue("@NamaAkun", "Materai")
                            .Parameters.AddWithValue("@Debet", 0)
                            .Parameters.AddWithValue("@Kredit", Materai)
                            .Parameters.AddWithValue("@Keterangan", "Materai Pinjaman No." & NoPinj & " AN. " & Nm_Nasabah & "")
                            .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)" & _
                        "VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", No_Trx)
                            .Parameters.AddWithValue("@Tanggal", Realisasi)
                            .Parameters.AddWithValue("@Idx", 6)
                            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Notaris)
                            .Parameters.AddWithValue("@NamaAkun", "Titipan Notaris")
                            .Parameters.AddWithValue("@Debet", 0)
                            .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Notaris))
                            .Parameters.AddWithValue("@Keterangan", "Notaris Pinjaman No." & NoPinj & " AN. " & Nm_Nasabah & "")
                            .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)" & _
                        "VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", No_Trx)
                            .Parameters.AddWithValue("@Tanggal", Realisasi)
                            .Parameters.AddWithValue("@Idx", 7)
                            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Asuransi)
                            .Parameters.AddWithValue("@NamaAkun", "Titipan Asuransi")
                            .Parameters.AddWithValue("@Debet", 0)
                            .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Asuransi))
                            .Parameters.AddWithValue("@Keterangan", "Asuransi Pinjaman No." & NoPinj & " AN. " & Nm_Nasabah & "")
                            .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)" & _
                        "VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", No_Trx)
                            .Parameters.AddWithValue("@Tanggal", Realisasi)
                            .Parameters.AddWithValue("@Idx", 8)
                            ' The CEK_PBR value read into the local CALDATRO is credited to
                            ' Tab_Wajib, the same account that the KW row of the Kredit tab
                            ' checks.
                            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Tab_Wajib)
                            .Parameters.AddWithValue("@NamaAkun", "Tabungan Wajib")
                            .Parameters.AddWithValue("@Debet", 0)
                            .Parameters.AddWithValue("@Kredit", CALDATRO)
                            .Parameters.AddWithValue("@Keterangan", "Tabungan Wajib Pinjaman No." & NoPinj & " AN. " & Nm_Nasabah & "")
                            .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)" & _
                        "VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                            .ExecuteNonQuery()
                            ' TRX is cleared after the commit so that a failure before the next
                            ' BeginTransaction does not try to roll back work that is already
                            ' committed.
                            TRX.Commit() : TRX = Nothing
                        End With
                        PB.Value += 1
                    Next
                    ' The cursor and button are also restored in Finally. This line covers the
                    ' normal end of the loop.
                    Cursor = Cursors.Default : btnClose.Enabled = True
                End If
            End With
        Catch ex As Exception
            ' A completed transaction has no Connection, so only a transaction still open for the
            ' failing loan is rolled back.
            If TRX IsNot Nothing AndAlso TRX.Connection IsNot Nothing Then TRX.Rollback()
            MsgBox("ERROR PBR " & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' This runs on success, on error and when no rows were found, so the Close button is
            ' never left disabled.
            Cursor = Cursors.Default : btnClose.Enabled = True
        End Try
    End Sub

#Region "Check"
    ''' <summary>
    ''' Empties the journal copy of the period (Jurnal_PI) that rpt_Neraca_Saldo reads.
    ''' </summary>
    Sub DEL_PI()
        ' The @Dari and @Sampai parameters that RUN_SQL always adds go unused by this statement.
        RUN_SQL("DELETE FROM Jurnal_PI")
    End Sub

    ''' <summary>
    ''' Empties the journal copy of the days after the period (Jurnal_PA).
    ''' </summary>
    Sub DEL_PA()
        RUN_SQL("DELETE FROM Jurnal_PA")
    End Sub

    ''' <summary>
    ''' Copies the unposted journal lines of the period into Jurnal_PI.
    ''' </summary>
    Sub COPY_PI()
        ' Only unposted lines are copied. BETWEEN includes both end dates, because the period
        ' bounds carry no time of day.
        RUN_SQL("Insert Into Jurnal_PI (No_Trx,Tanggal,Idx,KodeAkun,Debet,Kredit) SELECT No_Trx,Tanggal,Idx,KodeAkun,Debet,Kredit FROM Jurnal_Detail WHERE Posted=0 And Tanggal BETWEEN @Dari AND @Sampai")
    End Sub

    ''' <summary>
    ''' Copies the unposted journal lines after the period into Jurnal_PA.
    ''' </summary>
    Sub COPY_PA()
        ' If Tanggal stores a time of day, a line late on the Sampai date fails BETWEEN in COPY_PI
        ' but passes "> @Sampai", so it lands here instead.
        RUN_SQL("Insert Into Jurnal_PA (No_Trx,Tanggal,Idx,KodeAkun,Debet,Kredit) SELECT No_Trx,Tanggal,Idx,KodeAkun,Debet,Kredit FROM Jurnal_Detail WHERE Posted=0 And Tanggal > @Sampai")
    End Sub

    ''' <summary>
    ''' Empties the *_Periodic tables, the same step the periodic customer lists take.
    ''' </summary>
    Sub DELETE_Periodic()
        Periodic_Daftar_Nasabah.DELETE_Periodic()
    End Sub

    ''' <summary>
    ''' Refills the *_Periodic tables for this form's period.
    ''' </summary>
    Sub INS_Periodic()
        Periodic_Daftar_Nasabah.INS_Periodic(dtDari.Value.Date, dtSampai.Value.Date)
    End Sub

    ''' <summary>
    ''' Tab Kredit: loans realised less principal repaid, interest, fines and compulsory savings of
    ''' the period, each against its ledger account. Adds the loans' administration and stamp duty
    ''' to the totals that Administrasi and Materai_Read show.
    ''' </summary>
    Sub Kredit()
        ' Old loans (Data_Lama=1) stand in the opening balances, not in the journal.
        Dim Realisasi As String = " FROM PIUTANG_B_Nasabah WHERE Data_Lama=0 AND Realisasi BETWEEN @Dari AND @Sampai"
        ' Payments are not filtered by Data_Lama, so repayments on old loans reduce the receivable
        ' figure too.
        Dim Bayar As String = " FROM PIUTANG_B_Header WHERE Tgl_Bayar BETWEEN @Dari AND @Sampai"
        ' These codes are also what Administrasi and Materai_Read look up in rpt_Neraca_Saldo.
        AA.Text = MDI_Parent.Pendapatan_Adm : AM.Text = MDI_Parent.Materai
        Adm += SUM_Periode("SELECT SUM(Adm)" & Realisasi)
        Materai += SUM_Periode("SELECT SUM(Materai)" & Realisasi)
        ' The receivable is a debit account, so the flag is True. For example, with 50,000,000
        ' realised and 8,000,000 principal repaid, Saldo is 42,000,000. It matches when the
        ' journal shows 50,000,000 debit and 8,000,000 credit on that account.
        CEK_Akun(KK, MDI_Parent.Piutang_Bulanan, SUM_Periode("SELECT SUM(Pinjaman)" & Realisasi) - SUM_Periode("SELECT SUM(Pokok)" & Bayar), KK1, KK2, KK3, True)
        ' Interest and fine income are credit accounts, so the flag is False and CEK_Akun compares
        ' Kredit less Debet.
        CEK_Akun(KB, MDI_Parent.Pendapatan_Bunga, SUM_Periode("SELECT SUM(Bunga)" & Bayar), KB1, KB2, KB3, False)
        CEK_Akun(KD, MDI_Parent.Pendapatan_Denda, SUM_Periode("SELECT SUM(Denda)" & Bayar), KD1, KD2, KD3, False)
        ' Mandatory savings withheld at realisation less those withdrawn (TB_Header), as journalled.
        CEK_Akun(KW, MDI_Parent.Tab_Wajib, SUM_Periode("SELECT SUM(Tab_Wajib)" & Realisasi) - SUM_Periode("SELECT SUM(Penarikan) FROM TB_Header WHERE Tgl_Transaksi BETWEEN @Dari AND @Sampai"), KW1, KW2, KW3, False)
    End Sub

    ''' <summary>
    ''' Tab Rekening Koran: credit-line movements, their interest (codes 4001/4004) and the
    ''' current-account interest (code 5001), on the sides Proses_Jurnal posts them.
    ''' </summary>
    Sub RC()
        Dim Trx As String = " FROM KRK_Transaksi WHERE Tgl_Trx BETWEEN @Dari AND @Sampai"
        Dim Buka As String = " FROM KRK_Nasabah WHERE Data_Lama=0 AND Tgl_Buka BETWEEN @Dari AND @Sampai"
        Adm += SUM_Periode("SELECT SUM(Adm)" & Buka)
        Materai += SUM_Periode("SELECT SUM(Materai)" & Buka)
        ' The credit-line balance is a debit-side account, so the net debit of its transactions is
        ' compared directly.
        CEK_Akun(RR, MDI_Parent.KRK, SUM_Periode("SELECT SUM(Debet)-SUM(Kredit)" & Trx), RR1, RR2, RR3, True)
        ' Interest is taken as net debits on the credit-line transactions and compared with the
        ' credit side of the interest income account.
        CEK_Akun(RB, MDI_Parent.Bunga_KRK, SUM_Periode("SELECT SUM(Debet)-SUM(Kredit)" & Trx & " AND (Kode_Trx=4001 OR Kode_Trx=4004)"), RB1, RB2, RB3, False)
        ' Current-account interest is compared as a debit, so it is checked as an expense.
        CEK_Akun(RG, MDI_Parent.Bunga_Giro, SUM_Periode("SELECT SUM(Kredit)-SUM(Debet)" & Trx & " AND Kode_Trx=5001"), RG1, RG2, RG3, True)
    End Sub

    ''' <summary>
    ''' Tab Tabungan: savings movements and the interest paid on them (code 4001).
    ''' </summary>
    Sub Tabungan()
        Dim Trx As String = " FROM TBS_Transaksi WHERE Tgl_Trx BETWEEN @Dari AND @Sampai"
        ' Voluntary savings are a liability, so net credits are compared with the ledger's credit
        ' side.
        CEK_Akun(TT, MDI_Parent.Simpanan_Sukarela, SUM_Periode("SELECT SUM(Kredit)-SUM(Debet)" & Trx), TT1, TT2, TT3, False)
        ' Interest credited to savers (code 4001) is compared with the debit side of the interest
        ' expense account.
        CEK_Akun(TB, MDI_Parent.By_Bunga_SS, SUM_Periode("SELECT SUM(Kredit)" & Trx & " AND Kode_Trx=4001"), TB1, TB2, TB3, True)
    End Sub

    ''' <summary>
    ''' Tab Tabungan Berjangka: term-savings movements and their interest (code 4001).
    ''' </summary>
    Sub CALDATRO()
        Dim Trx As String = " FROM CALDATRO_Transaksi WHERE Tgl_Trx BETWEEN @Dari AND @Sampai"
        ' Term savings follow the same pattern as Tabungan: the balance is on the credit side and
        ' the interest is an expense on the debit side.
        CEK_Akun(BT, MDI_Parent.CALDATRO, SUM_Periode("SELECT SUM(Kredit)-SUM(Debet)" & Trx), BT1, BT2, BT3, False)
        CEK_Akun(BB, MDI_Parent.Bunga_CALDATRO, SUM_Periode("SELECT SUM(Kredit)-SUM(Debet)" & Trx & " AND Kode_Trx=4001"), BB1, BB2, BB3, True)
    End Sub

    ''' <summary>
    ''' Tab Deposito: deposits placed less deposits withdrawn, and the automatic deposit interest.
    ''' </summary>
    Sub Deposito()
        ' Only new placements (Data_Lama=0) are added, while all withdrawals in the period are
        ' subtracted.
        CEK_Akun(DD, MDI_Parent.Deposito, SUM_Periode("SELECT SUM(Simpanan) FROM TBJ_Nasabah WHERE Data_Lama=0 AND Tgl_Simpan BETWEEN @Dari AND @Sampai") - SUM_Periode("SELECT SUM(Jumlah) FROM TBJ_Transaksi WHERE Tgl_Trx BETWEEN @Dari AND @Sampai"), DD1, DD2, DD3, False)
        CEK_Akun(DB, MDI_Parent.By_Bunga_deposito, SUM_Periode("SELECT SUM(Jumlah) FROM TBJ_Bunga_Auto WHERE Tgl_Trx BETWEEN @Dari AND @Sampai"), DB1, DB2, DB3, True)
    End Sub

    ''' <summary>
    ''' Runs one statement with this form's period as @Dari and @Sampai.
    ''' </summary>
    Sub RUN_SQL(ByVal SQL As String)
        ' A new command is built on every call, so the period parameters are never added twice.
        Dim L_CMD As New SqlCommand
        With L_CMD
            Try
                .Connection = CONN.Open
                .CommandText = SQL
                .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
                .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
                .ExecuteNonQuery()
            Catch ex As Exception
                ' The error is shown and then swallowed, so btnCheck goes on to its next step.
                MsgBox(SQL & " " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
        ' The connection is closed after every statement, even one that failed.
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Returns the single value of a SUM over this form's period, 0 when there are no rows.
    ''' </summary>
    Function SUM_Periode(ByVal SQL As String) As Decimal
        Dim L_CMD As New SqlCommand
        ' Zero is the result both when SUM finds no rows and when the query fails. A failed query
        ' therefore appears as a zero subledger figure.
        SUM_Periode = 0
        With L_CMD
            Try
                .Connection = CONN.Open
                .CommandText = SQL
                .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
                .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
                Dim Nilai As Object = .ExecuteScalar
                ' A SUM over no rows returns DBNull, not Nothing, so both cases are checked before
                ' the conversion.
                If Nilai IsNot Nothing AndAlso Not IsDBNull(Nilai) Then SUM_Periode = CDec(Nilai)
            Catch ex As Exception
                MsgBox(SQL & " " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
        CONN.Close()
    End Function

    ''' <summary>
    ''' Shows one account row of a tab: the account code, the subledger figure of the period, the
    ''' ledger's movement on the account in the same period (Debet less Kredit for a debit account,
    ''' the reverse otherwise) and the difference, marked red when it is not zero, as Administrasi
    ''' does.
    ''' </summary>
    Sub CEK_Akun(ByVal Akun As TextBox, ByVal KodeAkun As String, ByVal Saldo As Decimal, ByVal T1 As TextBox, ByVal T2 As TextBox, ByVal T3 As TextBox, ByVal Debet As Boolean)
        ' Neraca stays zero when the query fails, so the whole Saldo then appears as the
        ' difference.
        Dim Neraca As Decimal = 0
        Akun.Text = KodeAkun
        T1.Text = Format(Saldo, "###,##0")
        Dim L_CMD As New SqlCommand
        With L_CMD
            Try
                .Connection = CONN.Open
                ' ISNULL makes both sums zero when the account has no lines, so the conversions
                ' below never see DBNull.
                .CommandText = "SELECT ISNULL(SUM(Debet),0), ISNULL(SUM(Kredit),0) FROM Jurnal_Detail WHERE KodeAkun=@KodeAkun AND Tanggal BETWEEN @Dari AND @Sampai"
                ' A Nothing code is sent as an empty string.
                .Parameters.AddWithValue("@KodeAkun", If(KodeAkun, ""))
                .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
                .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
                Reader = .ExecuteReader
                ' For example, 2,000,000 debit and 5,000,000 credit give -3,000,000 here.
                If Reader.Read Then Neraca = CDec(Reader.GetValue(0)) - CDec(Reader.GetValue(1))
                Reader.Close()
            Catch ex As Exception
                MsgBox(Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
        CONN.Close()
        ' For a credit account the sign is flipped, so the -3,000,000 above becomes 3,000,000.
        If Not Debet Then Neraca = -Neraca
        T2.Text = Format(Neraca, "###,##0")
        ' Unlike Administrasi, the difference here uses the unrounded values.
        T3.Text = Format(Saldo - Neraca, "###,##0")
        ' Because the test uses the unrounded difference, a gap of 0.30 shows as "0" but is still
        ' marked red.
        T3.BackColor = If(Saldo - Neraca <> 0, Color.Red, Color.Aqua)
    End Sub
#End Region
End Class
