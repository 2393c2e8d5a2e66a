' Builds a ledger summary for one account over a date range. It shows the opening balance, the
' period's debit and credit totals, the closing balance, and a grid of entries with a running
' balance. The refresh handler runs a fixed sequence: read the period's entries, read the
' account's normal side and starting balance, sum journal debits and credits before and within the
' range, compute the opening and closing balances, rewrite BB_Rekap with running balances, and
' bind it to the grid. The steps pass results through the form's fields, so each step depends on
' the ones before it having run. The account code comes from txtNokun and is checked against
' Akun_Daftar, and the name that check puts in txtNakun gates the refresh.
Imports System.Data.SqlClient

Public Class Buku_Besar_Rekap

  Dim strSQLDetail, Normal_Pos As String
  ''' <summary>
  ''' Balances shared between steps: Awal is the account's starting balance and later the running
  ''' total in ProsesRekap; Before is the balance at the start of the range; D_Before and K_Before
  ''' are the sums before it; Debet and Kredit are the sums within it; Saldo is the closing balance.
  ''' </summary>
  Dim Awal, Before, D_Before, K_Before, Debet, Kredit, Saldo As Double

  Dim cmdBB_Rekap As SqlClient.SqlCommand
  Dim daBB_Rekap As SqlClient.SqlDataAdapter
  Dim strSQLBB_Rekap As String
  Dim dsBB_Rekap As New DataSet
  Dim dtBB_Rekap As New DataTable
  Dim cmdBB_RekapQ As SqlClient.SqlCommand
  Dim daBB_RekapQ As SqlClient.SqlDataAdapter
  Dim strSQLBB_RekapQ As String
  Dim dsBB_RekapQ As New DataSet
  Dim dtBB_RekapQ As New DataTable

  ''' <summary>
  ''' Loads the rewritten BB_Rekap rows into dsBB_Rekap, using strSQLBB_Rekap as set in btnRefresh,
  ''' which filters by the two dates.
  ''' </summary>
  Sub SELECT_BB_Rekap()
    cmdBB_Rekap = New SqlClient.SqlCommand
    With cmdBB_Rekap
      Try
        .Connection = CONN.Open
        .Parameters.Clear()
        .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
        .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
        .Parameters.AddWithValue("@KodeAkun", txtNokun.Text)
        .CommandText = strSQLBB_Rekap
        daBB_Rekap = New SqlClient.SqlDataAdapter(cmdBB_Rekap)
        ' Emptying the data set first keeps a second refresh from appending its rows to those of
        ' the first.
        dsBB_Rekap.Clear()
        daBB_Rekap.Fill(dsBB_Rekap, "MDT_BB_Rekap")
        dtBB_Rekap = dsBB_Rekap.Tables("MDT_BB_Rekap")
      Catch ex As Exception
        MsgBox("ERROR SELECT BB_Rekap " & ex.Message, MsgBoxStyle.Critical)
      End Try
    End With
  End Sub

  ''' <summary>
  ''' Reads the account's entries in the range from BB_Rekap_Q, ordered by date, into dtBB_RekapQ,
  ''' which ProsesRekap walks to build the running balance.
  ''' </summary>
  Sub SELECT_BB_RekapQ()
    cmdBB_RekapQ = New SqlClient.SqlCommand
    With cmdBB_RekapQ
      Try
        .Connection = CONN.Open
        .Parameters.Clear()
        .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
        .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
        .Parameters.AddWithValue("@KodeAkun", txtNokun.Text)
        .CommandText = strSQLBB_RekapQ
        daBB_RekapQ = New SqlClient.SqlDataAdapter(cmdBB_RekapQ)
        dsBB_RekapQ.Clear()
        daBB_RekapQ.Fill(dsBB_RekapQ, "MDT_BB_RekapQ")
        dtBB_RekapQ = dsBB_RekapQ.Tables("MDT_BB_RekapQ")
      Catch ex As Exception
        MsgBox("ERROR SELECT BB_RekapQ " & ex.Message, MsgBoxStyle.Critical)
      End Try
    End With
  End Sub

  ''' <summary>
  ''' Rebuilds BB_Rekap from the rows of dtBB_RekapQ, so SELECT_BB_RekapQ and HITUNG_Before must run
  ''' first. Each row's Saldo is the previous row's Saldo moved by that row's debit and credit. For
  ''' example, with a Kredit account, Before of 700,000 and a row of debit 0 and credit 50,000, the
  ''' row's Saldo is 750,000.
  ''' </summary>
  Sub ProsesRekap()
    Dim cmd As New SqlClient.SqlCommand
    With cmd
      .Connection = CONN.Open()
      ' Every row of BB_Rekap is removed before the new ones are written, so the table holds only
      ' the latest refresh's entries.
      .CommandText = "DELETE FROM BB_Rekap"
      .ExecuteNonQuery()
    End With
    ' The running total starts at the range's opening balance from HITUNG_Before; Awal is reused
    ' as that total and is read again by GET_Awal on the next refresh.
    Awal = Before
    If dtBB_RekapQ.Rows.Count > 0 Then
      Dim xRow As DataRow
      Dim I As Integer = dtBB_RekapQ.Rows.Count
      For Each xRow In dtBB_RekapQ.Rows
        ' Lets the form repaint and handle input while the rows are inserted.
        Application.DoEvents()
        ' Columns are read by position, so BB_Rekap_Q must return date, journal code, description,
        ' debit, credit and normal side in that order; these locals hide the form's Debet, Kredit
        ' and Normal_Pos fields, so the period totals stay unchanged.
        Dim Tanggal As Date = xRow(0)
        Dim Kode_jurnal As String = xRow(1)
        Dim Keterangan As String = xRow(2)
        Dim Debet As Double = xRow(3)
        Dim Kredit As Double = xRow(4)
        Dim Normal_Pos As String = xRow(5)
        Dim SaldoBerjalan As Double

        If Normal_Pos.ToString = "Debet" Then
          SaldoBerjalan = Awal + Debet - Kredit
        ElseIf Normal_Pos.ToString = "Kredit" Then
          SaldoBerjalan = Awal + Kredit - Debet
        End If
        With cmd
          .Connection = CONN.Open()
          .Parameters.Clear()
          .Parameters.AddWithValue("@Tanggal", Tanggal)
          .Parameters.AddWithValue("@Kode_jurnal", Kode_jurnal)
          .Parameters.AddWithValue("@Keterangan", Keterangan)
          .Parameters.AddWithValue("@Debet", Debet)
          .Parameters.AddWithValue("@Kredit", Kredit)
          .Parameters.AddWithValue("@Saldo", SaldoBerjalan)
          ' The INSERT has no column list, so the values fill BB_Rekap's columns in table order.
          .CommandText = "INSERT INTO BB_Rekap VALUES(@Tanggal,@Kode_jurnal,@Keterangan,@Debet,@Kredit,@Saldo)"
          .ExecuteNonQuery()
        End With
        ' Each row's balance becomes the start for the next, e.g. on a Kredit account from
        ' 700,000, credit 50,000 then debit 20,000 give 750,000 then 730,000.
        Awal = SaldoBerjalan
      Next
    Else
      ' With no entries the table stays empty after the DELETE, so the grid shows no rows after
      ' this refresh.
      MsgBox("No Data", MsgBoxStyle.Exclamation)
    End If
  End Sub

  Sub DG()
    With DGJurnal
      Try
        ' DataMember names the table inside dsBB_Rekap that the grid shows; binding errors are
        ' ignored.
        .DataSource = dsBB_Rekap.DefaultViewManager
        .DataMember = "MDT_BB_Rekap"
        .Refresh()
      Catch
      End Try
    End With
    FORMAT_DG()
    FORMAT_DG()
  End Sub

  ''' <summary>
  ''' Sets widths and, for the three amount columns (debit, credit, balance), right alignment with
  ''' thousands separators and no decimals; if the grid has fewer than six columns the exception is
  ''' swallowed and the rest keep their defaults.
  ''' </summary>
  Sub FORMAT_DG()
    With DGJurnal
      Try
        With .Columns(0)
          .Width = 80
        End With
        With .Columns(1)
          .Width = 70
        End With
        With .Columns(2)
          .Width = 200
        End With
        With .Columns(3)
          .Width = 100
          .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
          .DefaultCellStyle.Format = "###,##0"
        End With
        With .Columns(4)
          .Width = 100
          .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
          .DefaultCellStyle.Format = "###,##0"
        End With
        With .Columns(5)
          .Width = 100
          .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
          .DefaultCellStyle.Format = "###,##0"
        End With
      Catch
      End Try
    End With
  End Sub

  ''' <summary>
  ''' Reads the account's normal side and starting balance from Akun_Daftar; if no row matches, the
  ''' loop never runs and Normal_Pos and Awal keep the values they held before.
  ''' </summary>
  Sub GET_Awal()
    Dim sqlA As New SqlClient.SqlCommand
    With sqlA
      .Connection = CONN.Open
      .Parameters.AddWithValue("@KodeAkun", txtNokun.Text)
      .CommandText = "Select (Normal_Post),(Saldo_Awal) From Akun_Daftar Where KodeAkun=@KodeAkun"
    End With
    Try
      Reader = sqlA.ExecuteReader
      While Reader.Read
        Normal_Pos = Reader.GetValue(0).ToString
        Awal = Reader.GetValue(1)
      End While

    Catch : MsgBox("Error", MsgBoxStyle.OkOnly)
    End Try
    CONN.Close()
  End Sub

  ''' <summary>
  ''' Sums the account's debits dated strictly before the range start, feeding HITUNG_Before.
  ''' </summary>
  Sub SUM_DEBET_Before()
    cmdSumJurnal = New SqlCommand
    With cmdSumJurnal
      .Connection = CONN.Open
      .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
      .Parameters.AddWithValue("@KodeAkun", CStr(txtNokun.Text))
      .CommandText = "Select Sum(Debet) From Jurnal_Detail Where Tanggal< @Dari AND KodeAkun=@KodeAkun"
    End With
    Try
      Reader = cmdSumJurnal.ExecuteReader
      While Reader.Read
        ' SUM returns NULL when no entries match; assigning that to a Double throws, so the Catch
        ' sets the sum to 0 and this progress step is skipped.
        D_Before = Reader.GetValue(0)
        Progress.Value += 10
      End While
    Catch
      D_Before = 0
    End Try
    CONN.Close()
  End Sub

  Sub SUM_KREDIT_Before()
    cmdSumJurnal = New SqlCommand
    With cmdSumJurnal
      .Connection = CONN.Open
      .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
      .Parameters.AddWithValue("@KodeAkun", CStr(txtNokun.Text))
      .CommandText = "Select Sum(Kredit) From Jurnal_Detail Where Tanggal< @Dari And KodeAkun=@KodeAkun"
    End With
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

  Sub HITUNG_Before()
    ' Opening balance of the range: starting balance plus earlier movements on the account's
    ' normal side, e.g. a Debet account with Saldo_Awal 1,000,000, prior debits 300,000 and prior
    ' credits 100,000 gives 1,200,000; any other Normal_Pos leaves Before as it was.
    If Normal_Pos = "Debet" Then
      Before = Awal + D_Before - K_Before
    ElseIf Normal_Pos = "Kredit" Then
      Before = Awal + K_Before - D_Before
    End If
    txtAwal.Text = Format(CDec(Before), "###,##0")
  End Sub

  ''' <summary>
  ''' Sums debits within the range for HITUNG_Saldo and shows them in txtSumDebet, as 0 when there
  ''' are none.
  ''' </summary>
  Sub SUM_DEBET()
    cmdSumJurnal = New SqlCommand
    With cmdSumJurnal
      .Connection = CONN.Open
      .Parameters.AddWithValue("@KodeAkun", CStr(txtNokun.Text))
      .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
      .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
      ' BETWEEN includes both @Dari and @Sampai. The dates are sent as the pickers' dates, not
      ' as text.
      .CommandText = "Select Sum(Debet) From Jurnal_Detail Where KodeAkun=@KodeAkun AND Tanggal BETWEEN @Dari AND @Sampai"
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
    txtSumDebet.Text = Format(CDec(Debet), "###,##0")
    CONN.Close()
  End Sub

  Sub SUM_KREDIT()
    cmdSumJurnal = New SqlCommand
    With cmdSumJurnal
      .Connection = CONN.Open
      .Parameters.AddWithValue("@KodeAkun", CStr(txtNokun.Text))
      .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
      .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
      .CommandText = "Select Sum(Kredit) From Jurnal_Detail Where KodeAkun=@KodeAkun AND Tanggal BETWEEN @Dari AND @Sampai"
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
    txtSumKredit.Text = Format(CDec(Kredit), "###,##0")
    CONN.Close()
  End Sub

  Sub HITUNG_Saldo()
    ' Closing balance: opening balance plus the period's movement on the normal side, e.g. a
    ' Kredit account opening at 700,000 with period credits 50,000 and debits 20,000 closes at
    ' 730,000.
    If Normal_Pos = "Debet" Then
      Saldo = Before + Debet - Kredit
    ElseIf Normal_Pos = "Kredit" Then
      Saldo = Before + Kredit - Debet
    End If
    txtSaldo.Text = Format(CDec(Saldo), "###,##0")
  End Sub

  ''' <summary>
  ''' Looks up the typed code; on a match it shows the account name and moves focus to the refresh
  ''' button, otherwise it clears the name, which makes the next refresh open the account search
  ''' instead of building the ledger. Errors are ignored.
  ''' </summary>
  Sub CEK_Akun()
    cmdAkun = New SqlCommand
    With cmdAkun
      .Connection = CONN.Open
      .Parameters.AddWithValue("@KodeAkun", txtNokun.Text)
      .CommandText = "Select (KodeAkun),(NamaAkun) From Akun_Daftar Where KodeAkun=@KodeAkun"
    End With
    Try
      Reader = cmdAkun.ExecuteReader

      If Reader.Read Then

        txtNakun.Text = Reader.GetValue(1)
        btnRefresh.Focus()
      Else
        txtNakun.Text = ""
        MsgBox("Akun Dengan Nomor " & txtNokun.Text & " Tidak Ditemukan. Tekan F5 Untuk Mencari", MsgBoxStyle.Information)
        txtNokun.Select()
      End If
    Catch ex As Exception
    End Try
    CONN.Close()
  End Sub

  Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
    strSQLBB_Rekap = "SELECT * FROM BB_Rekap Where Tanggal BETWEEN @Dari AND @Sampai ORDER BY Tanggal"

    strSQLBB_RekapQ = "SELECT * FROM BB_Rekap_Q Where KodeAkun=@KodeAkun AND Tanggal BETWEEN @Dari AND @Sampai ORDER BY Tanggal"

    ' Without a confirmed account name the account search opens instead. The calls below must keep
    ' this order: HITUNG_Before needs GET_Awal and both prior sums, ProsesRekap needs dtBB_RekapQ
    ' and Before, and SELECT_BB_Rekap reads what ProsesRekap wrote.
    If txtNakun.Text <> "" Then
      ' Each of the four sums adds 10 when it reads a value, and the bar is set to 100 at the end.
      Progress.Value = 0

      SELECT_BB_RekapQ()
      GET_Awal()
      SUM_DEBET_Before()
      SUM_KREDIT_Before()
      HITUNG_Before()
      SUM_DEBET()
      SUM_KREDIT()
      HITUNG_Saldo()
      ProsesRekap()
      SELECT_BB_Rekap()
      DG()
      Progress.Value = 100
      btnPrint.Enabled = True
    Else
      With Find_Account
        ' StatusAkun is set before Find_Account is shown; in Basic mode the search form is not
        ' made an MDI child.
        StatusAkun = "Buku Besar Rekap"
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

  Private Sub txtNokun_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNokun.KeyDown
    ' F5 always opens the account search; Enter opens it when the box is empty and otherwise
    ' checks the typed code.
    If e.KeyCode = Keys.F5 Then
      With Find_Account
        StatusAkun = "Buku Besar Rekap"
        If Mode <> "Basic" Then
          .MdiParent = MDI_Parent
        End If
        .Show()
        .Focus()
      End With
    ElseIf e.KeyCode = Keys.Enter Then
      If txtNokun.Text = "" Then
        With Find_Account
          StatusAkun = "Buku Besar Rekap"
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
    If My.Settings.Theme = "Silver" Then
      Me.BackgroundImage = My.Resources.Silver
      Me.BackgroundImageLayout = ImageLayout.Stretch
    ElseIf My.Settings.Theme = "Light Blue" Then
      Me.BackgroundImage = My.Resources.Light_Blue
      Me.BackgroundImageLayout = ImageLayout.Stretch
    ElseIf My.Settings.Theme = "Green Doted" Then
      Me.BackgroundImage = My.Resources.Green_Doted
      Me.BackgroundImageLayout = ImageLayout.Tile
    ElseIf My.Settings.Theme = "Pink" Then
      Me.BackgroundImage = My.Resources.Pink
      Me.BackgroundImageLayout = ImageLayout.Stretch
    ElseIf My.Settings.Theme = "Yellow" Then
      Me.BackgroundImage = My.Resources.Yellow
      Me.BackgroundImageLayout = ImageLayout.Stretch
    ElseIf My.Settings.Theme = "Violet" Then
      Me.BackgroundImage = My.Resources.Violet
      Me.BackgroundImageLayout = ImageLayout.Stretch
    ElseIf My.Settings.Theme = "None" Then
      Me.BackgroundImage = Nothing
    End If

    ' Print stays disabled until a refresh has run.
    btnPrint.Enabled = False
    ' The range starts by default on the first day of the current month.
    dtDari.Value = Fungsi.GetFirstDayOfMonth(Date.Today.Date)
  End Sub

  Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
    ' ReportType is set before Report opens.
    ReportType = "Buku Besar Rekap"
    With Report
      If Mode <> "Basic" Then
        .MdiParent = MDI_Parent
      End If
      .Show()
      .Focus()
    End With
  End Sub

  Private Sub dtDari_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtDari.KeyDown
    ' Enter in either date picker reruns the refresh.
    If e.KeyCode = Keys.Return Then
      Me.btnRefresh.PerformClick()
    End If
  End Sub

  Private Sub dtSampai_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtSampai.KeyDown
    If e.KeyCode = Keys.Return Then
      Me.btnRefresh.PerformClick()
    End If
  End Sub


End Class
