''' <summary>
''' Shows a general ledger for one account over a date range: it checks the account code, loads that
''' account's journal lines into a grid, and works out an opening and a closing balance shown in
''' text boxes. The refresh handler runs a fixed sequence. CEK_Akun sets the account name and the LR
''' flag. SELECT_Jurnal_Detail fills the shared dataset and DG binds it. GET_Awal and the two
''' before-period sums feed HITUNG_Before, then the two period sums feed HITUNG_Saldo. Results pass
''' between methods through private fields, and each query method opens and closes the shared CONN
''' connection itself.
''' </summary>
Public Class Buku_Besar

    ''' <summary>
    ''' Query text for the detail grid, assigned by btnRefresh_Click before SELECT_Jurnal_Detail
    ''' uses it as its command text.
    ''' </summary>
    Dim strSQLDetail As String
    ''' <summary>
    ''' Set when the detail fill throws, so btnRefresh_Click can stop before binding the grid or
    ''' computing balances.
    ''' </summary>
    Private LoadFailed As Boolean

    ''' <summary>
    ''' The account's normal side as read by GET_Awal; only "Debet" or "Kredit" lets the balance
    ''' methods decide which sum is added and which subtracted.
    ''' </summary>
    Private Normal_Pos As String
    ''' <summary>
    ''' Awal is the stored opening balance, D_Before and K_Before are the totals before the start
    ''' date, and Debet and Kredit are the totals inside the range. Before and Saldo are the derived
    ''' opening and closing balances. All of these keep their values between refreshes.
    ''' </summary>
    Private Awal, Before, D_Before, K_Before, Debet, Kredit, Saldo As Double

    Public Sub SELECT_Jurnal_Detail()
        cmdJurnal = New SqlClient.SqlCommand
        With cmdJurnal
            Try
                LoadFailed = False
                .Connection = CONN.Open
                .Parameters.Clear()
                .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
                .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
                .Parameters.AddWithValue("@KodeAkun", txtNokun.Text)
                .CommandText = strSQLDetail
                daJurnal = New SqlClient.SqlDataAdapter(cmdJurnal)
                ' Clearing first keeps rows from an earlier account or range from staying in the
                ' table beside the new fill.
                dsJurnal.Clear()
                daJurnal.Fill(dsJurnal, "MDT_Jurnal")
                dtJurnal = dsJurnal.Tables("MDT_Jurnal")
            Catch ex As Exception
                LoadFailed = True
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
            End Try
            ' The connection is closed after the Try, so it is closed even when the fill fails and
            ' the error is reported.
            CONN.Close()
        End With

    End Sub

    Public Sub DG()
        With DGJurnal
            Try
                ' The DataMember must match the table name used in the fill, "MDT_Jurnal"; binding
                ' errors are swallowed.
                .DataSource = dsJurnal.DefaultViewManager
                .DataMember = "MDT_Jurnal"
            Catch
            End Try
        End With
        FORMAT_DG()
        FORMAT_DG()
    End Sub

    Public Sub FORMAT_DG()
        With DGJurnal
            Try
                ' Columns are addressed by position, so these settings follow the column order of
                ' QJurnal_Detail. If the grid has fewer columns, the exception is swallowed and
                ' the remaining settings are skipped. Columns 5 and 6 are shown as amounts with
                ' digit grouping and up to two decimals.
                .Columns(0).Width = 80
                .Columns(1).Width = 70
                .Columns(2).Visible = False
                .Columns(3).Width = 70
                .Columns(4).Width = 200
                .Columns(5).Width = 100
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(5).DefaultCellStyle.Format = "###,##0.##"
                .Columns(6).Width = 100
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(6).DefaultCellStyle.Format = "###,##0.##"
                .Columns(7).Width = 240
            Catch
            End Try
        End With
    End Sub

    Public Sub GET_Awal()
        Dim a As New SqlClient.SqlCommand

        With a
            .Connection = CONN.Open
            .CommandText = "Select (Normal_Post),(Saldo_Awal) From Akun_Daftar Where KodeAkun=@KodeAkun"
            .Parameters.AddWithValue("@KodeAkun", txtNokun.Text)
        End With

        Try
            Reader = a.ExecuteReader
            ' If no account row matches, the loop body never runs, and Normal_Pos and Awal keep
            ' the values from the previous refresh.
            While Reader.Read
                Normal_Pos = Reader.GetValue(0).ToString
                ' A NULL Saldo_Awal cannot convert to Double, so it throws and lands in the catch.
                Awal = Reader.GetValue(1)
            End While
        Catch
            MsgBox("Error")
        End Try

        CONN.Close()
    End Sub

    Public Sub SUM_DEBET_Before()
        cmdSumJurnal = New SqlClient.SqlCommand
        With cmdSumJurnal
            .Connection = CONN.Open
            .CommandText = "Select Sum(Debet) From Jurnal_Detail Where Tanggal< @Dari AND KodeAkun=@KodeAkun"
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@KodeAkun", txtNokun.Text)
        End With
        Try
            ' SUM returns a single row, which is NULL when no lines precede the start date.
            ' Converting that NULL to Double throws, and the catch sets the total to zero. Only a
            ' successful read advances the progress bar by 10.
            Reader = cmdSumJurnal.ExecuteReader
            While Reader.Read
                D_Before = Reader.GetValue(0)
                Progress.Value += 10
            End While
        Catch
            D_Before = 0
        End Try
        CONN.Close()
    End Sub

    Public Sub SUM_KREDIT_Before()
        cmdSumJurnal = New SqlClient.SqlCommand
        With cmdSumJurnal
            .Connection = CONN.Open
            .CommandText = "Select Sum(Kredit) From Jurnal_Detail Where Tanggal< @Dari And KodeAkun=@KodeAkun"
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@KodeAkun", txtNokun.Text)
        End With
        ' The kredit total box is cleared here; SUM_KREDIT clears it again and refills it.
        txtSumKredit.Clear()
        Try
            Reader = cmdSumJurnal.ExecuteReader
            While Reader.Read
                K_Before = Reader.GetValue(0)
                Progress.Value += 10
            End While
        Catch
            K_Before = 0
        End Try
        CONN.Close()
    End Sub

    Public LR As Boolean
    Public Sub HITUNG_Before()
        If Normal_Pos = "Debet" Then
            ' Example: Awal 1,000, D_Before 500 and K_Before 200 give 1,300 for a debit-normal
            ' account. The same figures give 700 for a credit-normal account. Any other Normal_Pos
            ' leaves Before unchanged.
            Before = Awal + D_Before - K_Before
        ElseIf Normal_Pos = "Kredit" Then
            Before = Awal + K_Before - D_Before
        End If

        ' For an account flagged LR the box shows 0, yet Before is still computed and still
        ' carried into HITUNG_Saldo.
        If LR = False Then
            txtAwal.Text = Format(CType(Before, Decimal), "###,##0.##")
        Else
            txtAwal.Text = CType(0, String)
        End If

    End Sub

    Public Sub SUM_DEBET()
        cmdSumJurnal = New SqlClient.SqlCommand
        With cmdSumJurnal
            .Connection = CONN.Open
            ' BETWEEN includes both the start and end dates, while the before-period sums use a
            ' strict less-than on the start date, so no date falls into both.
            .CommandText = "Select Sum(Debet) From Jurnal_Detail Where KodeAkun=@KodeAkun AND Tanggal BETWEEN @Dari AND @Sampai"
            .Parameters.AddWithValue("@KodeAkun", txtNokun.Text)
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
        End With
        txtSumDebet.Clear()
        Try
            Reader = cmdSumJurnal.ExecuteReader
            While Reader.Read
                Debet = Reader.GetValue(0)
                Progress.Value += 10
            End While
        Catch
            Debet = 0
        End Try
        txtSumDebet.Text = Format(CType(Debet, Decimal), "###,##0.##")
        CONN.Close()
    End Sub

    Public Sub SUM_KREDIT()
        cmdSumJurnal = New SqlClient.SqlCommand
        With cmdSumJurnal
            .Connection = CONN.Open
            .CommandText = "Select Sum(Kredit) From Jurnal_Detail Where KodeAkun=@KodeAkun AND Tanggal BETWEEN @Dari AND @Sampai"
            .Parameters.AddWithValue("@KodeAkun", txtNokun.Text)
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
        End With
        txtSumKredit.Clear()
        Try
            Reader = cmdSumJurnal.ExecuteReader
            While Reader.Read
                Kredit = Reader.GetValue(0)
                Progress.Value += 10
            End While
        Catch
            Kredit = 0
        End Try
        txtSumKredit.Text = Format(CType(Kredit, Decimal), "###,##0.##")
        CONN.Close()
    End Sub

    Public Sub HITUNG_Saldo()
        If Normal_Pos = "Debet" Then
            ' Example: Before 1,300, Debet 400 and Kredit 100 give a debit-normal closing balance
            ' of 1,600, which is shown with digit grouping and no decimals.
            Saldo = Before + Debet - Kredit
        ElseIf Normal_Pos = "Kredit" Then
            Saldo = Before + Kredit - Debet
        End If
        If LR = False Then
            txtSaldo.Text = Format(CType(Saldo, Decimal), "###,##0.##")
        Else
            txtSaldo.Text = CType(0, String)
        End If
    End Sub

    Public Sub CEK_Akun()
        cmdAkun = New SqlClient.SqlCommand
        With cmdAkun
            .Connection = CONN.Open
            .CommandText = "Select (KodeAkun),(NamaAkun),(LR) From Akun_Daftar Where KodeAkun=@KodeAkun"
            .Parameters.AddWithValue("@KodeAkun", txtNokun.Text)
        End With
        Try
            Reader = cmdAkun.ExecuteReader
            ' A found row fills the name box, which btnRefresh_Click then treats as proof that the
            ' account exists. A missing row or a failed query clears the name box instead.
            If Reader.Read Then
                txtNakun.Text = Reader.GetValue(1)
                ' The third column is converted to Boolean and decides whether both balance boxes
                ' show their computed values or 0.
                LR = Reader.GetValue(2)
                btnRefresh.Focus()
            Else
                txtNakun.Text = ""
                MsgBox("Akun Dengan Nomor " & txtNokun.Text & " Tidak Ditemukan. Tekan F5 Untuk Mencari", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
                txtNokun.Select()
            End If
        Catch ex As Exception
            txtNakun.Text = ""
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
        End Try
        CONN.Close()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' The detail query is reassigned on every refresh, before any method that reads
        ' strSQLDetail.
        strSQLDetail = "Select * From QJurnal_Detail Where KodeAkun=@KodeAkun AND Tanggal BETWEEN @Dari AND @Sampai Order By No_Trx"
        If txtNokun.Text <> "" Then CEK_Akun()
        If txtNakun.Text <> "" Then
            Progress.Value = 0
            SELECT_Jurnal_Detail()
            ' On a failed load the progress bar is reset and both print buttons are disabled, so
            ' no report is opened on incomplete data.
            If LoadFailed Then
                Progress.Value = 0
                btnPrint.Enabled = False
                btnPrint2.Enabled = False
                Exit Sub
            End If
            DG()

            'Sum Before
            GET_Awal()
            ' These sums, with GET_Awal just before them, fill the fields HITUNG_Before reads, so
            ' they must run before it.
            SUM_DEBET_Before()
            SUM_KREDIT_Before()
            HITUNG_Before()

            'Sum Between
            SUM_DEBET()
            ' HITUNG_Saldo reads Before, Debet and Kredit, so it must follow HITUNG_Before and
            ' both period sums. The four sums each add 10 to the progress bar before it is set to
            ' 100.
            SUM_KREDIT()
            HITUNG_Saldo()

            Progress.Value = 100
            btnPrint.Enabled = True
            btnPrint2.Enabled = True
        Else
            ' With no account name to show, the account lookup form is opened instead of loading
            ' the ledger.
            With Find_Account
                StatusAkun = "Buku Besar"
                ' Outside "Basic" mode the lookup is shown as a child of the MDI parent.
                If Mode <> "Basic" Then
                    .MdiParent = MDI_Parent
                End If
                .Show()
                .Focus()
            End With
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtNokun_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNokun.KeyDown
        ' F5, or Enter on an empty code, opens the lookup; Enter with a code only validates the
        ' account and leaves the refresh to the button.
        If e.KeyCode = Keys.F5 Then
            With Find_Account
                StatusAkun = "Buku Besar"
                If Mode <> "Basic" Then
                    .MdiParent = MDI_Parent
                End If
                .Show()
                .Focus()
            End With
        ElseIf e.KeyCode = Keys.Enter Then
            If txtNokun.Text = "" Then
                With Find_Account
                    StatusAkun = "Buku Besar"
                    If Mode <> "Basic" Then
                        .MdiParent = MDI_Parent
                    End If
                    .Show()
                    .Focus()
                End With
            Else
                CEK_Akun()
            End If
        End If
    End Sub

    Private Sub Buku_Besar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        BackColor = My.Settings.FormColour
        ' Printing stays disabled until a refresh succeeds.
        btnPrint.Enabled = False
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The shared ReportType is set before Report is shown, and it selects this form's plain
        ' ledger layout.
        ReportType = "Buku Besar"
        With Report
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnRekap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRekap.Click
        With Buku_Besar_Rekap
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
            ' The account code and name are copied onto the recap form after it is shown.
            .txtNokun.Text = txtNokun.Text
            .txtNakun.Text = txtNakun.Text
        End With

    End Sub

    Private Sub dtDari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtDari.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in either date picker reruns the full refresh with the new range.
            btnRefresh.PerformClick()
        End If
    End Sub

    Private Sub dtSampai_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtSampai.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnRefresh.PerformClick()
        End If
    End Sub

    Private Sub btnPrint2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint2.Click
        ' Same hand-off as btnPrint, but with the "Buku Besar Added" report type.
        ReportType = "Buku Besar Added"
        With Report
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub
End Class
