Imports System.Data.SqlClient

''' <summary>
''' Collector ("kolektif") savings batch: the teller enters, one after another, the deposits,
''' withdrawals and transfers a collector brought in. Each row is a TBS_Transaksi row as in
''' TBS_Transaksi, with the collector in its Kolektor column; the grid shows the collector's rows of
''' the day. A withdrawal above TBS_Otorisasi goes through Authorize (Source "TBS_Kolektif").
''' </summary>
Public Class TBS_Transaksi_Kolektif
    ''' <summary>
    ''' Public so that Authorize can set it. CLEAR_Text resets it to False, so every new slip goes
    ''' through Otorisasi again.
    ''' </summary>
    Public Autorizhed As Boolean
    ''' <summary>
    ''' The account's balance before this slip, read by CEK_Rekening. HITUNG_Saldo adds to it or
    ''' subtracts from it.
    ''' </summary>
    Private Saldo_Lalu As Double
    ''' <summary>
    ''' Taken from the selected type in HITUNG_Saldo. SIMPAN uses it to choose a debit or a credit
    ''' row.
    ''' </summary>
    Private Normal_Post As String
    ''' <summary>
    ''' Saldo_Kredit of the account's first TBS_Jaminan row, or 0. A withdrawal may not go below it.
    ''' </summary>
    Private Locked_Saldo As Double
    ''' <summary>
    ''' Minimum balance of the account, or 0 when the column is NULL. A withdrawal may not leave
    ''' less than this.
    ''' </summary>
    Private Pengendapan As Double

    ''' <summary>
    ''' Next TBS_Transaksi number for today, in TBS_Transaksi's format: KodeCabang &amp; IDKomputer
    ''' &amp; yyMMdd &amp; a five-digit counter, read after that prefix.
    ''' </summary>
    Function GET_NUM() As String
        ' LIKE prefix% limits the MAX to today's numbers of this branch and computer. If there are
        ' none, the value is NULL and the counter starts at 1.
        Dim cmd As New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM TBS_Transaksi WHERE No_Trx LIKE @Prefix", CONN.Open)
        Dim Prefix As String = My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Date.Today, "yyMMdd")
        cmd.Parameters.AddWithValue("@Prefix", Prefix & "%")
        Dim val As Object = cmd.ExecuteScalar
        Dim No_Urut As Integer = 1
        ' The counter is whatever follows the prefix. With a highest number of prefix & "00041"
        ' this yields 42, returned as prefix & "00042". PadLeft never shortens, so a counter past
        ' 99999 gets six digits.
        If Not val Is DBNull.Value Then No_Urut = CInt(CStr(val).Substring(Prefix.Length)) + 1
        CONN.Close()
        Return Prefix & No_Urut.ToString.PadLeft(5, "0")
    End Function

    Sub SELECT_Jenis()
        ' Only three types are offered: 1001, 2001 and 2004. SIMPAN treats 2004 as a transfer.
        ' Normal_Post stays in the bound table for HITUNG_Saldo to read.
        Dim cmd As New SqlCommand("Select Kode, Jenis, Normal_Post From TBS_Jenis_Trx WHERE Kode='1001' OR Kode='2001' OR Kode='2004'", CONN.Open)
        Try
            Dim dt As New DataTable
            dt.Load(cmd.ExecuteReader)
            With cboJenis
                .DataSource = dt
                .DisplayMember = "Jenis"
                .ValueMember = "Kode"
            End With
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' The collector's rows of the selected date.
    ''' </summary>
    Sub SELECT_Batch()
        ' The name comes through two left joins (account to TBS_Nasabah, then customer to
        ' TBLNasabah), so a row still shows when either link is missing.
        Dim cmd As New SqlCommand("SELECT T.No_Trx, T.No_Rek, N.Nama_Nasabah, T.Debet, T.Kredit, T.Saldo, T.Keterangan FROM TBS_Transaksi T " & _
                                  "LEFT OUTER JOIN TBS_Nasabah S ON T.No_Rek = S.No_Rek LEFT OUTER JOIN TBLNasabah N ON S.No_ID = N.No_ID " & _
                                  "WHERE T.Kolektor=@Kolektor AND T.Tgl_Trx=@Tgl ORDER BY T.No_Trx", CONN.Open)
        cmd.Parameters.AddWithValue("@Kolektor", txtKolektor.Text)
        cmd.Parameters.AddWithValue("@Tgl", dtTanggal.Value.Date)
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
            DG.DataSource = dt
            For Each c As String In New String() {"Debet", "Kredit", "Saldo"}
                DG.Columns(c).DefaultCellStyle.Format = "###,##0"
                DG.Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' A found collector unlocks account entry. SELECT_Batch runs in both cases, filtered by the ID
    ''' as typed.
    ''' </summary>
    Sub CEK_Kolektor()
        Dim cmd As New SqlCommand("Select Nama From TBS_Kolektor Where ID_Kolektor=@Kolektor", CONN.Open)
        cmd.Parameters.AddWithValue("@Kolektor", txtKolektor.Text)
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                txtNamaKolektor.Text = Reader("Nama")
                txtNo_Rek.Enabled = True
                btnCari.Enabled = True
                txtNo_Rek.Select()
            Else
                txtNamaKolektor.Text = ""
                MsgBox("Kolektor Tidak Ditemukan", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        CONN.Close()
        SELECT_Batch()
    End Sub

    ''' <summary>
    ''' Warns when the account already has a row from this collector on this date, so the same
    ''' slip is not entered twice.
    ''' </summary>
    Sub Cek_Double_Trx()
        ' Counts this account's rows for the same collector and date. The message only warns;
        ' nothing stops the entry.
        Dim cmd As New SqlCommand("SELECT COUNT(*) FROM TBS_Transaksi WHERE No_Rek=@No_Rek AND Kolektor=@Kolektor AND Tgl_Trx=@Tgl", CONN.Open)
        cmd.Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        cmd.Parameters.AddWithValue("@Kolektor", txtKolektor.Text)
        cmd.Parameters.AddWithValue("@Tgl", dtTanggal.Value.Date)
        Dim n As Integer = cmd.ExecuteScalar
        CONN.Close()
        If n > 0 Then MsgBox("Rekening " & txtNo_Rek.Text & " sudah memiliki " & n & " transaksi kolektor ini pada tanggal tersebut.", MsgBoxStyle.Exclamation)
    End Sub

    ''' <summary>
    ''' Reads the customer ID, balance (column Saldo) and minimum balance of the account.
    ''' </summary>
    Sub CEK_Rekening()
        ' Fields are read by position: index 1 is the customer ID and index 7 the balance.
        ' Reordering the columns of TBS_Nasabah_Q changes what is read.
        Dim cmd As New SqlCommand("Select * From TBS_Nasabah_Q Where No_Rek=@No_Rek", CONN.Open)
        cmd.Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                txtNo_ID.Text = Reader.GetValue(1)
                Saldo_Lalu = Reader.GetValue(7)
                txtSaldo_Lalu.Text = Format(CDec(Saldo_Lalu), "###,##0")
                ' A NULL minimum counts as 0, so a withdrawal then only has to keep the balance
                ' from going below zero.
                Pengendapan = If(IsDBNull(Reader("Pengendapan")), 0, Reader("Pengendapan"))
                cboJenis.Focus()
            Else
                ' Clearing txtNo_ID blocks the save, because both txtKeterangan_KeyDown and
                ' btnSimpan_Click require it.
                txtNo_ID.Text = ""
                MsgBox("Nasabah tidak ditemukan. Masukkan kembali No Rekening, atau tekan F5 untuk mencari.", MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
        End Try
        CONN.Close()
    End Sub

    Sub CEK_Nasabah()
        Dim cmd As New SqlCommand("SELECT Nama_Nasabah, Alamat FROM TBLNasabah WHERE No_ID=@No_ID", CONN.Open)
        cmd.Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                txtNama.Text = Reader("Nama_Nasabah") & ""
                txtAlamat.Text = Reader("Alamat") & ""
            End If
        Catch ex As Exception
        End Try
        CONN.Close()
    End Sub

    Sub CEK_Jaminan()
        ' Only the first pledge row is used. No row gives 0, which HITUNG_Saldo treats as no
        ' pledge.
        Dim cmd As New SqlCommand("SELECT Saldo_Kredit FROM TBS_Jaminan WHERE No_Rek_Tab=@No_Rek_Tab", CONN.Open)
        cmd.Parameters.AddWithValue("@No_Rek_Tab", txtNo_Rek.Text)
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then Locked_Saldo = Reader("Saldo_Kredit") Else Locked_Saldo = 0
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' The transfer amount opens only once the target account is found.
    ''' </summary>
    Sub CEK_Rekening_Tf()
        ' Looks up the target account of a transfer; only its balance (position 7) is read.
        Dim cmd As New SqlCommand("Select * From TBS_Nasabah_Q Where No_Rek=@No_Rek", CONN.Open)
        cmd.Parameters.AddWithValue("@No_Rek", txtNo_Rek_Tf.Text)
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                ' This text is used again in SIMPAN to compute the target's new balance.
                txtSaldo_Lalu_Tf.Text = Format(CDec(Reader.GetValue(7)), "###,##0")
                txtNominal.Enabled = True
                txtNominal.Select()
            Else
                ' Leaving this empty keeps the amount locked, through
                ' cboJenis_SelectedIndexChanged, and makes btnSimpan_Click refuse a transfer.
                txtSaldo_Lalu_Tf.Text = ""
                MsgBox("Rekening tidak ditemukan. Masukkan kembali No Rekening Tujuan atau Klik Tombol Cari", MsgBoxStyle.Exclamation)
                txtNo_Rek_Tf.Select()
            End If
        Catch ex As Exception
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' As in TBS_Transaksi, a withdrawal or transfer is cut back to the pledged amount or the
    ''' minimum balance.
    ''' </summary>
    Sub HITUNG_Saldo()
        ' Runs on every amount keystroke and type change. It returns without a result until the
        ' amount is numeric and a type is chosen.
        If Not IsNumeric(txtNominal.Text) Or cboJenis.SelectedItem Is Nothing Then Exit Sub
        Normal_Post = cboJenis.SelectedItem("Normal_Post")
        Dim Nominal As Double = txtNominal.Text
        Dim Saldo As Double
        ' Pledge first, then minimum balance. Example: a balance of 500,000, a pledge of 200,000
        ' and a withdrawal of 400,000 leave 100,000, so the amount is reset to 300,000. With no
        ' pledge, a minimum of 10,000, a balance of 50,000 and a withdrawal of 45,000, the amount
        ' is reset to 40,000.
        If Normal_Post = "Debet" Then
            Saldo = Saldo_Lalu - Nominal
            If Saldo < Locked_Saldo And Locked_Saldo > 0 Then
                MsgBox("Penarikan melebihi saldo terkunci sebagai jaminan. Saldo terkecil yang terkunci adalah Rp. " & Format(CDec(Locked_Saldo), "###,##0") & ". Jumlah penarikan akan disesuaikan.")
                txtNominal.Text = Format(CDec(Saldo_Lalu - Locked_Saldo), "###,##0")
                ' Rewriting txtNominal fires TextChanged, which runs this method again with the
                ' reduced amount and fills txtSaldo.
                Exit Sub
            ElseIf Saldo < Pengendapan Then
                MsgBox("Penarikan melebihi endapan terkecil yang diperbolehkan. Endapan terkecil adalah Rp. " & Format(CDec(Pengendapan), "###,##0") & ". Jumlah penarikan akan disesuaikan.")
                txtNominal.Text = Format(CDec(Saldo_Lalu - Pengendapan), "###,##0")
                Exit Sub
            End If
        Else
            ' Deposits and the credit side have no limit; they simply add to the balance.
            Saldo = Saldo_Lalu + Nominal
        End If
        txtSaldo.Text = Format(CDec(Saldo), "###,##0")
    End Sub

    ''' <summary>
    ''' Writes one TBS_Transaksi row on the chosen date, with Jurnal_ID "Auto", the logged-in user
    ''' and the collector from txtKolektor.
    ''' </summary>
    Sub INSERT_Transaksi(ByVal No_Rek As String, ByVal Kode_Trx As String, ByVal Debet As Decimal, ByVal Kredit As Decimal, ByVal Saldo As Decimal, ByVal Keterangan As String, ByVal Kas_ID As String)
        ' The number is drawn at insert time, not taken from txtNo_Trx. A transfer's second row
        ' therefore gets the next counter after the first.
        Dim No_Trx As String = GET_NUM()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", No_Trx)
            .Parameters.AddWithValue("@No_Rek", No_Rek)
            .Parameters.AddWithValue("@Tgl_Trx", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Kode_Trx", Kode_Trx)
            .Parameters.AddWithValue("@Debet", Debet)
            .Parameters.AddWithValue("@Kredit", Kredit)
            .Parameters.AddWithValue("@Saldo", Saldo)
            .Parameters.AddWithValue("@Keterangan", Keterangan)
            .Parameters.AddWithValue("@Jurnal_ID", "Auto")
            .Parameters.AddWithValue("@User_ID", User_ID)
            .Parameters.AddWithValue("@Kas_ID", Kas_ID)
            .Parameters.AddWithValue("@Kolektor", txtKolektor.Text)
            .CommandText = "INSERT INTO TBS_Transaksi (No_Trx,No_Rek,Tgl_Trx,Kode_Trx,Debet,Kredit,Saldo,Keterangan,Jurnal_ID,User_ID,Kas_ID,Kolektor) VALUES (@No_Trx,@No_Rek,@Tgl_Trx,@Kode_Trx,@Debet,@Kredit,@Saldo,@Keterangan,@Jurnal_ID,@User_ID,@Kas_ID,@Kolektor)"
            .ExecuteNonQuery()
        End With
        CONN.Close()
    End Sub

    ''' <summary>
    ''' A transfer posts against Simpanan_Sukarela and credits the target account with a 1003 row,
    ''' as TBS_Transaksi does.
    ''' </summary>
    Sub SIMPAN()
        Dim Nominal As Decimal = Convert.ToDecimal(txtNominal.Text)
        Dim Kode As String = cboJenis.SelectedValue
        If Normal_Post = "Debet" Then
            ' A transfer (2004) posts against MDI_Parent.Simpanan_Sukarela, while a cash
            ' withdrawal posts against MDI_Parent.Kas.
            INSERT_Transaksi(txtNo_Rek.Text, Kode, Nominal, 0, Convert.ToDecimal(txtSaldo.Text), txtKeterangan.Text, If(Kode = "2004", MDI_Parent.Simpanan_Sukarela, MDI_Parent.Kas))
        Else
            INSERT_Transaksi(txtNo_Rek.Text, Kode, 0, Nominal, Convert.ToDecimal(txtSaldo.Text), txtKeterangan.Text, MDI_Parent.Kas)
        End If
        If Kode = "2004" Then
            ' The target's row credits the same amount on top of its balance read earlier, e.g.
            ' 100,000 + 25,000 gives a Saldo of 125,000.
            INSERT_Transaksi(txtNo_Rek_Tf.Text, "1003", 0, Nominal, Convert.ToDecimal(txtSaldo_Lalu_Tf.Text) + Nominal, "Transfer Dari " & txtNo_Rek.Text, MDI_Parent.Simpanan_Sukarela)
        End If
    End Sub

    ''' <summary>
    ''' Clears the account part only; the collector and date stay for the next slip.
    ''' </summary>
    Sub CLEAR_Text()
        ' Only account fields are cleared. txtKolektor and dtTanggal stay, so the next slip of the
        ' same collector can be entered directly.
        For Each t As TextBox In New TextBox() {txtNo_Rek, txtNo_ID, txtNama, txtAlamat, txtNo_Rek_Tf, txtSaldo_Lalu_Tf, txtKeterangan}
            t.Text = ""
        Next
        ' Zeroing these stops one slip's balance, pledge or minimum from carrying over to the next
        ' account.
        Saldo_Lalu = 0
        Locked_Saldo = 0
        Pengendapan = 0
        txtSaldo_Lalu.Text = 0
        txtNominal.Text = 0
        txtSaldo.Text = 0
        ' Shows the next number as a preview. INSERT_Transaksi draws its own number with GET_NUM
        ' when saving.
        txtNo_Trx.Text = GET_NUM()
        txtJurnal_ID.Text = "Auto"
        Autorizhed = False
        btnSimpan.Enabled = False
        btnBatal.Enabled = False
        ' The guard covers an empty type list, e.g. when SELECT_Jenis failed.
        If cboJenis.Items.Count > 0 Then cboJenis.SelectedIndex = 0
        txtNo_Rek.Select()
    End Sub

    Private Sub Otorisasi()
        ' A limit of 0 turns approval off, and any type other than "Penarikan" (including a
        ' transfer) needs none. Example with a limit of 1,000,000: exactly 1,000,000 saves
        ' directly, while 1,000,001 opens Authorize.
        If My.Settings.TBS_Otorisasi = 0 Or cboJenis.Text <> "Penarikan" Then
            Autorizhed = True
        ElseIf Convert.ToDecimal(txtNominal.Text) > My.Settings.TBS_Otorisasi Then
            With Authorize
                .Source = "TBS_Kolektif"
                .Transaksi = "Penarikan Tabungan"
                .Nasabah = txtNama.Text
                .Nominal = txtNominal.Text
                ' Authorize always opens as an MDI child here, whatever Mode is.
                .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        Else
            Autorizhed = True
        End If
        ' After Authorize is shown, Autorizhed is still False, so nothing is saved yet. Otherwise
        ' the click re-enters btnSimpan_Click, which now passes the check and saves.
        If Autorizhed Then btnSimpan.PerformClick()
    End Sub

    Private Sub TBS_Transaksi_Kolektif_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        SELECT_Jenis()
        dtTanggal.Value = Date.Today.Date
        ' The date can be changed only when Editing is True. Otherwise every slip is dated today.
        dtTanggal.Enabled = Editing
        ' Runs after SELECT_Jenis so that cboJenis already has items to select.
        CLEAR_Text()
        ' Accounts open once a collector is chosen.
        txtNo_Rek.Enabled = False
        btnCari.Enabled = False
        txtKolektor.Select()
    End Sub

    Private Sub txtKolektor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKolektor.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty ID opens the collector picker; any other value is looked up.
            If txtKolektor.Text = "" Then btnCariKolektor.PerformClick() Else CEK_Kolektor()
        End If
    End Sub

    Private Sub btnCariKolektor_Click(sender As Object, e As EventArgs) Handles btnCariKolektor.Click
        With Find_Kolektor
            ' Status tells Find_Kolektor which form receives the chosen collector.
            .Status = "Transaksi Kolektif"
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .txtCari.Select()
        End With
    End Sub

    Private Sub dtTanggal_ValueChanged(sender As Object, e As EventArgs) Handles dtTanggal.ValueChanged
        ' The grid is refreshed only once a collector has been found, i.e. its name is filled.
        If txtNamaKolektor.Text <> "" Then SELECT_Batch()
    End Sub

    ''' <summary>
    ''' The order follows TBS_Nasabah_List's picker: double check, account, customer, pledge.
    ''' </summary>
    Private Sub txtNo_Rek_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                btnCari.PerformClick()
            Else
                ' With AutoNum on, "42" becomes "00000042" before any lookup.
                If My.Settings.AutoNum = True Then txtNo_Rek.Text = txtNo_Rek.Text.PadLeft(8, "0")
                Cek_Double_Trx()
                CEK_Rekening()
                CEK_Nasabah()
                ' Each check opens and closes CONN itself, so they run one after another.
                ' CEK_Nasabah needs the txtNo_ID that CEK_Rekening fills.
                CEK_Jaminan()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub

    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click, btnCari_Tf.Click
        With TBS_Nasabah_List
            ' One picker serves both account fields. Status_Form tells it whether to fill the
            ' source or the transfer target.
            .Status_Form = If(sender Is btnCari_Tf, "From Tf Kolektif", "From Transaksi Kolektif")
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub cboJenis_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboJenis.SelectedIndexChanged
        ' A transfer is recognised by the displayed type name "Transfer".
        Dim Transfer As Boolean = (cboJenis.Text = "Transfer")
        txtNo_Rek_Tf.Enabled = Transfer
        btnCari_Tf.Enabled = Transfer
        If Not Transfer Then
            txtNo_Rek_Tf.Text = ""
            txtSaldo_Lalu_Tf.Text = ""
        End If
        ' The amount is open for other types at once, and for a transfer only after the target's
        ' balance has been found.
        txtNominal.Enabled = Not Transfer Or txtSaldo_Lalu_Tf.Text <> ""
        ' Switching between a debit and a credit type changes the resulting balance, so it is
        ' recomputed.
        HITUNG_Saldo()
    End Sub

    Private Sub cboJenis_KeyDown(sender As Object, e As KeyEventArgs) Handles cboJenis.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cboJenis.Text = "Transfer" Then txtNo_Rek_Tf.Select() Else txtNominal.Select()
        End If
    End Sub

    Private Sub txtNo_Rek_Tf_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo_Rek_Tf.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek_Tf.Text = "" Then
                btnCari_Tf.PerformClick()
            Else
                ' The target number is padded the same way as the source account.
                If My.Settings.AutoNum = True Then txtNo_Rek_Tf.Text = txtNo_Rek_Tf.Text.PadLeft(8, "0")
                CEK_Rekening_Tf()
            End If
        End If
    End Sub

    Private Sub txtNominal_TextChanged(sender As Object, e As EventArgs) Handles txtNominal.TextChanged
        HITUNG_Saldo()
    End Sub

    Private Sub txtNominal_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNominal.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Zero or non-numeric amounts are refused before moving on.
            If Not IsNumeric(txtNominal.Text) OrElse CDec(txtNominal.Text) = 0 Then
                MsgBox("Input Nominal", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' Reformatting fires TextChanged, so HITUNG_Saldo runs once more on the formatted
            ' value.
            txtNominal.Text = Format(CDec(txtNominal.Text), "###,##0")
            txtKeterangan.Select()
        End If
    End Sub

    Private Sub txtKeterangan_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKeterangan.KeyDown
        ' Nothing happens until an account has been found.
        If e.KeyCode = Keys.Enter And txtNo_ID.Text <> "" Then
            If txtKeterangan.Text = "" Then
                If cboJenis.Text = "Transfer" Then
                    ' An empty remark gets a default: the target for a transfer, otherwise the
                    ' type, the customer and the collector name.
                    txtKeterangan.Text = "Transfer Ke " & txtNo_Rek_Tf.Text
                Else
                    txtKeterangan.Text = cboJenis.Text & " Tabungan AN. " & txtNama.Text & " Kolektor " & txtNamaKolektor.Text
                End If
            End If
            btnSimpan.Enabled = True
            btnBatal.Enabled = True
            btnSimpan.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The first click runs the approval check; saving happens on the re-entry once Autorizhed is
    ''' True, from here or from Authorize.
    ''' </summary>
    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click
        ' Refuses to save without a found account, a found collector and a numeric amount.
        If txtNo_ID.Text = "" Or txtNamaKolektor.Text = "" Or Not IsNumeric(txtNominal.Text) Then Exit Sub
        ' A transfer also needs a found target account.
        If cboJenis.Text = "Transfer" And txtSaldo_Lalu_Tf.Text = "" Then Exit Sub
        If Autorizhed = False Then
            Otorisasi()
            Exit Sub
        End If
        Try
            SIMPAN()
            ' LOG runs before CLEAR_Text because it reads the account, amount and remark still on
            ' screen.
            LOG("Insert", "Transaksi Tabungan Kolektif", txtNo_Rek.Text, txtNominal.Text, txtKeterangan.Text)
            CLEAR_Text()
            ' Reloads the grid so the new row, or both rows of a transfer, appear in the
            ' collector's batch.
            SELECT_Batch()
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    Private Sub btnBatal_Click(sender As Object, e As EventArgs) Handles btnBatal.Click
        CLEAR_Text()
    End Sub

    Private Sub btnTutup_Click(sender As Object, e As EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class
