' Sells prepaid phone credit and data, electricity tokens and toll-card top-ups, and can charge
' the purchase to a savings account. The user picks a type, enters a number and a nominal, and
' btnTopup_Click turns the nominal into a product code. Cek_Harga then looks up that code's price
' and, for savings payment, hands it to HITUNG_Saldo. Topup runs only when isSaldoCukup ends up
' True. The account fields come from CEK_Rekening, CEK_Nasabah and CEK_Jaminan, which fill
' Locked_Saldo and Pengendapan for the balance check. These methods share the form-level Reader,
' CONN, Tipe and isSaldoCukup.
Imports System.Data.SqlClient

Partial Public Class MoPul
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the form for a new sale, including the status, message, id, balance and serial values
    ''' left by the previous provider response. isSaldoCukup goes back to False, so the next
    ''' purchase must pass Cek_Harga again before Topup can run.
    ''' </summary>
    Sub Clear_MopulText()
        cboTipe.SelectedIndex = 0
        txtNumber.Text = ""
        txtKodePulsa.Text = ""
        Me.status = ""
        Me.message = ""
        Me.tr_id = ""
        Me.balance = ""
        Me.sn = ""
        Me.sn2 = ""
        txtHarga.Text = ""
        RTBResponse.Text = ""
        CLEAR_Text()
        isSaldoCukup = False
        txtNumber.Select()
    End Sub


    Private Sub btnCheckBalance_Click(sender As Object, e As EventArgs) Handles btnCheckBalance.Click
        RTBResponse.Text = ""
        Me.Cursor = Cursors.WaitCursor
        ' Tipe is copied from the selected type before the provider call, the same step taken
        ' before Topup and CekStatusPrepaid.
        Tipe = cboTipe.Text
        RTBResponse.Text = "SADLO" & vbNewLine & CheckBalance()


        RTBResponse.BringToFront()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnPriceList_Click(sender As Object, e As EventArgs) Handles btnPriceList.Click
        Try
            ' Any exception while showing the price list window is caught and ignored.
            With PriceList
                .MdiParent = MDI_Parent

                .Show()
                .Focus()
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnTopup_Click(sender As Object, e As EventArgs) Handles btnTopup.Click
        ' The minimum length of four also guards the four-character Substring taken below.
        If Len(txtNumber.Text) < 4 Then MsgBox("Nomor Salah") : Exit Sub
        RTBResponse.Text = ""

        Me.Cursor = Cursors.WaitCursor
        If cboTipe.Text = "Pulsa/Data" Then

            Dim ac, Num, StringKode As String
            ' The first four digits are matched against the prefix arrays. The arrays share no
            ' prefix, so at most one loop changes StringKode, and an unknown prefix keeps "pulsa".
            Num = txtNumber.Text.Substring(0, 4)
            StringKode = "pulsa"

            Dim TSEL() As String = {"0814", "0815", "0816", "0855", "0856", "0857", "0858"}
            Dim XL() As String = {"0817", "0818", "0819", "0859", "0877", "0878"}
            Dim AXIS() As String = {"0838", "0837", "0831", "0832"}
            Dim IM3() As String = {"0812", "0813", "0852", "0853", "0821", "0823", "0822", "0851"}
            Dim Smart() As String = {"0881", "0882", "0883", "0884", "0885", "0886", "0887", "0888"}
            Dim Tri() As String = {"0896", "0897", "0898", "0899", "0895"}

            For Each ac In TSEL
                If ac = Num Then StringKode = "hindosat"
            Next

            For Each ac In XL
                If ac = Num Then StringKode = "xld"
            Next

            For Each ac In AXIS
                If ac = Num Then StringKode = "haxis"
            Next

            For Each ac In IM3
                If ac = Num Then StringKode = "htelkomsel"
            Next

            For Each ac In Smart
                If ac = Num Then StringKode = "hsmart"
            Next

            For Each ac In Tri
                If ac = Num Then StringKode = "hthree"
            Next


            ' Only the listed short nominals are expanded, so a full product code typed by hand
            ' passes through unchanged. For example, number 0877… with "10" becomes "xld10000",
            ' and an unlisted prefix with "5" becomes "pulsa5000". An empty code stops here, and
            ' the cursor stays as the wait cursor.
            Select Case txtKodePulsa.Text
                Case "" : Exit Sub
                Case "5", "10", "10", "15", "20", "25", "30", "50", "100"
                    txtKodePulsa.Text = StringKode & txtKodePulsa.Text & "000"
            End Select
            Tipe = cboTipe.Text
            Cek_Harga()
            If isSaldoCukup = True Then
                RTBResponse.Text = Topup()
            End If

        ElseIf cboTipe.Text = "PLN Prepaid" Then
            ' Electricity nominals in thousands are mapped to fixed codes, such as "50" to
            ' "hpln50000". Other non-empty values are looked up as typed.
            Select Case txtKodePulsa.Text
                Case "" : Exit Sub
                Case "20"
                    txtKodePulsa.Text = "hpln20000"

                Case "50"
                    txtKodePulsa.Text = "hpln50000"

                Case "100"
                    txtKodePulsa.Text = "hpln100000"

                Case "200"
                    txtKodePulsa.Text = "hpln200000"

                Case "500"
                    txtKodePulsa.Text = "hpln500000"
            End Select
            Tipe = cboTipe.Text
            Cek_Harga()
            If isSaldoCukup = True Then
                RTBResponse.Text = Topup()
            End If
        ElseIf cboTipe.Text = "Mandiri E-Toll" Then
            ' Unlike the other types, toll top-up rejects any nominal outside 100 and 200 instead
            ' of passing it through.
            Select Case txtKodePulsa.Text
                Case "" : Exit Sub
                Case "100"
                    txtKodePulsa.Text = "etoll100000"
                Case "200"
                    txtKodePulsa.Text = "etoll200000"
                Case Else
                    MsgBox("Mandiri E-Toll Nominal Hanya 100 dan 200", MsgBoxStyle.Information)
                    Exit Sub
            End Select
            Tipe = cboTipe.Text
            Cek_Harga()
            If isSaldoCukup = True Then
                RTBResponse.Text = Topup()
            End If
        Else
            ' Every other type is treated as postpaid and goes to a bill inquiry with the combo's
            ' SelectedValue instead of a purchase.
            Inquiry_Postpaid(cboTipe.SelectedValue)
        End If

        RTBResponse.BringToFront()
        Me.Cursor = Cursors.Default
    End Sub

    Private Function GET_Provider_Array()
        Dim e As Object
        Dim TSEL() As String = {"0814", "0815", "0816", "0855", "0856", "0857", "0858"}
        Return e
    End Function

    ''' <summary>
    ''' Sets isSaldoCukup, which btnTopup_Click checks before calling Topup. The result comes either
    ''' from a missing price row, from the savings check, or is True directly for other payment
    ''' methods.
    ''' </summary>
    Private Sub Cek_Harga()
        Dim Comm As New SqlCommand
        With Comm
            .Connection = CONN.Open()
            .CommandText = "SELECT * FROM MoPulPriceList WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKodePulsa.Text)
        End With
        ' The shared Reader is used and is closed before any message box or balance check runs.
        Reader = Comm.ExecuteReader


        ' With no matching price row, the purchase stops with a message.
        Dim Ditemukan As Boolean = Reader.Read
        If Ditemukan Then
            ' The sale price is shown with thousands grouping and is parsed back to a number below
            ' for the savings check. HPP, the cost value, is kept alongside it.
            txtHarga.Text = Format(Reader.Item("Harga"), "###,##0")
            txtHPP.Text = Reader.Item("HPP")
        End If
        Reader.Close()
        If Not Ditemukan Then
            isSaldoCukup = False
            MsgBox("Kode Pulsa tidak ditemukan.", vbExclamation)
            Exit Sub
        End If

        ' Only the "Tabungan" payment method checks the account balance. Every other method is
        ' treated as covered.
        If cboCaraBayar.Text = "Tabungan" Then
            HITUNG_Saldo(Convert.ToDouble(txtHarga.Text))
        Else
            isSaldoCukup = True
        End If
    End Sub

    Private Sub btnCek_Click(sender As Object, e As EventArgs) Handles btnCek.Click
        With Prepaid_List
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' Fetches the prepaid status on demand, then saves it with SAVE_Trx("UPDATE"), so the stored
    ''' transaction follows the response just fetched.
    ''' </summary>
    Sub CEK_Status()
        RTBResponse.Text = ""
        Me.Cursor = Cursors.WaitCursor
        Tipe = cboTipe.Text
        RTBResponse.Text = CekStatusPrepaid("Manual")
        RTBResponse.BringToFront()
        SAVE_Trx("UPDATE")

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Each tick fetches the status in "Auto" mode and increments CekCount, the form-level count of
    ''' automatic checks.
    ''' </summary>
    Private Sub TimerCekStatus_Tick(sender As Object, e As EventArgs) Handles TimerCekStatus.Tick
        RTBResponse.Text = CekStatusPrepaid("Auto")
        CekCount += 1
    End Sub

    Private Sub cboTipe_KeyDown(sender As Object, e As KeyEventArgs) Handles cboTipe.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNumber.Select()
        End If
    End Sub

    ''' <summary>
    ''' Labels and enabled states are reset to their purchase defaults first, and each branch
    ''' overrides only what it needs. The final Else covers postpaid types: it disables the code box
    ''' and relabels the button to "Cek Tagihan".
    ''' </summary>
    Private Sub cboTipe_TextChanged(sender As Object, e As EventArgs) Handles cboTipe.TextChanged
        txtNumber.Enabled = True
        btnTopup.Text = "Beli"
        txtKodePulsa.Enabled = True
        If cboTipe.Text = "Pulsa/Data" Then
            lblPhone.Text = "No. HP"
            lblKodePulsa.Text = "Kode Pulsa"
        ElseIf cboTipe.Text = "PLN Prepaid" Then
            lblPhone.Text = "No.Meter/ID.PEL"
            lblKodePulsa.Text = "Nominal"
        ElseIf cboTipe.Text = "PLN Pasca Bayar" Then
            lblPhone.Text = "ID PEL/No.Meter"
        ElseIf cboTipe.Text = "Mandiri E-Toll" Then
            lblPhone.Text = "No.HP/No.Kartu E-Toll Mandiri"
            lblKodePulsa.Text = "Nominal"
        Else
            lblPhone.Text = "Nomor"
            btnTopup.Text = "Cek Tagihan"
            txtKodePulsa.Enabled = False
            lblKodePulsa.Text = ""
        End If
    End Sub

    Private Sub txtPhoneNumber_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNumber.KeyDown
        If e.KeyCode = Keys.Enter And txtNumber.Text <> "" Then
            txtKodePulsa.Select()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the code box triggers the purchase button, so keyboard entry runs type, number,
    ''' code, buy.
    ''' </summary>
    Private Sub txtKodePulsa_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKodePulsa.KeyDown
        If e.KeyCode = Keys.Enter And txtKodePulsa.Text <> "" Then
            btnTopup.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' A number starting with "08", "62" or "+6" switches the type to the first entry. The length
    ''' check keeps the two-character Substring valid.
    ''' </summary>
    Private Sub txtPhoneNumber_TextChanged(sender As Object, e As EventArgs) Handles txtNumber.TextChanged
        If Len(txtNumber.Text) > 1 Then
            Dim awal As String
            awal = txtNumber.Text
            awal = awal.Substring(0, 2)
            If awal = "08" Or awal = "62" Or awal = "+6" Then
                cboTipe.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub btnOpenWeb_Click(sender As Object, e As EventArgs) Handles btnOpenWeb.Click
        ' Opens the address in the default browser through the operating system shell.
        System.Diagnostics.Process.Start("https://mobilepulsa.com/webapp/pulsa")
    End Sub

    Private Sub btnWebAPI_Click(sender As Object, e As EventArgs) Handles btnWebAPI.Click
        System.Diagnostics.Process.Start("https://developer.mobilepulsa.net/home")
    End Sub

    Private Sub cboTipe_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipe.SelectedIndexChanged
        txtNumber.Select()
    End Sub

    Private Sub btnPay_Click(sender As Object, e As EventArgs) Handles btnPay.Click
        With Postpaid_List
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .BringToFront()
        End With

    End Sub

    ''' <summary>
    ''' The status timer is stopped first, so an automatic tick does not write into the response box
    ''' after it has been cleared. New reference numbers are then fetched.
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs)
        TimerCekStatus.Stop()
        Clear_MopulText()
        GET_Reff_Inquiry()
        GET_Reff()
    End Sub

    Private Sub btnReload_Click(sender As Object, e As EventArgs) Handles btnReload.Click
        Me.Cursor = Cursors.WaitCursor
        GetPriceList()
        Me.Cursor = Cursors.Default
        GetPriceList()
    End Sub

    ''' <summary>
    ''' Changing the payment method clears all account fields, and the account panel is shown only
    ''' for "Tabungan".
    ''' </summary>
    Private Sub cboCaraBayar_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCaraBayar.SelectedIndexChanged
        CLEAR_Text()
        If cboCaraBayar.Text = "Tabungan" Then
            PanelTBS.Visible = True

        Else
            PanelTBS.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Writes one sales row by position, so the parameter order must match the column order of
    ''' MoPul_Transaksi. The type and payment method are read from the combo boxes, and the date is
    ''' stored without a time. Failures are shown in a message and not rethrown, so the caller
    ''' carries on.
    ''' </summary>
    Public Sub INSERT_Transaksi(ByVal tr_id As String, ByVal Tipe As String, ByVal Kode As String, ByVal HPP As Double, ByVal Harga As Double, ByVal Laba As Double, ByVal TBSRek As String, ByVal TBSNoTrx As String)

        Try
            Dim Comm As New SqlCommand
            With Comm
                .Connection = CONN.Open
                .Parameters.AddWithValue("@No_Trx", tr_id)
                .Parameters.AddWithValue("@Tgl", Date.Today.Date)
                .Parameters.AddWithValue("@Tipe", cboTipe.Text)
                .Parameters.AddWithValue("@Kode", Kode)
                .Parameters.AddWithValue("@HPP", HPP)
                .Parameters.AddWithValue("@Harga", Harga)
                .Parameters.AddWithValue("@Laba", Laba)
                .Parameters.AddWithValue("@CaraBayar", cboCaraBayar.Text)
                .Parameters.AddWithValue("@TBS_Rek", TBSRek)
                .Parameters.AddWithValue("@TBS_Trx", TBSNoTrx)
                .CommandText = "INSERT INTO MoPul_Transaksi VALUES (@No_Trx,@Tgl,@Tipe,@Kode,@HPP,@Harga,@Laba,@CaraBayar,@TBS_Rek,@TBS_Trx)"
                .ExecuteNonQuery()
            End With
        Catch ex As Exception
            MsgBox("ERROR INSERT_Transaksi " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

#Region "Tabungan"

    ''' <summary>
    ''' Builds the next savings transaction number: branch code, computer id and yyMMdd date,
    ''' followed by a five-digit running number for that day.
    ''' </summary>
    Public Sub GET_NUM()
        Dim len As Integer
        Dim int As Integer
        Dim Str, nol As String

        Dim Comm As New SqlClient.SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM TBS_Transaksi WHERE No_Trx LIKE @Prefix", CONN.Open)
        Comm.Parameters.AddWithValue("@Prefix", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd") & "%")
        Dim Res As Object = Comm.ExecuteScalar
        ' With no number for today, MAX returns NULL, which arrives as DBNull, so the count starts
        ' at 1, giving "00001".
        If Res Is DBNull.Value Then
            int = 1
            Str = 1
        Else
            ' The first eight characters are dropped and the rest is taken as the running number.
            ' For example, a remaining "00041" becomes 41, then 42, padded to "00042".
            int = Res.Remove(0, 8)
            int = int + 1
            Str = int.ToString
        End If

        ' The padding fills the running number to five digits. Beyond five digits no branch
        ' matches, nol stays Nothing and no zeros are added.
        len = Str.Length
        If len = 1 Then
            nol = "0000"
        ElseIf len = 2 Then
            nol = "000"
        ElseIf len = 3 Then
            nol = "00"
        ElseIf len = 4 Then
            nol = "0"
        ElseIf len = 5 Then
            nol = ""
        End If
        Str = My.Settings.KodeCabang + My.Settings.IDKomputer + Format(Date.Today, "yyMMdd") & nol & int.ToString
        txtNo_Trx.Text = Str
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Inserts a row holding only the number from GET_NUM and the default cash id from settings.
    ''' Any failure is shown, not rethrown.
    ''' </summary>
    Public Sub INS_NUM()
        Dim Comm As New SqlCommand
        With Comm
            .Connection = CONN.Open
            .CommandText = "Insert Into TBS_Transaksi (No_Trx,Kas_ID) VALUES(@No_Trx,@Kas_ID)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)
            Try
                .ExecuteNonQuery()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End With

    End Sub

    ''' <summary>
    ''' On Enter, an empty account number opens the search window. Otherwise the number is
    ''' optionally zero-padded to eight digits, for example "123" to "00000123". The three lookups
    ''' then run in order: CEK_Rekening fills txtNo_ID, which CEK_Nasabah queries by, and
    ''' CEK_Jaminan sets Locked_Saldo.
    ''' </summary>
    Private Sub txtNo_Rek_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                btnCari.PerformClick()
            Else
                If My.Settings.AutoNum Then txtNo_Rek.Text = txtNo_Rek.Text.ToString.PadLeft(8, "0")
                CEK_Rekening()
                CEK_Nasabah()
                CEK_Jaminan()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub


    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        With TBS_Nasabah_List
            ' Status_Form tells the list window which form opened it. The window joins the MDI
            ' parent unless Mode is "Basic".
            .Status_Form = "From MoPul"
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Sub CEK_Nasabah()
        Dim Comm As New SqlClient.SqlCommand
        With Comm
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM TBLNasabah WHERE No_ID=@No_ID"
            .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
            Try
                Reader = .ExecuteReader
                If Reader.Read Then
                    ' Appending "" turns a DBNull column into an empty string instead of raising
                    ' an error.
                    txtNo_Identitas.Text = Reader.Item("No_Identitas") & ""
                    txtNama.Text = Reader.Item("Nama_Nasabah") & ""
                    txtAlamat.Text = Reader.Item("Alamat") & ""
                    txtKota.Text = Reader.Item("Kota") & ""
                    txtProv.Text = Reader.Item("Provinsi") & ""
                    txtPekerjaan.Text = Reader.Item("Pekerjaan") & ""
                    txtPhone.Text = Reader.Item("Telephone") & ""
                    txtTempat_L.Text = Reader.Item("TempatLahir") & ""
                    txtTanggal_L.Text = Reader.Item("TanggalLahir") & ""
                    txtAgama.Text = Reader.Item("Agama") & ""
                    txtSex.Text = Reader.Item("Sex") & ""

                    ' TelegramID falls back to an empty string when reading that column fails.
                    Try
                        TelegramID = Reader.Item("TelegramID")
                    Catch ex As Exception
                        TelegramID = ""
                    End Try

                End If
                CONN.Close()
            Catch
                ' Any query or conversion error closes the connection without a message.
                CONN.Close()
            End Try

        End With

    End Sub

    Sub CEK_Rekening()
        Dim Comm As New SqlClient.SqlCommand
        With Comm
            .Connection = CONN.Open
            .CommandText = "Select * From TBS_Nasabah_Q Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            Try
                Reader = .ExecuteReader
                If Reader.Read Then
                    ' The view is read partly by position: column 8 is the active flag, column 1
                    ' the customer id and column 7 the balance. Reordering the view's columns
                    ' would break this.
                    If Not Reader.GetBoolean(8) Then

                        ' For an inactive account the user's Yes/No answer is stored in Msg, and
                        ' the same fields are then filled as for an active account.
                        Msg = MsgBox("Nasabah Nonaktif. Lanjutkan Transaksi dan Aktifkan Kembali Nasabah?" _
                                     & vbNewLine & "Yes : Aktifkan" _
                                     & vbNewLine & "No : Transaksi Tanpa Mengaktifkan", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                        txtNo_ID.Text = Reader.GetValue(1)
                        txtSaldo_Lalu.Text = Format(CDec(Reader.GetValue(7)), "###,##0")
                        ' Pengendapan is the minimum balance that HITUNG_Saldo enforces after a
                        ' purchase.
                        Pengendapan = Reader.Item("Pengendapan")

                    Else
                        txtNo_ID.Text = Reader.GetValue(1)
                        txtSaldo_Lalu.Text = Format(CDec(Reader.GetValue(7)), "###,##0")
                        Pengendapan = Reader.Item("Pengendapan")

                    End If

                Else
                    MsgBox("Nasabah tidak ditemukan. Masukkan kembali ID Nasabah, atau tekan F5 untuk mencari.", 48)
                End If


                CONN.Close()
            Catch
                CONN.Close()
            End Try

        End With
    End Sub

    Sub CEK_Jaminan()

        Dim Comm As New SqlClient.SqlCommand
        With Comm
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM TBS_Jaminan WHERE No_Rek_Tab=@No_Rek_Tab"
            .Parameters.AddWithValue("@No_Rek_Tab", txtNo_Rek.Text)


            Try
                Reader = .ExecuteReader
                If Reader.Read Then
                    ' Locked_Saldo takes Saldo_Kredit from the first guarantee row of the account,
                    ' or 0 when none exists. A value of 0 turns off the locked-balance check in
                    ' HITUNG_Saldo.
                    Locked_Saldo = Reader.Item("Saldo_Kredit")

                Else
                    Locked_Saldo = 0.00
                End If

            Catch ex As Exception
                MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
            End Try

        End With
        ' Focus moves to the code box, ready for the nominal once the account is loaded.
        txtKodePulsa.Select()
    End Sub

    Sub CLEAR_Text()
        txtNo_Trx.Text = ""
        txtNo_Rek.Text = ""
        ' The balances are reset to "0" rather than empty, so HITUNG_Saldo reads a zero previous
        ' balance.
        txtSaldo_Lalu.Text = 0
        txtSaldo.Text = 0
        txtNo_ID.Text = ""
        txtNo_Identitas.Text = ""
        txtNama.Text = ""
        txtAlamat.Text = ""
        txtKota.Text = ""
        txtProv.Text = ""
        txtPekerjaan.Text = ""
        txtPhone.Text = ""
        txtTempat_L.Text = ""
        txtTanggal_L.Text = ""
        txtAgama.Text = ""
        txtSex.Text = ""

    End Sub

    ''' <summary>
    ''' Subtracts the price from the displayed previous balance and accepts the purchase only if the
    ''' result stays at or above both the locked guarantee amount (when greater than 0) and
    ''' Pengendapan. For example, 500,000 minus 10,500 is 489,500: it is rejected if 495,000 is
    ''' locked, and accepted with a minimum of 50,000 and nothing locked.
    ''' </summary>
    Sub HITUNG_Saldo(ByVal Nominal As Double)

        If txtSaldo_Lalu.Text <> "" Then Saldo_Lalu = txtSaldo_Lalu.Text Else Saldo_Lalu = 0.00

        Saldo = Saldo_Lalu - Nominal

        ' Passing the locked check still leads to the minimum-balance check, so both limits apply
        ' when a guarantee exists.
        If Saldo < Locked_Saldo And Locked_Saldo > 0.00 Then
            MsgBox("Pembelian melebihi saldo terkunci sebagai jaminan. Saldo terkecil yang terkunci adalah Rp. " & Format(CDec(Locked_Saldo), "###,##0") & "", 16)
            isSaldoCukup = False
        Else
            If Saldo < Pengendapan Then
                MsgBox("Pembelian melebihi endapan terkecil yang diperbolehkan. Endapan terkecil adalah Rp. " & Format(CDec(Pengendapan), "###,##0") & "", 16)
                isSaldoCukup = False
            Else
                ' Only an accepted purchase updates the shown balance after purchase.
                txtSaldo.Text = Format(CDec(Saldo), "###,##0")
                isSaldoCukup = True
            End If
        End If
    End Sub
#End Region

End Class
