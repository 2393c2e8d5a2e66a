Imports System.Data.SqlClient

''' <summary>
''' Teller form for term savings (CALDATRO): a deposit (1001) or the closing of the account (2001,
''' with its penalty as a 5001 row). Rows carry Jurnal_ID "Auto" and Kas_ID, and Proses_Jurnal
''' journals them. A closing above TBS_Otorisasi goes through Authorize (Source "CALDATRO"), which
''' sets Autorizhed and presses btnSimpan again.
''' </summary>
Public Class CALDATRO_Transaksi
    ''' <summary>
    ''' Autorizhed is set by Otorisasi, or by Authorize for large closings. CLEAR_Text resets it, so
    ''' each transaction needs its own approval.
    ''' </summary>
    Public Autorizhed As Boolean
    Public Status As String
    ''' <summary>
    ''' These values are filled by CEK_Rekening, used by ISI_Nominal and HITUNG_Saldo, and zeroed by
    ''' CLEAR_Text.
    ''' </summary>
    Private Saldo_Lalu As Double
    Private Premi As Double
    Private Penalti As Double
    Private JT As Date
    Private Aktif As Boolean

    ''' <summary>
    ''' Next number for today: KodeCabang &amp; IDKomputer &amp; yyMMdd &amp; a four-digit counter,
    ''' the format CALDATRO_Bunga and CALDATRO_AutoDebet number their rows in. The counter is what
    ''' follows the prefix.
    ''' </summary>
    Function GET_NUM() As String
        ' LIKE with the prefix keeps MAX to today's numbers for this branch and computer. Example:
        ' if the highest is the prefix followed by 0007, the next is the prefix followed by 0008.
        Dim cmd As New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM CALDATRO_Transaksi WHERE No_Trx LIKE @Prefix", CONN.Open)
        Dim Prefix As String = My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Date.Today, "yyMMdd")
        cmd.Parameters.AddWithValue("@Prefix", Prefix & "%")
        Dim val As Object = cmd.ExecuteScalar
        Dim No_Urut As Integer = 1
        ' Everything after the prefix is read as the counter.
        If Not val Is DBNull.Value Then No_Urut = CInt(CStr(val).Substring(Prefix.Length)) + 1
        CONN.Close()
        Return Prefix & No_Urut.ToString.PadLeft(4, "0")
    End Function

    Sub SELECT_Jenis()
        ' ValueMember is Kode, but the closing logic tests cboJenis.Text = "Penutupan". So it
        ' relies on the Jenis text stored for 2001, and any other text is handled as a deposit.
        Dim cmd As New SqlCommand("Select Kode, Jenis From CALDATRO_Jenis_Trx WHERE Kode='1001' OR Kode='2001'", CONN.Open)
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
    ''' Reads the account's balance, premium, penalty, maturity and active flag, then fills the
    ''' amount for the chosen type.
    ''' </summary>
    Sub CEK_Rekening()
        Dim cmd As New SqlCommand("Select * From CALDATRO_Nasabah_Q Where No_Rek=@No_Rek", CONN.Open)
        cmd.Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                txtNo_ID.Text = Reader("No_ID") & ""
                Saldo_Lalu = Reader("Saldo")
                ' A null premium or penalty counts as 0.
                Premi = If(IsDBNull(Reader("Premi")), 0, Reader("Premi"))
                Penalti = If(IsDBNull(Reader("Penalti")), 0, Reader("Penalti"))
                ' A null maturity becomes today, and since today is not before today, no penalty
                ' is proposed.
                JT = If(IsDBNull(Reader("JT")), Date.Today, Reader("JT"))
                Aktif = Reader("Aktif")
                txtSaldo_Lalu.Text = Format(CDec(Saldo_Lalu), "###,##0")
            Else
                txtNo_ID.Text = ""
                MsgBox("Nasabah tidak ditemukan. Masukkan kembali No Rekening, atau tekan F5 untuk mencari.", MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        CONN.Close()
        ' An account that was not found stops here; the message has already been shown.
        If txtNo_ID.Text = "" Then Exit Sub
        If Not Aktif Then
            MsgBox("Rekening Sudah Ditutup.", MsgBoxStyle.Exclamation)
            ' Clearing the ID makes txtKeterangan_KeyDown and btnSimpan_Click refuse this account.
            txtNo_ID.Text = ""
            Exit Sub
        End If
        ISI_Nominal()
        cboJenis.Select()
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

    ''' <summary>
    ''' A deposit proposes the monthly premium. A closing takes the whole balance, with the
    ''' account's penalty when it closes before maturity.
    ''' </summary>
    Sub ISI_Nominal()
        If cboJenis.Text = "Penutupan" Then
            ' Example: balance 5,000,000 with penalty 100,000 before JT gives amount 5,000,000 and
            ' penalty 100,000. On or after JT the penalty is 0. The amount is locked and only the
            ' penalty can be edited.
            txtNominal.Text = Format(CDec(Saldo_Lalu), "###,##0")
            txtPenalti.Text = Format(CDec(If(Date.Today < JT, Penalti, 0)), "###,##0")
            txtNominal.Enabled = False
            txtPenalti.Enabled = True
        Else
            ' A deposit proposes the premium and fixes the penalty at 0.
            txtNominal.Text = Format(CDec(Premi), "###,##0")
            txtPenalti.Text = 0
            txtNominal.Enabled = True
            txtPenalti.Enabled = False
        End If
        HITUNG_Saldo()
    End Sub

    Sub HITUNG_Saldo()
        If Not IsNumeric(txtNominal.Text) Then Exit Sub
        ' A closing empties the account. A deposit adds to it: 2,000,000 plus 500,000 shows
        ' 2,500,000.
        If cboJenis.Text = "Penutupan" Then
            txtSaldo.Text = 0
        Else
            txtSaldo.Text = Format(CDec(Saldo_Lalu + CDbl(txtNominal.Text)), "###,##0")
        End If
    End Sub

    ''' <summary>
    ''' Each call writes one row under the number currently in txtNo_Trx and the Jurnal_ID in
    ''' txtJurnal_ID, opening and closing its own connection.
    ''' </summary>
    Sub INSERT_Transaksi(ByVal Kode_Trx As String, ByVal Debet As Decimal, ByVal Kredit As Decimal, ByVal Saldo As Decimal, ByVal Keterangan As String)
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .Parameters.AddWithValue("@Tgl_Trx", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Kode_Trx", Kode_Trx)
            .Parameters.AddWithValue("@Debet", Debet)
            .Parameters.AddWithValue("@Kredit", Kredit)
            .Parameters.AddWithValue("@Saldo", Saldo)
            .Parameters.AddWithValue("@Keterangan", Keterangan)
            .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
            .Parameters.AddWithValue("@User_ID", User_ID)
            .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)
            .CommandText = "INSERT INTO CALDATRO_Transaksi (No_Trx,No_Rek,Tgl_Trx,Kode_Trx,Debet,Kredit,Saldo,Keterangan,Jurnal_ID,User_ID,Kas_ID) VALUES (@No_Trx,@No_Rek,@Tgl_Trx,@Kode_Trx,@Debet,@Kredit,@Saldo,@Keterangan,@Jurnal_ID,@User_ID,@Kas_ID)"
            .ExecuteNonQuery()
        End With
        CONN.Close()
    End Sub

    ''' <summary>
    ''' A closing pays out the balance less the penalty (2001), books the penalty (5001) under the
    ''' next number, and marks the account inactive.
    ''' </summary>
    Sub SIMPAN()
        ' The amount is converted before any numbering, so a bad amount stops the save before
        ' anything is inserted.
        Dim Nominal As Decimal = Convert.ToDecimal(txtNominal.Text)
        ' The number is taken again at save time, so it counts rows saved since the form was
        ' cleared.
        txtNo_Trx.Text = GET_NUM()
        If cboJenis.Text = "Penutupan" Then
            Dim Pen As Decimal = Convert.ToDecimal(txtPenalti.Text)
            ' Example: amount 5,000,000 with penalty 100,000 writes Debet 4,900,000 and leaves
            ' 100,000 as this row's Saldo. The 5001 row then debits the 100,000 and sets Saldo to
            ' 0.
            INSERT_Transaksi("2001", Nominal - Pen, 0, Pen, txtKeterangan.Text)
            If Pen > 0 Then
                ' This GET_NUM sees the 2001 row just inserted, so the penalty row takes the next
                ' counter.
                txtNo_Trx.Text = GET_NUM()
                INSERT_Transaksi("5001", Pen, 0, 0, "Penalti Tabungan Berjangka AN. " & txtNama.Text)
            End If
            ' Once Aktif is 0, CEK_Rekening here and the lookup in CALDATRO_Perpanjang both turn
            ' the account away.
            Dim cmd As New SqlCommand("UPDATE CALDATRO_Nasabah SET Aktif=0 WHERE No_Rek=@No_Rek", CONN.Open)
            cmd.Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            cmd.ExecuteNonQuery()
            CONN.Close()
        Else
            ' A deposit is a credit, and its Saldo is the new balance HITUNG_Saldo put in
            ' txtSaldo.
            INSERT_Transaksi("1001", 0, Nominal, Convert.ToDecimal(txtSaldo.Text), txtKeterangan.Text)
        End If
    End Sub

    Sub CLEAR_Text()
        ' Clearing reads the database to show the next number.
        txtNo_Trx.Text = GET_NUM()
        txtJurnal_ID.Text = "Auto"
        dtTanggal.Value = Date.Today.Date
        For Each t As TextBox In New TextBox() {txtNo_Rek, txtNo_ID, txtNama, txtAlamat, txtKeterangan}
            t.Text = ""
        Next
        Saldo_Lalu = 0
        Premi = 0
        Penalti = 0
        txtSaldo_Lalu.Text = 0
        txtNominal.Text = 0
        txtPenalti.Text = 0
        txtSaldo.Text = 0
        Autorizhed = False
        btnSimpan.Enabled = False
        btnBatal.Enabled = False
        txtNo_Rek.Select()
    End Sub

    ''' <summary>
    ''' Only a closing above TBS_Otorisasi needs approval; a limit of 0 switches it off. Authorize
    ''' is modeless, so nothing is saved until it presses btnSimpan again.
    ''' </summary>
    Private Sub Otorisasi()
        ' Deposits never need approval. Example: with a limit of 10,000,000, closing 12,000,000
        ' opens Authorize, while closing 8,000,000 saves at once.
        If My.Settings.TBS_Otorisasi = 0 Or cboJenis.Text <> "Penutupan" Then
            Autorizhed = True
        ElseIf Convert.ToDecimal(txtNominal.Text) > My.Settings.TBS_Otorisasi Then
            With Authorize
                .Source = "CALDATRO"
                .Transaksi = "Penutupan Tabungan Berjangka"
                .Nasabah = txtNama.Text
                .Nominal = txtNominal.Text
                .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        Else
            Autorizhed = True
        End If
        ' When Authorize is shown, Autorizhed is still False, so the save waits for Authorize to
        ' press btnSimpan.
        If Autorizhed Then btnSimpan.PerformClick()
    End Sub

    Private Sub CALDATRO_Transaksi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        SELECT_Jenis()
        CLEAR_Text()
        ' As in TBS_Transaksi, only an editing user may change the date.
        dtTanggal.Enabled = Editing
    End Sub

    Private Sub txtNo_Rek_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                btnCari.PerformClick()
            Else
                ' With AutoNum on, a short number is zero-padded: "42" becomes "00000042".
                If My.Settings.AutoNum = True Then txtNo_Rek.Text = txtNo_Rek.Text.PadLeft(8, "0")
                CEK_Rekening()
                CEK_Nasabah()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub

    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        With CALDATRO_Nasabah_List
            .Status_Form = "From Transaksi"
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub cboJenis_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboJenis.SelectedIndexChanged
        ' This guard also absorbs the selection change raised when SELECT_Jenis binds the list
        ' before any account is loaded.
        If txtNo_ID.Text <> "" Then ISI_Nominal()
    End Sub

    Private Sub cboJenis_KeyDown(sender As Object, e As KeyEventArgs) Handles cboJenis.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNominal.Enabled Then txtNominal.Select() Else txtPenalti.Select()
        End If
    End Sub

    Private Sub txtNominal_TextChanged(sender As Object, e As EventArgs) Handles txtNominal.TextChanged
        HITUNG_Saldo()
    End Sub

    Private Sub txtNominal_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNominal.KeyDown, txtPenalti.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim t As TextBox = sender
            ' Non-numeric text becomes 0, so btnSimpan_Click's IsNumeric check passes afterwards.
            If Not IsNumeric(t.Text) Then t.Text = 0
            t.Text = Format(CDec(t.Text), "###,##0")
            txtKeterangan.Select()
        End If
    End Sub

    ''' <summary>
    ''' Save and Cancel are enabled only here, as in TBS_Transaksi.
    ''' </summary>
    Private Sub txtKeterangan_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKeterangan.KeyDown
        If e.KeyCode = Keys.Enter And txtNo_ID.Text <> "" Then
            ' An empty description defaults to the transaction type and the customer name.
            If txtKeterangan.Text = "" Then txtKeterangan.Text = cboJenis.Text & " Tabungan Berjangka AN. " & txtNama.Text
            btnSimpan.Enabled = True
            btnBatal.Enabled = True
            btnSimpan.Focus()
        End If
    End Sub

    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click
        ' These checks run before approval, so Authorize is never opened for incomplete input.
        If txtNo_ID.Text = "" Or Not IsNumeric(txtNominal.Text) Or Not IsNumeric(txtPenalti.Text) Then Exit Sub
        If Autorizhed = False Then
            Otorisasi()
            Exit Sub
        End If
        Try
            SIMPAN()
            ' For a closing with a penalty, txtNo_Trx now holds the 5001 row's number, and that is
            ' the one logged.
            LOG("Insert", "Transaksi Tabungan Berjangka", txtNo_Trx.Text, txtNominal.Text, txtKeterangan.Text)
            MsgBox("Data Tersimpan", MsgBoxStyle.Information)
            Status = "New"
            ' CLEAR_Text also resets Autorizhed and shows the next number.
            CLEAR_Text()
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
            ' SIMPAN's steps can throw while a connection is open, so it is closed here.
            CONN.Close()
        End Try
    End Sub

    Private Sub btnBatal_Click(sender As Object, e As EventArgs) Handles btnBatal.Click
        ' Cancel discards the input and any approval already given.
        CLEAR_Text()
    End Sub

    Private Sub btnTutup_Click(sender As Object, e As EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class
