' Runs a form that extends a credit account's term and limit and charges an administration fee,
' keeping a KRK_Perpanjang row in step with the screen. On load and after each save or print,
' GET_NUM builds the next transaction number and INS_NUM inserts a row holding only that number.
' UPDATE_Perpanjang later fills that row, and DELETE_Perpanjang removes it on cancel, date change
' or form close. Entering an account number loads the account and then its customer, and Enter in
' the term, limit and fee boxes runs HITUNG_JT, HITUNG_Limit and HITUNG_Saldo in turn before Save
' and Print are enabled. Saving updates the reserved row and then adds a KRK_Transaksi ledger row,
' while printing saves first and sends a Crystal Reports receipt to the printer.
Imports System.Data.SqlClient
Public Class KRK_Perpanjang
    ''' <summary>
    ''' "New" lets dtTanggal_ValueChanged and btnBatal_Click replace or delete the reserved row; the
    ''' save and print handlers blank it while the form is cleared and set it back to "New"
    ''' afterwards.
    ''' </summary>
    Public Status As String
    ''' <summary>
    ''' Saldo_Lalu, Nominal and Saldo are written by HITUNG_Saldo; Saldo_Lalu and Saldo are then
    ''' passed to the receipt by GET_PARAMETER, so they hold whatever the last Enter in txtAdm
    ''' computed.
    ''' </summary>
    Private Saldo_Lalu As Double
    Private Nominal As Double
    Private Saldo As Double
    ''' <summary>
    ''' Number for the KRK_Transaksi ledger row, set by GET_NUM_KRK just before INS_Transaksi uses
    ''' it.
    ''' </summary>
    Private KRK_NoTrx As String
    ''' <summary>
    ''' True only for the second print after "Print Lagi?" is answered Yes; Print reads it to skip
    ''' saving and resets it to False.
    ''' </summary>
    Private Cetak_Ulang As Boolean
    ''' <summary>
    ''' GET_NUM must run before INS_NUM, because INS_NUM reserves whatever number is in txtNo_Trx at
    ''' that moment.
    ''' </summary>
    Public Sub FIRST_LOAD()
        GET_NUM()
        GET_NUM_JURNAL()
        INS_NUM()
        btnSimpan.Text = "Save"
        txtNo_Rek.Select()
    End Sub
    ''' <summary>
    ''' Finds the highest KRK_Perpanjang number starting with the branch code, computer ID and
    ''' today's yyMMdd, adds one and pads the counter to four digits into txtNo_Trx. With no
    ''' matching row the counter starts at 1, giving a suffix of 0001.
    ''' </summary>
    Public Sub GET_NUM()
        Dim CmdCount, strLength As Integer
        Dim sLeadingZero, sNum As String

        Dim CMD As New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM KRK_Perpanjang WHERE No_Trx LIKE @Prefix", CONN.Open)
        CMD.Parameters.AddWithValue("@Prefix", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd") & "%")

        Dim tmr = CMD.ExecuteScalar
        If tmr Is System.DBNull.Value Then
            CmdCount = 1
            sNum = 1
        Else
            ' Drops the first 8 characters and converts the rest to an Integer; if that remainder
            ' is 0007, the counter becomes 8 and the new number ends in 0008.
            CmdCount = tmr.Remove(0, 8)
            CmdCount = CmdCount + 1
            sNum = CmdCount.ToString()
        End If
        ' A counter of five or more digits leaves sLeadingZero unassigned, and VB concatenates
        ' that Nothing as empty text, so no padding is added.
        strLength = sNum.Length
        If strLength = 1 Then
            sLeadingZero = "000"
        ElseIf strLength = 2 Then
            sLeadingZero = "00"
        ElseIf strLength = 3 Then
            sLeadingZero = "0"
        ElseIf strLength = 4 Then
            sLeadingZero = ""
        End If

        sNum = (If(My.Settings.KodeCabang = Nothing, "", My.Settings.KodeCabang) & My.Settings.IDKomputer) & Format(Date.Today, "yyMMdd") & sLeadingZero & CmdCount.ToString
        txtNo_Trx.Text = (sNum)

        CONN.Close()
    End Sub
    ''' <summary>
    ''' Reserves the number by inserting a row with only No_Trx, so the next GET_NUM's MAX sees it;
    ''' a failure is only shown in a message box and the form carries on with the unreserved number.
    ''' </summary>
    Public Sub INS_NUM()
        Dim CMD As New SqlCommand

        With CMD
            .Connection = CONN.Open
            .CommandText = "Insert Into KRK_Perpanjang (No_Trx) VALUES(@No_Trx)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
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
    ''' Same numbering as GET_NUM but over KRK_Transaksi, kept in KRK_NoTrx without inserting a
    ''' reservation row.
    ''' </summary>
    Public Sub GET_NUM_KRK()
        Dim CmdCount, strLength As Integer
        Dim sLeadingZero, sNum As String

        Dim CMD As New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM KRK_Transaksi WHERE No_Trx LIKE @Prefix", CONN.Open)
        CMD.Parameters.AddWithValue("@Prefix", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd") & "%")

        Dim tmr = CMD.ExecuteScalar
        If tmr Is System.DBNull.Value Then
            CmdCount = 1
            sNum = 1
        Else
            ' As in GET_NUM, the 8-character prefix is dropped and the rest is read as the
            ' running number.
            CmdCount = tmr.Remove(0, 8)
            CmdCount = CmdCount + 1
            sNum = CmdCount.ToString()
        End If
        strLength = sNum.Length
        If strLength = 1 Then
            sLeadingZero = "000"
        ElseIf strLength = 2 Then
            sLeadingZero = "00"
        ElseIf strLength = 3 Then
            sLeadingZero = "0"
        ElseIf strLength = 4 Then
            sLeadingZero = ""
        End If

        sNum = (If(My.Settings.KodeCabang = Nothing, "", My.Settings.KodeCabang) & My.Settings.IDKomputer) & Format(Date.Today, "yyMMdd") & sLeadingZero & CmdCount.ToString
        KRK_NoTrx = (sNum)

        CONN.Close()
    End Sub
    ''' <summary>
    ''' Fills the customer fields from TBLNasabah using txtNo_ID, which CEK_Rekening sets, so it
    ''' must run after it. When no row matches, the fields keep their earlier text, and any error is
    ''' swallowed after closing the connection.
    ''' </summary>
    Public Sub CEK_Nasabah()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM TBLNasabah WHERE No_ID=@No_ID"
            .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
            Try
                Reader = CMD.ExecuteReader
                If Reader.Read Then
                    txtNo_Identitas.Text = Reader("No_Identitas").ToString()
                    txtNama.Text = Reader("Nama_Nasabah").ToString()
                    txtAlamat.Text = Reader("Alamat").ToString()
                    txtKota.Text = Reader("Kota").ToString()
                    txtProv.Text = Reader("Provinsi").ToString()
                    txtPekerjaan.Text = Reader("Pekerjaan").ToString()
                    txtPhone.Text = Reader("Telephone").ToString()
                    txtTempat_L.Text = Reader("TempatLahir").ToString()
                    ' TanggalLahir is checked for DBNull because, unlike the other fields, it is
                    ' not passed through ToString.
                    txtTanggal_L.Text = If(IsDBNull(Reader("TanggalLahir")), "", Reader("TanggalLahir"))
                    txtAgama.Text = Reader("Agama").ToString()
                    txtSex.Text = Reader("Sex").ToString()
                End If
                CONN.Close()
            Catch
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Loads the account's current terms into the "2" controls, dtTanggalBuka and txtSaldo_Lalu;
    ''' these are the bases that HITUNG_JT, HITUNG_Limit and HITUNG_Saldo add to.
    ''' </summary>
    Public Sub CEK_Rekening()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "Select * From KRK_Nasabah_Q Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            Try
                Reader = CMD.ExecuteReader
                If Reader.Read Then
                    txtNo_ID.Text = Reader.Item("No_ID")
                    txtBunga.Text = Format(CDec(Reader.Item("Suku_Bunga")), "###,##0.#0")
                    txtBunga_Giro.Text = Format(CDec(Reader.Item("Bunga_Giro")), "###,##0.#0")
                    dtTanggalBuka.Value = Reader.Item("Tgl_Buka")
                    txtJW2.Text = Reader.Item("JW")
                    dtJT2.Value = Reader.Item("JT")
                    txtLimit2.Text = Format(CDec(Reader.Item("Limit")), "###,##0")
                    txtJaminan.Text = Reader.Item("Jaminan")
                    txtNo_PK.Text = Reader.Item("No_PK")
                    chkAktif.Checked = Reader.Item("Aktif")
                    txtSaldo_Lalu.Text = Format(CDec(Reader.Item("Saldo")), "###,##0")
                    ' Locking the account number once found keeps the later calculations and the
                    ' save tied to this account until the form is cleared.
                    txtNo_Rek.Enabled = False
                    txtJW.Select()
                Else
                    MsgBox("Nasabah tidak ditemukan. Masukkan kembali ID Nasabah, atau tekan F5 untuk mencari.", MsgBoxStyle.Exclamation)
                End If
                CONN.Close()
            Catch ex As Exception
                MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
                If Reader IsNot Nothing Then Reader.Close()
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' The new maturity is the opening date plus the old term plus the added months, e.g. a
    ''' 12-month account extended by 6 gets a date 18 months after dtTanggalBuka.
    ''' </summary>
    Public Sub HITUNG_JT()
        Try
            Dim jw_lama As Integer
            jw_lama = CInt(txtJW2.Text)

            Dim jw_baru As Integer
            If txtJW.Text = "" Then
                ' A blank entry is written back as 0 so UPDATE_Perpanjang can later convert txtJW
                ' to a number.
                txtJW.Text = 0
                jw_baru = 0
            Else
                jw_baru = CInt(txtJW.Text)
            End If

            dtJT_New.Text = DateAdd(DateInterval.Month, jw_lama + jw_baru, dtTanggalBuka.Value.Date)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the old limit plus the added amount, e.g. 10,000,000 plus 5,000,000 shows 15,000,000.
    ''' txtLimit_New is display only; UPDATE_Perpanjang stores txtLimit, the added amount.
    ''' </summary>
    Public Sub HITUNG_Limit()
        Dim OldLimit As Double
        OldLimit = txtLimit2.Text
        Dim NewLimit As Double
        If txtLimit.Text = "" Then
            txtLimit.Text = 0
            NewLimit = 0
        Else
            NewLimit = txtLimit.Text
        End If

        Dim TotalLimit As Double
        TotalLimit = OldLimit + NewLimit
        txtLimit_New.Text = Format(CDec(TotalLimit), "###,##0")
    End Sub
    ''' <summary>
    ''' Sets the new balance as the previous balance plus the admin fee, e.g. 2,000,000 plus 50,000
    ''' gives 2,050,000, and keeps both in fields for the receipt. A blank fee becomes 0 for the
    ''' later numeric conversions.
    ''' </summary>
    Public Sub HITUNG_Saldo()
        Saldo_Lalu = txtSaldo_Lalu.Text
        If txtAdm.Text = "" Then
            txtAdm.Text = 0
            Nominal = 0
        Else
            Nominal = txtAdm.Text
        End If
        Saldo = Saldo_Lalu + Nominal
        txtSaldo.Text = Format(CDec(Saldo), "###,##0")
    End Sub
    ''' <summary>
    ''' Fills the reserved row matched by No_Trx with the account, date, added term and limit, fee
    ''' and cash account. The error is rethrown after the message so SIMPAN stops before the ledger
    ''' insert.
    ''' </summary>
    Public Sub UPDATE_Perpanjang()
        Dim CMD As New SqlCommand

        With CMD
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .Parameters.AddWithValue("@Tgl_Trx", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@JW", Convert.ToDecimal(txtJW.Text))
            .Parameters.AddWithValue("@Limit", Convert.ToDecimal(txtLimit.Text))
            .Parameters.AddWithValue("@Saldo", Convert.ToDecimal(txtSaldo.Text))
            .Parameters.AddWithValue("@Adm", Convert.ToDecimal(txtAdm.Text))
            .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)
            .CommandText = "UPDATE KRK_Perpanjang SET No_Trx=@No_Trx,No_Rek=@No_Rek,Tgl_Trx=@Tgl_Trx,JW=@JW,Limit=@Limit,Adm=@Adm,Kas_ID=@Kas_ID WHERE No_Trx=@No_Trx"
        End With
        Try
            CMD.ExecuteNonQuery()
            CONN.Close()
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Writes one ledger row with the fee as the debit, zero credit and the new balance; the VALUES
    ''' list names no columns, so its order must match the KRK_Transaksi table's column order.
    ''' </summary>
    Public Sub INS_Transaksi()
        GET_NUM_KRK()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", KRK_NoTrx)
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .Parameters.AddWithValue("@Tgl_Trx", Date.Today.Date)
            .Parameters.AddWithValue("@Kode_Trx", 4003)
            .Parameters.AddWithValue("@Debet", Convert.ToDecimal(txtAdm.Text))
            .Parameters.AddWithValue("@Kredit", 0)
            .Parameters.AddWithValue("@Saldo", Convert.ToDecimal(txtSaldo.Text))
            .Parameters.AddWithValue("@Keterangan", "Adm Perpanjangan")
            .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
            .Parameters.AddWithValue("@User_ID", User_ID)
            ' Time of day as an HHmmssfff string, down to milliseconds.
            .Parameters.AddWithValue("@Jam", Format(Now, "HHmmssfff"))
            .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)
            .CommandText = "INSERT INTO KRK_Transaksi VALUES(@No_Trx,@No_Rek,@Tgl_Trx,@Kode_Trx,@Debet,@Kredit,@Saldo,@Keterangan,@Jurnal_ID,@User_ID,@Jam,@Kas_ID)"
            ' A failed insert still raises to the caller of SIMPAN.
            Try
                .ExecuteNonQuery()
            Finally
                CONN.Close()
            End Try
        End With

    End Sub
    ''' <summary>
    ''' The update runs first, and if it throws, the ledger row is never written.
    ''' </summary>
    Public Sub SIMPAN()
        UPDATE_Perpanjang()
        INS_Transaksi()
    End Sub
    ''' <summary>
    ''' Resets every input to an empty or default value, with dtTanggal and the other date pickers
    ''' set back to today.
    ''' </summary>
    Public Sub CLEAR_Text()
        txtNo_Trx.Text = ""
        txtJurnal_ID.Text = ""
        dtTanggal.Text = ""
        dtTanggal.Value = Date.Today.Date
        txtNo_Rek.Text = ""
        txtSaldo_Lalu.Text = 0
        txtAdm.Text = 0
        txtSaldo.Text = 0
        txtJW.Text = ""
        txtLimit.Text = ""
        txtLimit_New.Text = ""
        txtSaldo.Text = ""
        txtNo_ID.Text = ""
        txtNo_Identitas.Text = ""
        txtNama.Text = ""
        txtAlamat.Text = ""
        txtKota.Text = ""
        txtProv.Text = ""
        txtPekerjaan.Text = ""
        txtPhone.Text = ""
        txtTempat_L.Text = ""
        txtTempat_L.Text = ""
        txtAgama.Text = ""
        txtSex.Text = ""
        txtBunga.Text = ""
        txtBunga_Giro.Text = ""
        dtTanggalBuka.Value = Date.Today.Date
        txtJW2.Text = ""
        dtJT2.Value = Date.Today.Date
        txtLimit2.Text = 0
        txtJaminan.Text = 0
        txtNo_PK.Text = ""
        chkAktif.Checked = True
    End Sub
    ''' <summary>
    ''' Removes the row with the current txtNo_Trx, which is how an unsaved reservation is released;
    ''' errors are reported but not rethrown.
    ''' </summary>
    Public Sub DELETE_Perpanjang()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "DELETE From KRK_Perpanjang Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
        End With
        Try
            CMD.ExecuteNonQuery()
            CONN.Close()
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub
    Public Sub Disable_Content()
        dtTanggal.Enabled = False
        txtNo_Rek.Enabled = False
    End Sub
    Public Sub Enable_Content()
        dtTanggal.Enabled = True
        txtNo_Rek.Enabled = True
    End Sub
    ''' <summary>
    ''' The journal ID is shown and stored as the literal text "Auto".
    ''' </summary>
    Public Sub GET_NUM_JURNAL()
        txtJurnal_ID.Text = "Auto"
    End Sub
    ''' <summary>
    ''' For each named parameter of the loaded report it takes the field's current values, adds one
    ''' discrete value and applies it back. cryRpt must already hold a report defining all these
    ''' names, so Print loads the report before calling this.
    ''' </summary>
    Public Sub GET_PARAMETER()
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        ' Refreshes Dalsatro, Alamat and Telpon, which the first three parameters read.
        GET_System()
        crParameterFieldLocation = crParameterFieldDefinitions("Dalsatro")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        With crParameterDiscreteValue
            .Value = Dalsatro
        End With
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        With crParameterDiscreteValue
            .Value = Alamat
        End With
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        With crParameterDiscreteValue
            .Value = Telpon
        End With
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("No_Rek")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        With crParameterDiscreteValue
            .Value = txtNo_Rek.Text
        End With
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Nama")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        With crParameterDiscreteValue
            .Value = txtNama.Text
        End With
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("No_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        With crParameterDiscreteValue
            .Value = txtNo_Trx.Text
        End With
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Tgl_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        With crParameterDiscreteValue
            .Value = dtTanggal.Value
        End With
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Jenis")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        With crParameterDiscreteValue
            .Value = "Administrasi Perpanjangan/Upgrade Limit"
        End With
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        ' Saldo_Lalu and Saldo come from the fields last set by HITUNG_Saldo, not from the text
        ' boxes.
        crParameterFieldLocation = crParameterFieldDefinitions("Saldo_Lalu")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        With crParameterDiscreteValue
            .Value = Saldo_Lalu
        End With
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Jumlah")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        With crParameterDiscreteValue
            .Value = txtAdm.Text
        End With
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Saldo")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        With crParameterDiscreteValue
            .Value = Saldo
        End With
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        ' Bilangan is set in Print before this method runs.
        crParameterFieldLocation = crParameterFieldDefinitions("Terbilang")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        With crParameterDiscreteValue
            .Value = Bilangan
        End With
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub
    ''' <summary>
    ''' Reads the System table into Dalsatro, Alamat and Telpon; with several rows the last one
    ''' wins, and an error while reading sets all three to "-".
    ''' </summary>
    Public Sub GET_System()
        cmdSystem = New SqlCommand
        With cmdSystem
            .Connection = CONN.Open
            .CommandText = "SELECT (NamaPerusahaan),(Alamat),(Tlp),(Promo) FROM System"
        End With
        Reader = cmdSystem.ExecuteReader
        Try
            Do While Reader.Read
                Dalsatro = Reader.GetValue(0)
                Alamat = Reader.GetValue(1)
                Telpon = Reader.GetValue(2)
            Loop
        Catch ex As Exception
            Dalsatro = "-"
            Alamat = "-"
            Telpon = "-"
            CONN.Close()
        End Try
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Enter with an empty account number, or F5, opens the search form; otherwise the number is
    ''' looked up, account before customer.
    ''' </summary>
    Private Sub txtNo_Rek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                btnCari.PerformClick()
            Else
                ' With AutoNum on, a short number is left-padded with zeros to 8 characters, e.g.
                ' 123 becomes 00000123.
                If My.Settings.AutoNum = True Then txtNo_Rek.Text = txtNo_Rek.Text.ToString.PadLeft(8, "0"c)
                CEK_Rekening()
                CEK_Nasabah()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Closing deletes the row for the number currently shown; after a save, that is the fresh
    ''' reservation made by FIRST_LOAD, not the saved row.
    ''' </summary>
    Private Sub KRK_Perpanjang_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        DELETE_Perpanjang()
    End Sub

    Private Sub KRK_Perpanjang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        FIRST_LOAD()
    End Sub

    Private Sub dtTanggal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtTanggal.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNo_Rek.Select()
        End If
    End Sub

    ''' <summary>
    ''' While Status is "New", changing the date releases the current reservation and reserves a new
    ''' number.
    ''' </summary>
    Private Sub dtTanggal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtTanggal.ValueChanged
        If Status = "New" Then
            If txtNo_Trx.Text <> "" Then
                DELETE_Perpanjang()
            End If
            GET_NUM()
            INS_NUM()
            GET_NUM_JURNAL()
        End If
    End Sub

    Private Sub txtJW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJW.KeyDown
        If e.KeyCode = Keys.Enter Then
            HITUNG_JT()
            txtLimit.Select()
        End If
    End Sub

    Private Sub txtLimit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLimit.KeyDown
        If e.KeyCode = Keys.Enter Then
            HITUNG_Limit()
            txtAdm.Select()
        End If
    End Sub

    ''' <summary>
    ''' The fee is the last input, and computing the balance here is what enables Save and Print.
    ''' </summary>
    Private Sub txtAdm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAdm.KeyDown
        If e.KeyCode = Keys.Enter Then
            HITUNG_Saldo()
            btnSimpan.Enabled = True
            btnPrint.Enabled = True
            btnSimpan.Focus()
        End If
    End Sub

    ''' <summary>
    ''' If SIMPAN throws, the handler exits before the log and reset, leaving the entries on screen.
    ''' Status is blanked during CLEAR_Text so the date reset cannot trigger a new reservation, and
    ''' FIRST_LOAD then reserves the next number.
    ''' </summary>
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        If Posted = True Then
            MsgBox("Perpanjang Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
        Else
            SIMPAN()
            LOG("Insert", "Perpanjang RC", txtNo_Rek.Text, 0, "")
            Status = ""
            CLEAR_Text()
            btnSimpan.Enabled = False
            btnPrint.Enabled = False
            btnBatal.Enabled = False
            txtNo_Rek.Select()
            Status = "New"
            FIRST_LOAD()
        End If
    End Sub

    ''' <summary>
    ''' Releases the reservation only while Status is "New". Status is not blanked before CLEAR_Text
    ''' here, so if resetting dtTanggal raises ValueChanged, that handler reserves a new number.
    ''' </summary>
    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        If Status = "New" Then DELETE_Perpanjang()
        CLEAR_Text()
        btnSimpan.Enabled = False
        btnPrint.Enabled = False
        btnBatal.Enabled = False
        dtTanggal.Select()
        Status = "New"
        Posted = False
    End Sub

    ''' <summary>
    ''' Opens the account search list, telling it through Status_Form which form called it; it
    ''' becomes an MDI child unless Mode is "Basic".
    ''' </summary>
    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        Dim cari As KRK_Nasabah_List = KRK_Nasabah_List
        cari.Status_Form = "From Perpanjang"
        If Mode <> "Basic" Then cari.MdiParent = MDI_Parent
        cari.Show()
        cari.Focus()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Posted = True Then
            MsgBox("Perpanjang Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
        Else
            Print()
            Msg = MsgBox("Print Lagi?", MsgBoxStyle.YesNo)
            ' 6 is the value of MsgBoxResult.Yes. Cetak_Ulang makes the second Print skip SIMPAN,
            ' so the ledger row is not added twice.
            If Msg = 6 Then
                Cetak_Ulang = True
                Print()
            End If
            Status = ""
            CLEAR_Text()
            btnSimpan.Enabled = False
            btnPrint.Enabled = False
            btnBatal.Enabled = False
            dtTanggal.Select()
            Status = "New"
            FIRST_LOAD()
        End If
    End Sub
    ''' <summary>
    ''' Builds the amount in words, saves unless reprinting, reloads the receipt report, limits it
    ''' to the current No_Trx, fills its parameters and prints one copy.
    ''' </summary>
    Public Sub Print()
        Bilangan = Terbilang(Convert.ToInt64(Convert.ToDecimal(txtAdm.Text))) & " Rupiah"
        ' Printing also saves, except on a reprint, so the report's No_Trx selection finds a filled row.
        If Not Cetak_Ulang Then SIMPAN()
        Cetak_Ulang = False
        GET_System()
        ' Closing before Load releases the report left from any earlier print.
        cryRpt.Close()
        cryRpt.Load(System.Windows.Forms.Application.StartupPath & "\Report\KRK\rptKRK_Perpanjang.rpt")
        If My.Settings.Authentication = "SQL Server Authentication" Then
            Try
                cryRpt.SetDatabaseLogon(My.Settings.UserID, My.Settings.Password)
            Catch ex As Exception
                ' A logon failure only shows a message, and printing continues.
                MsgBox("Set Manualy User ID = " & My.Settings.UserID & "", MsgBoxStyle.Exclamation)
            End Try

        End If
        cryRpt.RecordSelectionFormula = "{KRK_Perpanjang.No_trx} = '" & txtNo_Trx.Text & "'"
        GET_PARAMETER()
        CrDBLogin()
        CR.ReportSource = cryRpt
        cryRpt.PrintToPrinter(1, False, 1, 0)
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class
