' Runs a form for withdrawing a time deposit: it reserves a transaction number, loads the account
' and customer, works out the remaining balance, saves the withdrawal and can print a receipt.
' When a form opens with Status "New", it reserves a number by inserting a placeholder row in
' TBJ_Transaksi. Saving fills that row in with an UPDATE. Cancelling, closing or changing the date
' while the status is "New" deletes the row. Saving is a two-pass click: the first pass checks
' collateral and approval, and the approval step clicks the save button again to do the actual
' write.
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class TBJ_Transaksi
    ''' <summary>
    ''' Set True by Otorisasi when the amount needs no approval, and reset to False after each save
    ''' attempt, clear and form load; btnSimpan_Click only writes when it is True.
    ''' </summary>
    Public Autorizhed As Boolean
    ''' <summary>
    ''' "New" means a placeholder row for txtNo_Trx exists and must be deleted on cancel or close;
    ''' it also gates maturity checks and number regeneration.
    ''' </summary>
    Public Status As String
    ''' <summary>
    ''' Shared by HITUNG_Saldo and its recursive calls through txtNominal.TextChanged, so an inner
    ''' call can change Saldo before the outer call writes it out.
    ''' </summary>
    Dim Saldo_Lalu, Nominal, Saldo As Double
    Dim Normal_Post As String

    ''' <summary>
    ''' Remaining credit secured by this deposit, filled by CEK_Jaminan; any value above zero blocks
    ''' the withdrawal.
    ''' </summary>
    Dim Locked_Saldo As Double
    Dim No_Rek_Kredit As String
    ''' <summary>
    ''' True only when UPDATE_Transaksi changed at least one row; btnSimpan_Click stops without
    ''' printing or logging otherwise.
    ''' </summary>
    Dim Simpan_OK As Boolean

    ''' <summary>
    ''' Builds the next number as branch code, computer ID, today's date and a 4-digit sequence,
    ''' taken from the highest existing number with the same prefix. It uses today's date, not the
    ''' date in dtTanggal.
    ''' </summary>
    Sub GET_NUM()
        Dim cmd As New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM TBJ_Transaksi WHERE No_Trx LIKE @Pattern", CONN.Open)
        cmd.Parameters.AddWithValue("@Pattern", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd") & "%")
        Dim obj As Object = cmd.ExecuteScalar
        Dim length As Integer
        Dim NewID As String
        Dim number As Integer
        Dim zero As String

        ' No matching row means this is the first number for the prefix today, so the sequence
        ' starts at 1.
        If obj Is DBNull.Value Then
            number = 1
            NewID = 1
        Else
            ' The first eight characters are dropped and the rest is read as the sequence, which
            ' matches the prefix only when branch code plus computer ID are two characters long in
            ' total. Example: a tail of "0041" gives 41, then 42.
            number = obj.Remove(0, 8)
            number = number + 1
            NewID = number.ToString
        End If
        ' Pads the sequence to four digits: 42 has length 2, gets "00", and ends as "0042". At
        ' five or more digits no branch matches, zero stays Nothing, and the number is appended
        ' without padding.
        length = NewID.Length
        If length = 1 Then
            zero = "000"
        ElseIf length = 2 Then
            zero = "00"
        ElseIf length = 3 Then
            zero = "0"
        ElseIf length = 4 Then
            zero = ""
        End If
        NewID = My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Date.Today, "yyMMdd") & zero & number.ToString

        txtNo_Trx.Text = NewID
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Reserves the number from GET_NUM by inserting a row with only No_Trx and the default cash
    ''' account, so the next GET_NUM sees it. UPDATE_Transaksi later completes this row, so GET_NUM
    ''' must run first.
    ''' </summary>
    Sub INS_NUM()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "Insert Into TBJ_Transaksi (No_Trx,Kas_ID) VALUES(@No_Trx,@Kas_ID)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)
            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Loads the customer whose No_ID is in txtNo_ID, so CEK_Rekening must fill that box first;
    ''' with no match the fields stay empty.
    ''' </summary>
    Sub CEK_Nasabah()
        Dim cmd As New SqlCommand
        CLEAR_Nasabah()
        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM TBLNasabah WHERE No_ID=@No_ID"
            .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
            Try
                Reader = cmd.ExecuteReader
                If Reader.Read Then
                    ' The fields were cleared above, and a NULL column gives empty text.
                    txtNo_Identitas.Text = Reader("No_Identitas") & ""
                    txtNama.Text = Reader("Nama_Nasabah") & ""
                    txtAlamat.Text = Reader("Alamat") & ""
                    txtKota.Text = Reader("Kota") & ""
                    txtProv.Text = Reader("Provinsi") & ""
                    txtPekerjaan.Text = Reader("Pekerjaan") & ""
                    txtPhone.Text = Reader("Telephone") & ""
                    txtTempat_L.Text = Reader("TempatLahir") & ""
                    txtTanggal_L.Text = Reader("TanggalLahir") & ""
                    txtAgama.Text = Reader("Agama") & ""
                    txtSex.Text = Reader("Sex") & ""
                End If
                CONN.Close()
            Catch ex As Exception
                MsgBox("Program Error" & ex.Message, vbCritical)
                CONN.Close()
            End Try
        End With
    End Sub

    Private Sub CLEAR_Nasabah()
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
    ''' Looks up the account, copies its customer ID into txtNo_ID, and for a new withdrawal loads
    ''' the deposit dates and balance. Any earlier customer ID is cleared first, so a missing
    ''' account leaves it empty.
    ''' </summary>
    Sub CEK_Rekening()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "Select * From TBJ_Nasabah_Q " & _
                        "Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            Try
                txtNo_ID.Text = ""
                Reader = cmd.ExecuteReader
                If Reader.Read Then
                    txtNo_ID.Text = Reader("No_ID")
                    ' Only a new transaction takes the dates and balance from the account; an
                    ' edited one keeps what is on screen.
                    If Status = "New" Then


                        dtTglSimpan.Text = Reader("Tgl_Simpan")
                        dtJT.Text = Reader("JT")
                        Dim Tanggal_Jatuh_Tempo = CType(dtJT.Text, Date)
                        If Date.Today.Date < Tanggal_Jatuh_Tempo Then
                            Msg = MsgBox("Nasabah Belum Jatuh Tempo. Lanjutkan Penarikan?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo)
                            ' Declining the early withdrawal returns after the customer ID is set
                            ' but before any balance is loaded, so the caller still fills in the
                            ' customer details.
                            If Msg = MsgBoxResult.No Then
                                CONN.Close()
                                Exit Sub
                            End If
                        End If


                        ' Column 11 of the query is used as the deposit balance. It goes into both
                        ' the previous balance and the amount, so the default is a full withdrawal
                        ' with a remaining balance of 0.
                        txtSaldo_Lalu.Text = Format(CDec(Reader.GetValue(11)), "###,##0")
                        txtNominal.Text = Format(CDec(Reader.GetValue(11)), "###,##0")
                        HITUNG_Saldo()
                        txtPenalti.Select()
                    End If
                Else
                    MsgBox("Nasabah tidak ditemukan. Masukkan kembali ID Nasabah, atau tekan F5 untuk mencari.", MsgBoxStyle.Exclamation)
                End If
                CONN.Close()
            Catch ex As Exception
                MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
                If Status = "New" Then
                    txtSaldo_Lalu.Text = 0
                    txtNominal.Text = 0
                End If
                CONN.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Computes the remaining balance as previous balance minus the amount, and caps the amount at
    ''' the previous balance. It runs on every change to txtNominal, so writing to that box inside
    ''' it calls it again.
    ''' </summary>
    Sub HITUNG_Saldo()
        Saldo_Lalu = txtSaldo_Lalu.Text

        If txtNominal.Text <> "" Then
            ' When the box is empty, the old value of Nominal is kept. Setting the box to 0 fires
            ' TextChanged, which recomputes with 0.
            Nominal = txtNominal.Text
        Else
            txtNominal.Text = 0
        End If

        'Debit -------------------------------------------------------------
        Saldo = Saldo_Lalu - Nominal
        ' Example: previous 5,000 and amount 7,000 give -2,000. The amount is reset to "5,000",
        ' and the nested call sets the shared Saldo to 0, so the outer call also shows 0.
        If Saldo < 0 Then
            MsgBox("Penarikan melebihi jumlah simpanan yang dimiliki. Jumlah penarikan akan disesuaikan.")
            txtNominal.Text = Format(CDec(Saldo_Lalu), "###,##0")
            txtNominal.SelectAll()

        End If
        txtSaldo.Text = Format(CDec(Saldo), "###,##0")

    End Sub

    ''' <summary>
    ''' Writes the form values into the row reserved by INS_NUM. If that row is gone, no row
    ''' matches, Simpan_OK stays False and nothing is saved.
    ''' </summary>
    Sub UPDATE_Transaksi()
        Dim cmd As New SqlCommand
        Dim Nilai_Penalti As Decimal
        Simpan_OK = False
        ' An empty penalty counts as 0; non-numeric text stops the save before the database is
        ' touched.
        If txtPenalti.Text = "" Then
            txtPenalti.Text = 0
        End If
        If Not Decimal.TryParse(txtPenalti.Text, Nilai_Penalti) Then
            MsgBox("Penalti tidak valid.", MsgBoxStyle.Exclamation)
            txtPenalti.Select()
            Exit Sub
        End If
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .Parameters.AddWithValue("@Tgl_Trx", dtTanggal.Value.Date)
            ' Jumlah stores the full withdrawal amount; the penalty is stored apart and only
            ' subtracted on the printed receipt.
            .Parameters.AddWithValue("@Jumlah", Convert.ToDecimal(txtNominal.Text))
            .Parameters.AddWithValue("@Keterangan", txtKeterangan.Text)
            .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
            .Parameters.AddWithValue("@Penalti", Convert.ToDecimal(txtPenalti.Text))
            .CommandText = "UPDATE TBJ_Transaksi SET No_Trx=@No_Trx,No_Rek=@No_Rek,Tgl_Trx=@Tgl_Trx,Jumlah=@Jumlah,Keterangan=@Keterangan,Jurnal_ID=@Jurnal_ID,Penalti=@Penalti WHERE No_Trx=@No_Trx"
        End With
        Try
            Simpan_OK = cmd.ExecuteNonQuery() > 0
            CONN.Close()
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, vbCritical)
            CONN.Close()
        End Try
    End Sub

    Sub SIMPAN()
        UPDATE_Transaksi()
    End Sub

    ''' <summary>
    ''' Resets every input for the next transaction and sets Autorizhed back to False.
    ''' </summary>
    Sub CLEAR_Text()
        txtNo_Trx.Text = ""
        txtJurnal_ID.Text = ""
        ' Setting dtTanggal.Value can fire dtTanggal_ValueChanged, which may reserve a new number
        ' while Status is "New". btnSimpan_Click checks txtNo_Trx afterwards so it does not
        ' reserve a second one.
        dtTanggal.Text = ""
        dtTanggal.Value = Date.Today.Date
        txtNo_Rek.Text = ""
        txtSaldo_Lalu.Text = 0
        ' This fires txtNominal.TextChanged, so HITUNG_Saldo recomputes against the zeroed
        ' previous balance.
        txtNominal.Text = 0
        txtSaldo.Text = 0
        txtKeterangan.Text = ""
        txtPenalti.Text = ""
        dtTglSimpan.Text = Date.Today.Date
        dtJT.Text = Date.Today.Date

        txtNo_ID.Text = ""
        CLEAR_Nasabah()


        Autorizhed = False
    End Sub

    ''' <summary>
    ''' Removes the row with the current number; used to discard a reserved placeholder that was
    ''' never saved.
    ''' </summary>
    Sub DELETE_Transaksi()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "DELETE From TBJ_Transaksi " & _
                        "Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
        End With
        Try
            cmd.ExecuteNonQuery()
            CONN.Close()
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, vbCritical)
            CONN.Close()
        End Try
    End Sub

    Sub Disable_Content()
        dtTanggal.Enabled = False
        txtNo_Rek.Enabled = False
        txtNominal.Enabled = False
    End Sub

    Sub Enable_Content()
        dtTanggal.Enabled = True
        txtNo_Rek.Enabled = True
        txtNominal.Enabled = True
    End Sub
    ''' <summary>
    ''' Reads the collateral record for this deposit account. With no record Locked_Saldo becomes 0.
    ''' If the query fails, Locked_Saldo and No_Rek_Kredit keep their last values.
    ''' </summary>
    Sub CEK_Jaminan()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM TBJ_Jaminan WHERE No_Rek_Tab=@No_Rek_Tab"
            .Parameters.AddWithValue("@No_Rek_Tab", txtNo_Rek.Text)
        End With
        Try
            Reader = cmd.ExecuteReader

            If Reader.Read Then
                Locked_Saldo = Reader("Saldo_Kredit")
                No_Rek_Kredit = Reader("No_Rek_Kredit")

            Else
                Locked_Saldo = 0
            End If

        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Sets the journal ID to the literal "Auto"; that text is what UPDATE_Transaksi stores and the
    ''' receipt prints.
    ''' </summary>
    Sub GET_NUM_JURNAL()
        txtJurnal_ID.Text = "Auto"
    End Sub

    ''' <summary>
    ''' Fills the parameters of the loaded report in cryRpt, so the report must be loaded before
    ''' this runs. Each block looks up a parameter by name, adds one discrete value and applies it.
    ''' </summary>
    Sub GET_PARAMETER()
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        ' Refreshes the company name, address and phone before they are used as parameters.
        GET_System()
        crParameterFieldLocation = crParameterFieldDefinitions("Dalsatro")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Dalsatro
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("UserName")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Username
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("No_Rek")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = txtNo_Rek.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Nama")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = txtNama.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("No_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = txtNo_Trx.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Tgl_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = dtTanggal.Value
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Jumlah")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        ' The printed amount is the net payout. Example: amount 1,000,000 with penalty 25,000
        ' prints 975,000.
        crParameterDiscreteValue.Value = Convert.ToDecimal(txtNominal.Text) - Convert.ToDecimal(txtPenalti.Text)
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        ' These two parameters are set inside empty Try blocks, so a report layout without them
        ' still prints.
        Try
            crParameterFieldLocation = crParameterFieldDefinitions("Penarikan")
            crParameterValues = crParameterFieldLocation.CurrentValues
            crParameterDiscreteValue = New ParameterDiscreteValue()
            crParameterDiscreteValue.Value = txtNominal.Text
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        Catch ex As Exception

        End Try
        Try
            crParameterFieldLocation = crParameterFieldDefinitions("Penalti")
            crParameterValues = crParameterFieldLocation.CurrentValues
            crParameterDiscreteValue = New ParameterDiscreteValue()
            crParameterDiscreteValue.Value = txtPenalti.Text
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        Catch ex As Exception

        End Try

        crParameterFieldLocation = crParameterFieldDefinitions("Jurnal_ID")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = txtJurnal_ID.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Terbilang")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        ' Bilangan must already hold the amount in words, set by btnSimpan_Click before this is
        ' called.
        crParameterDiscreteValue.Value = Bilangan
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub

    ''' <summary>
    ''' Reads the company name, address and phone from the System table; with several rows the last
    ''' one wins. If reading fails, each value becomes "-".
    ''' </summary>
    Sub GET_System()
        cmdSystem = New SqlCommand
        With cmdSystem
            .Connection = CONN.Open
            .CommandText = "SELECT (NamaPerusahaan),(Alamat),(Tlp),(Promo) FROM System"
        End With
        Reader = cmdSystem.ExecuteReader
        Try
            While Reader.Read
                Dalsatro = Reader.GetValue(0)
                Alamat = Reader.GetValue(1)
                Telpon = Reader.GetValue(2)
            End While
        Catch ex As Exception
            Dalsatro = "-"
            Alamat = "-"
            Telpon = "-"
            CONN.Close()
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Enter on an empty account box opens the search list. Otherwise it looks up the account, then
    ''' the customer, in that order, because CEK_Nasabah reads the customer ID that CEK_Rekening
    ''' fills.
    ''' </summary>
    Private Sub txtNo_Rek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                btnCari.PerformClick()
                Exit Sub
            End If
            If My.Settings.AutoNum = True Then
                ' With AutoNum on, the account number is zero-padded to eight characters: "123"
                ' becomes "00000123".
                txtNo_Rek.Text = txtNo_Rek.Text.ToString.PadLeft(8, "0")
            End If
            CEK_Rekening()
            CEK_Nasabah()
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub
    Private Sub TBJ_Transaksi_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing before saving removes the placeholder number so it is not left as an empty
        ' transaction.
        If Status = "New" Then
            DELETE_Transaksi()
        End If
    End Sub
    Private Sub TBJ_Transaksi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        BackColor = My.Settings.FormColour

        ' A new transaction reserves its number at once (GET_NUM before INS_NUM). An existing one
        ' can be edited only when Editing is set; otherwise the inputs are locked.
        If Status = "New" Then
            Enable_Content()
            GET_NUM()
            GET_NUM_JURNAL()
            INS_NUM()
            txtNo_Rek.Select()
        Else
            If Editing Then
                Enable_Content()
                dtTanggal.Enabled = True
                txtNo_Rek.Select()

            Else
                MsgBox("Anda Tidak Dapat Melakukan Perubahan Terhadap Data Ini. ", vbExclamation)
                Disable_Content()
            End If
        End If
        Autorizhed = False
    End Sub

    Private Sub cboJenis_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            If txtNominal.Text = "" Then
                txtNominal.Text = 0
            End If
            txtNominal.Select()
        End If
    End Sub

    Private Sub dtTanggal_KeyDown(sender As Object, e As KeyEventArgs) Handles dtTanggal.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNo_Rek.Select()
        End If
    End Sub

    ''' <summary>
    ''' In "New" status the reserved row is dropped and a fresh number is reserved. Because the row
    ''' is deleted first, the same number can be issued again.
    ''' </summary>
    Private Sub dtTanggal_ValueChanged(sender As Object, e As EventArgs) Handles dtTanggal.ValueChanged
        If Status = "New" Then
            If txtNo_Trx.Text <> "" Then
                DELETE_Transaksi()
            End If
            GET_NUM()
            INS_NUM()
            GET_NUM_JURNAL()

        End If
    End Sub

    ''' <summary>
    ''' Enter recalculates, reformats the amount with thousands separators and moves on to the
    ''' description. The reformat fires TextChanged, which recalculates once more.
    ''' </summary>
    Private Sub txtNominal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNominal.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNominal.Text = "" Then
                txtNominal.Text = 0
            End If
            HITUNG_Saldo()
            txtNominal.Text = Format(CDec(txtNominal.Text), "###,##0")
            txtKeterangan.Select()
        End If
    End Sub

    Private Sub txtNominal_TextChanged(sender As Object, e As EventArgs) Handles txtNominal.TextChanged
        HITUNG_Saldo()
    End Sub

    Private Sub txtNominal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNominal.KeyPress
        ' Only digits, '.' and Backspace (8) are allowed; every other key is replaced.
        If InStr("0123456789.", e.KeyChar) = 0 And Not (Asc(e.KeyChar) = 8) Then
            e.KeyChar = ""
        End If
    End Sub
    ''' <summary>
    ''' Enter fills a default description from the customer name if none was typed, then enables
    ''' saving.
    ''' </summary>
    Private Sub txtKeterangan_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKeterangan.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKeterangan.Text = "" Then
                txtKeterangan.Text = "Penarikan Deposito AN. " & txtNama.Text & ""
            End If
            btnSimpan.Enabled = True
            btnBatal.Enabled = True
            btnSimpan.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A limit of 0 turns approval off. Otherwise an amount above the limit opens the Authorize
    ''' form and leaves Autorizhed False, so this click ends without saving. Example: with a limit
    ''' of 10,000,000, an amount of 15,000,000 needs approval and 8,000,000 does not.
    ''' </summary>
    Private Sub Otorisasi()
        If My.Settings.TBJ_Otorisasi = 0 Then
            Autorizhed = True
        Else
            Autorizhed = False
            If CDbl(Convert.ToDecimal(txtNominal.Text)) > My.Settings.TBJ_Otorisasi Then
                With Authorize
                    .Source = "TBJ"
                    .Transaksi = "Penarikan Deposito"
                    .Nasabah = txtNama.Text
                    .Nominal = txtNominal.Text
                    If Mode <> "Basic" Then .MdiParent = MDI_Parent
                    .Show()
                    .Focus()
                End With
            Else
                Autorizhed = True
            End If
        End If
        ' Clicking save again re-enters btnSimpan_Click with Autorizhed True, which takes the
        ' saving branch.
        If Autorizhed Then
            btnSimpan.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' The first click checks collateral and hands off to Otorisasi. The click it triggers checks
    ''' collateral again, then saves, optionally prints, logs, and starts a fresh transaction.
    ''' </summary>
    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click


        CEK_Jaminan()

        ' A deposit pledged against an unpaid credit cannot be withdrawn; no row is changed.
        If Locked_Saldo > 0 Then
            MsgBox("Transaksi Tidak Dapat Dilanjutkan " & vbCrLf & "Deposito Ini Dijadikan Jaminan Kredit Nomor " & No_Rek_Kredit & " Dengan Sisa Kredit " & Locked_Saldo & ".", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If Not Autorizhed Then
            Otorisasi()
            Exit Sub
        Else

            SIMPAN()
            ' A failed save resets approval, so the next click goes through Otorisasi again.
            If Not Simpan_OK Then
                Autorizhed = False
                Exit Sub
            End If


            ' Auto_Print only chooses the default button; the question is always asked.
            If My.Settings.Auto_Print Then
                Msg = MsgBox("Print Transaksi?", vbQuestion + vbYesNo)
            Else
                Msg = MsgBox("Print Transaksi?", vbQuestion + vbYesNo + vbDefaultButton2)
            End If

            If Msg = vbYes Then
                ' The amount in words uses the full amount, rounded to a whole number by CLng, not
                ' the net amount printed as Jumlah.
                Bilangan = Terbilang(CLng(Convert.ToDecimal(Convert.ToDecimal(txtNominal.Text)))) & " Rupiah"
                GET_System()
                ' The report is closed and reloaded before the parameters are set, so no values
                ' from an earlier print carry over.
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBJ_Penarikan.rpt")
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
                cryRpt.PrintToPrinter(1, False, 1, 0)
            End If
            LOG("Insert", "Penarikan Deposito", txtNo_Rek.Text, txtNominal.Text, "")
            CLEAR_Text()
            btnSimpan.Enabled = False
            btnBatal.Enabled = False
            dtTanggal.Select()
            Status = "New"
            ' Reserves a new number only if the date reset in CLEAR_Text did not already do so.
            If txtNo_Trx.Text = "" Then
                GET_NUM()
                GET_NUM_JURNAL()
                INS_NUM()
            End If
            Autorizhed = False
        End If
    End Sub

    ''' <summary>
    ''' Discards the reserved placeholder when cancelling a new transaction, then resets the form
    ''' and the shared Posted flag.
    ''' </summary>
    Private Sub btnBatal_Click(sender As Object, e As EventArgs) Handles btnBatal.Click
        If Status = "New" Then
            DELETE_Transaksi()
        End If
        CLEAR_Text()
        btnSimpan.Enabled = False
        btnBatal.Enabled = False
        dtTanggal.Select()
        Status = "New"
        Posted = False
    End Sub

    ''' <summary>
    ''' Opens the account list in "From Transaksi" mode, as an MDI child unless Mode is "Basic".
    ''' </summary>
    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        With TBJ_Nasabah_List
            .Status_Form = "From Transaksi"
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnTutup_Click(sender As Object, e As EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Points the layout editor at the same report file that the receipt printing loads.
    ''' </summary>
    Private Sub btnLayout_Click(sender As Object, e As EventArgs) Handles btnLayout.Click
        Sumber = Application.StartupPath & "\Report\rptTBJ_Penarikan.rpt"
        Edit_layout()
    End Sub

    ''' <summary>
    ''' Enter treats an empty penalty as 0 and moves on to the description.
    ''' </summary>
    Private Sub txtPenalti_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPenalti.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtPenalti.Text = "" Then
                txtPenalti.Text = 0
            End If
            txtKeterangan.Select()
        End If
    End Sub
End Class
