' Records a term extension for one account: it looks up the account and its holder, adds a number
' of days or months to the term, computes the new due date, the arrears and the bill, and saves
' the result. On load it generates a transaction number for Piutang_B_Perpanjang and one for
' PIUTANG_B_Header, and reserves the header number at once by inserting a bare row. Saving then
' inserts the extension row and fills that reserved header row with an UPDATE. Closing the form
' deletes by the numbers currently on screen, which removes only the reservation still pending.
' Key handlers chain the entry steps (account, added term, admin fee, cash), each filling values
' the next one reads; only the last step enables saving.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class PB_Perpanjang

    Public Status As String
    Dim Saldo_Lalu, Nominal, Saldo As Double
    Dim PB_NoTrx As String
    Dim Jumlah_Angsuran As Integer
    Dim Nomor_Angsuran As Integer
    Dim Tanggal_Angsuran As Date
    Dim Jenis As String
    ''' <summary>
    ''' Set by INSERT_Perpanjang; btnSimpan_Click reads it to skip the header update when the insert
    ''' failed.
    ''' </summary>
    Dim Perpanjang_Tersimpan As Boolean

    ''' <summary>
    ''' Order matters: INS_NUM_PB inserts the number that GET_NUM_PB has just placed in PB_Head, so
    ''' the two calls cannot be swapped.
    ''' </summary>
    Sub FIRST_LOAD()
        GET_NUM()
        GET_NUM_PB()
        GET_NUM_JURNAL()
        INS_NUM_PB()
        btnSimpan.Text = "Save"
        txtNo_Rek.Select()
    End Sub

    ''' <summary>
    ''' Builds the next number as KodeCabang &amp; IDKomputer &amp; today's yyMMdd &amp; a
    ''' four-digit counter, taking today's highest existing number for that prefix plus one.
    ''' Remove(0, 8) drops the first eight characters and parses the rest as the counter, so the
    ''' parse matches the prefix only when KodeCabang and IDKomputer together are two characters
    ''' long.
    ''' </summary>
    Sub GET_NUM()
        Dim cmd As New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM Piutang_B_Perpanjang WHERE No_Trx LIKE @Prefix", CONN.Open)
        cmd.Parameters.AddWithValue("@Prefix", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd") & "%")
        Dim dr As Object = cmd.ExecuteScalar
        Dim num As Integer
        Dim dy As String
        Dim nol As String
        Dim jum As Integer
        ' No number yet for today's prefix, so the counter starts at 1 (dy holds the string "1" so
        ' that its length can be measured).
        If dr Is DBNull.Value Then
            num = 1
            dy = 1
        Else
            num = dr.Remove(0, 8)
            num = num + 1
            dy = num.ToString
        End If
        ' Pads the counter to four digits. For example, a highest counter of 0009 gives num 10,
        ' length 2, nol "00", so the counter becomes "0010". From 10000 upward no branch matches,
        ' nol stays Nothing and the counter comes out as five digits.
        jum = dy.Length
        If jum = 1 Then
            nol = "000"
        ElseIf jum = 2 Then
            nol = "00"
        ElseIf jum = 3 Then
            nol = "0"
        ElseIf jum = 4 Then
            nol = ""
        End If
        dy = My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Date.Today, "yyMMdd") & nol & num.ToString
        txtNo_Trx.Text = dy
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Same numbering as GET_NUM, applied to PIUTANG_B_Header, with the result written to PB_Head
    ''' instead of txtNo_Trx.
    ''' </summary>
    Sub GET_NUM_PB()
        Dim cmd As New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM PIUTANG_B_Header WHERE No_Trx LIKE @Prefix", CONN.Open)
        cmd.Parameters.AddWithValue("@Prefix", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd") & "%")
        Dim dr As Object = cmd.ExecuteScalar
        Dim num As Integer
        Dim dy As String
        Dim nol As String
        Dim jum As Integer
        If dr Is DBNull.Value Then
            num = 1
            dy = 1
        Else
            num = dr.Remove(0, 8)
            num = num + 1
            dy = num.ToString
        End If
        jum = dy.Length
        If jum = 1 Then
            nol = "000"
        ElseIf jum = 2 Then
            nol = "00"
        ElseIf jum = 3 Then
            nol = "0"
        ElseIf jum = 4 Then
            nol = ""
        End If
        dy = My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Date.Today, "yyMMdd") & nol & num.ToString
        PB_Head.Text = dy
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Reserves the header number by inserting a row that holds only No_Trx and Kas_ID.
    ''' INSERT_PB_Header later fills this row by UPDATE, and the FormClosed handler deletes it if it
    ''' is still a reservation.
    ''' </summary>
    Sub INS_NUM_PB()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "Insert Into PIUTANG_B_Header (No_Trx,Kas_ID) VALUES(@No_Trx,@Kas_ID)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", PB_Head.Text)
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
    ''' Fills the holder fields from TBLNasabah using txtNo_ID, which CEK_Rekening sets, so it must
    ''' run after CEK_Rekening. Appending "" turns DBNull columns into empty strings.
    ''' </summary>
    Sub CEK_Nasabah()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM TBLNasabah WHERE No_ID=@No_ID"
            .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
            Try
                Reader = cmd.ExecuteReader
                If Reader.Read Then
                    txtNo_Identitas.Text = Reader("No_Identitas") & ""
                    txtNama.Text = Reader("Nama_Nasabah") & ""
                    txtAlamat.Text = Reader("Alamat") & ""
                    txtKota.Text = Reader("Kota") & ""
                    txtPekerjaan.Text = Reader("Pekerjaan") & ""
                    txtPhone.Text = Reader("Telephone") & ""
                    txtTempat_L.Text = Reader("TempatLahir") & ""
                    txtTanggal_L.Text = Reader("TanggalLahir") & ""
                    txtAgama.Text = Reader("Agama") & ""
                    txtSex.Text = Reader("Sex") & ""
                End If
            Catch ex As Exception
                MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
        ' Clearing the box fires chkTunggakan_CheckedChanged if it was checked, which reloads the
        ' arrears. GET_NO_Angsuran then recomputes the installment number for the unchecked case.
        chkTunggakan.Checked = False
        GET_NO_Angsuran()
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Loads the account from Piutang_B_Nasabah_Q: the old term goes to txtJW2, the old due date to
    ''' dtJT_New, plus principal and outstanding balance. It then fills the arrears and moves focus
    ''' to the added-term box. The account box stays disabled until it is cleared and re-enabled.
    ''' </summary>
    Sub CEK_Rekening()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "Select * From Piutang_B_Nasabah_Q Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            Try
                Reader = cmd.ExecuteReader
                If Reader.Read Then
                    txtNo_ID.Text = Reader("No_ID")
                    Jenis = Reader("Jenis")
                    txtBunga.Text = Format(CDec(Reader("Bunga")), "###,##0.#0")
                    dtRealisasi.Value = Reader("Realisasi")
                    txtJW2.Text = Reader("JW")
                    dtJT_New.Value = Reader("JT")
                    txtPinjaman.Text = Format(CDec(Reader("Pinjaman")), "###,##0")
                    txtSisa.Text = Format(CDec(Reader("Sisa")), "###,##0")
                    ' Jenis decides the term unit for display here and for the date arithmetic in
                    ' HITUNG_JT. Only "Harian Menetap" counts in days; any other value counts in
                    ' months.
                    If Jenis = "Harian Menetap" Then
                        lblJW.Text = "Hari"
                        lblJW2.Text = "Hari"
                    Else
                        lblJW.Text = "Bulan"
                        lblJW2.Text = "Bulan"
                    End If
                    CEK_Tunggakan()
                    txtNo_Rek.Enabled = False
                    txtJW.Enabled = True
                    txtJW.Select()
                Else
                    MsgBox("Nasabah tidak ditemukan. Masukkan kembali ID Nasabah, atau tekan F5 untuk mencari.", MsgBoxStyle.Exclamation)
                End If
                CONN.Close()
            Catch ex As Exception
                MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Sums arrears for the account: interest and fine from the first row of
    ''' PIUTANG_B_Tunggakan_Bln_2, and an earlier shortfall from Piutang_B_Kurang_Sum. A missing row
    ''' or any exception leaves that part at 0.
    ''' </summary>
    Sub CEK_Tunggakan()
        Dim B, D, K As Double
        B = 0
        D = 0
        K = 0

        Dim cmd As New SqlCommand
        With cmd
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            Try
                .Connection = CONN.Open
                .CommandText = "SELECT * FROM PIUTANG_B_Tunggakan_Bln_2 WHERE No_Rek=@No_Rek"
                Reader = .ExecuteReader
                If Reader.Read Then
                    B = B + Reader("Bunga_Rp")
                    D = D + Reader("Denda")
                Else
                    B = B + 0
                    D = D + 0
                End If
            Catch ex As Exception
                B = B + 0
                D = D + 0
            End Try

            Try
                .Connection = CONN.Open
                .CommandText = "SELECT Jumlah FROM Piutang_B_Kurang_Sum WHERE No_Rek=@No_Rek"
                Reader = .ExecuteReader
                If Reader.Read Then
                    K = K + Reader.GetValue(0)
                Else
                    K = K + 0
                End If
            Catch ex As Exception
                K = K + 0
            End Try

            ' Each assignment fires the matching TextChanged handler whenever the text changes.
            ' HITUNG_MANUAL_TUNGGAKAN then recomputes the total, disables Save and writes a log
            ' entry.
            txtTunggakanBunga.Text = Format(CDec(B), "###,##0")
            txtTunggakanDenda.Text = Format(CDec(D), "###,##0")
            txtTunggakanLalu.Text = Format(CDec(K), "###,##0")
            txtTunggakanTotal.Text = Format(CDec(B + D + K), "###,##0")
            ' The bill starts equal to the total arrears; txtAdm_KeyDown later adds the admin fee
            ' to it.
            txtTagihan.Text = txtTunggakanTotal.Text
        End With

    End Sub

    ''' <summary>
    ''' New due date = realization date + old term (txtJW2) + added term (txtJW), in days or months
    ''' by Jenis. For example, with a monthly type, 12 + 6 gives realization plus 18 months. The
    ''' only caller, txtJW_KeyDown, runs it only when txtJW is not empty.
    ''' </summary>
    Sub HITUNG_JT()
        Dim JW1 As Integer = CInt(txtJW2.Text)
        Dim JW2 As Integer = CInt(txtJW.Text)
        If txtJW.Text = "" Then
            txtJW.Text = 0
            JW2 = 0
        Else
            JW2 = CInt(txtJW.Text)
        End If

        If Jenis = "Harian Menetap" Then
            dtJT_New.Text = DateAdd(DateInterval.Day, JW1 + JW2, dtRealisasi.Value.Date)
        Else
            dtJT_New.Text = DateAdd(DateInterval.Month, JW1 + JW2, dtRealisasi.Value.Date)
        End If
    End Sub

    ''' <summary>
    ''' Setting the three arrears boxes to 0 fires their TextChanged handlers, so clearing also
    ''' recomputes the total and writes log entries. dtJT_New and the reserved numbers are left as
    ''' they are.
    ''' </summary>
    Sub CLEAR_Text()
        txtNo_Rek.Text = ""
        txtJW.Text = ""
        txtNo_ID.Text = ""
        txtNo_Identitas.Text = ""
        txtNama.Text = ""
        txtAlamat.Text = ""
        txtKota.Text = ""
        txtPekerjaan.Text = ""
        txtPhone.Text = ""
        txtTempat_L.Text = ""
        txtTanggal_L.Text = ""
        txtAgama.Text = ""
        txtSex.Text = ""
        txtBunga.Text = ""
        dtRealisasi.Value = Date.Today.Date
        txtJW2.Text = ""
        txtPinjaman.Text = 0
        txtSisa.Text = 0
        txtTunggakanBunga.Text = 0
        txtTunggakanDenda.Text = 0
        txtTunggakanLalu.Text = 0
        txtAdm.Text = ""
        txtTunggakanTotal.Text = ""
        txtTagihan.Text = ""
        txtCash.Text = ""
        txtPiutang.Text = ""
        txtSaldo.Text = ""
    End Sub

    Sub Disable_Content()
        txtNo_Rek.Enabled = False
    End Sub

    Sub Enable_Content()
        txtNo_Rek.Enabled = True
    End Sub

    ''' <summary>
    ''' Sets Jumlah_Angsuran to the number of month boundaries from the latest installment date (or
    ''' from the realization date when there is none) up to today, with a minimum of 1. For example,
    ''' a latest installment three months back gives 3. It leaves the connection open, and
    ''' GET_NO_Angsuran goes on to use it.
    ''' </summary>
    Sub CEK_Max_Angsuran()
        Dim cmd As New SqlCommand("SELECT MAX([Tgl_Angsuran]) AS MaxID FROM PIUTANG_B_Header WHERE No_Rek=@No_Rek", CONN.Open)
        cmd.Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        Dim dr As Object = cmd.ExecuteScalar
        Dim Diff As Integer
        Dim Max_Tgl As Date

        If dr Is DBNull.Value Then
            Diff = DateDiff(DateInterval.Month, dtRealisasi.Value.Date, Date.Today.Date)
        Else
            Max_Tgl = CType(dr, Date)
            Diff = DateDiff(DateInterval.Month, Max_Tgl, Date.Today.Date)
        End If
        If Diff > 0 Then
            Jumlah_Angsuran = Diff
        Else
            Jumlah_Angsuran = 1
        End If
    End Sub

    ''' <summary>
    ''' Reads the highest recorded installment number and derives the number and date to store for
    ''' this extension. It depends on dtRealisasi, which CEK_Rekening fills.
    ''' </summary>
    Sub GET_NO_Angsuran()
        CEK_Max_Angsuran()
        Dim cmd As New SqlCommand("SELECT MAX([No_Angsuran]) AS MaxID FROM PIUTANG_B_Header WHERE No_Rek=@No_Rek", CONN.Open)
        cmd.Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        Dim dr As Object = cmd.ExecuteScalar
        Dim num As Integer
        Dim dy As String
        If dr Is DBNull.Value Then
            num = 1
        Else
            dy = CStr(dr)
            ' Remove(0, 0) leaves the string unchanged, so the whole stored value is parsed as the
            ' number.
            num = dy.Remove(0, 0)
            num = num + 1
        End If

        'cek checkbox tunggakan tdk dibayar
        If chkTunggakan.Checked = False Then
            ' Arrears paid: the extension covers Jumlah_Angsuran installments starting at the next
            ' one. For example, highest 4 and Jumlah_Angsuran 3 give num 5 and Nomor_Angsuran 7,
            ' dated realization plus 7 months.
            Nomor_Angsuran = num + (Jumlah_Angsuran - 1)
            Tanggal_Angsuran = DateAdd(DateInterval.Month, Nomor_Angsuran, dtRealisasi.Value.Date)
        Else
            ' Arrears left unpaid: the number stays at the current highest, so with highest 4 it
            ' is 4, dated realization plus 4 months.
            Nomor_Angsuran = num - 1
            Tanggal_Angsuran = DateAdd(DateInterval.Month, Nomor_Angsuran, dtRealisasi.Value.Date)
        End If
    End Sub

    ''' <summary>
    ''' Inserts the extension row by position, without a column list, so the 17 values must match
    ''' the table's column order. Amount boxes hold "###,##0" text, and Convert.ToDecimal parses it
    ''' in the current culture. Any failure clears Perpanjang_Tersimpan.
    ''' </summary>
    Sub INSERT_Perpanjang()
        Dim cmd As New SqlCommand
        Try
            With cmd
                .Connection = CONN.Open
                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                .Parameters.AddWithValue("@Tgl_Trx", dtTanggal.Value.Date)
                .Parameters.AddWithValue("@JW", Convert.ToDecimal(txtJW.Text))
                .Parameters.AddWithValue("@Saldo_Lalu", Convert.ToDecimal(txtSisa.Text))
                .Parameters.AddWithValue("@Administrasi", If(txtAdm.Text = "", 0D, Convert.ToDecimal(txtAdm.Text)))
                .Parameters.AddWithValue("@Tagihan", Convert.ToDecimal(txtTagihan.Text))
                .Parameters.AddWithValue("@Cash", Convert.ToDecimal(txtCash.Text))
                .Parameters.AddWithValue("@Piutang", Convert.ToDecimal(txtPiutang.Text))
                .Parameters.AddWithValue("@Saldo", Convert.ToDecimal(txtSaldo.Text))
                .Parameters.AddWithValue("@PB_Head", PB_Head.Text)
                .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
                .Parameters.AddWithValue("@User_ID", User_ID)
                .Parameters.AddWithValue("@T_Bunga", Convert.ToDecimal(txtTunggakanBunga.Text))
                .Parameters.AddWithValue("@T_Denda", Convert.ToDecimal(txtTunggakanDenda.Text))
                .Parameters.AddWithValue("@T_Lalu", Convert.ToDecimal(txtTunggakanLalu.Text))
                .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)
                .CommandText = "INSERT INTO Piutang_B_Perpanjang VALUES(@No_Trx,@No_Rek,@Tgl_Trx,@JW,@Saldo_Lalu,@Administrasi,@Tagihan,@Cash,@Piutang,@Saldo,@PB_Head,@Jurnal_ID,@User_ID,@T_Bunga,@T_Denda,@T_Lalu,@Kas_ID)"
                .ExecuteNonQuery()
                Perpanjang_Tersimpan = True
            End With
        Catch ex As Exception
            Perpanjang_Tersimpan = False
            MsgBox("ERROR INSERT Perpanjangan " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the header row reserved by INS_NUM_PB. Pokok is the unpaid part of the bill, negated.
    ''' Bunga is arrears interest plus the earlier shortfall. Denda is the fine plus the admin fee.
    ''' Jumlah is the cash received.
    ''' </summary>
    Sub INSERT_PB_Header()
        Dim cmd As New SqlCommand
        Try
            With cmd
                .Connection = CONN.Open
                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", PB_Head.Text)
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                .Parameters.AddWithValue("@No_Angsuran", Nomor_Angsuran)
                .Parameters.AddWithValue("@Tgl_Bayar", dtTanggal.Value.Date)
                ' Arrears paid: the installment date is the transaction date. Arrears left unpaid:
                ' it is the date computed by GET_NO_Angsuran.
                If chkTunggakan.Checked = False Then
                    .Parameters.AddWithValue("@Tgl_Angsuran", dtTanggal.Value.Date)
                Else
                    .Parameters.AddWithValue("@Tgl_Angsuran", Tanggal_Angsuran)
                End If
                .Parameters.AddWithValue("@Pokok", Convert.ToDecimal(txtPiutang.Text) * -1)
                .Parameters.AddWithValue("@Bunga", Convert.ToDecimal(txtTunggakanBunga.Text) + Convert.ToDecimal(txtTunggakanLalu.Text))
                .Parameters.AddWithValue("@Denda", Convert.ToDecimal(txtTunggakanDenda.Text) + If(txtAdm.Text = "", 0D, Convert.ToDecimal(txtAdm.Text)))
                .Parameters.AddWithValue("@Jumlah", Convert.ToDecimal(txtCash.Text))
                .Parameters.AddWithValue("@Jurnal_ID", "Auto")
                .Parameters.AddWithValue("@Keterangan", ("Perpanjangan " & Jumlah_Angsuran & " X Angsuran"))
                .Parameters.AddWithValue("@User_ID", User_ID & "")
                .CommandText = "UPDATE PIUTANG_B_Header SET No_Trx=@No_Trx,No_Rek=@No_Rek,No_Angsuran=@No_Angsuran,Tgl_Bayar=@Tgl_Bayar,Tgl_Angsuran=@Tgl_Angsuran,Pokok=@Pokok,Bunga=@Bunga,Denda=@Denda,Jumlah=@Jumlah,Jurnal_ID=@Jurnal_ID, Keterangan=@Keterangan, User_ID=@User_ID WHERE No_Trx=@No_Trx"
                .ExecuteNonQuery()
            End With
        Catch ex As Exception
            MsgBox("ERROR Insert PB_Head " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Called on close. After a save, FIRST_LOAD has already put a fresh number in txtNo_Trx that
    ''' has no row yet, so the saved extension is not touched.
    ''' </summary>
    Sub DELETE_Perpanjang()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "DELETE From PIUTANG_B_Perpanjang Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
        End With
        Try
            cmd.ExecuteNonQuery()
            CONN.Close()
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Called on close. It removes the header row currently reserved in PB_Head; after a save that
    ''' is the new reservation made by FIRST_LOAD, not the saved header.
    ''' </summary>
    Sub DELETE_PB_Head()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "DELETE From PIUTANG_B_Header Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", PB_Head.Text)
        End With
        Try
            cmd.ExecuteNonQuery()
            CONN.Close()
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    Sub GET_NUM_JURNAL()
        txtJurnal_ID.Text = "Auto"
    End Sub

    ''' <summary>
    ''' Fills the receipt's parameters in cryRpt. Each block looks up a parameter by name, adds one
    ''' discrete value and applies it, so every name used here must exist in the loaded report.
    ''' GET_System runs first to supply Dalsatro, Alamat and Telpon.
    ''' </summary>
    Sub GET_PARAMETER()
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        GET_System()
        'Dalsatro
        crParameterFieldLocation = crParameterFieldDefinitions("Dalsatro")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Dalsatro
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'Alamat
        crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'Telpon
        crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        'No_Rek
        crParameterFieldLocation = crParameterFieldDefinitions("No_Rek")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtNo_Rek.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'Nama
        crParameterFieldLocation = crParameterFieldDefinitions("Nama")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtNama.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'Jumlah_Pinjaman
        crParameterFieldLocation = crParameterFieldDefinitions("Jumlah_Pinjaman")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtPinjaman.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'Sisa Pinjaman
        crParameterFieldLocation = crParameterFieldDefinitions("Saldo_Lalu")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtSisa.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'No_Trx
        crParameterFieldLocation = crParameterFieldDefinitions("No_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        ' The report's No_Trx parameter gets the header number, not the extension number in
        ' txtNo_Trx.
        crParameterDiscreteValue.Value = PB_Head.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'Tgl_Trx
        crParameterFieldLocation = crParameterFieldDefinitions("Tgl_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = dtTanggal.Value
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'Tgl_Angsuran
        crParameterFieldLocation = crParameterFieldDefinitions("Tgl_Angsuran")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Tanggal_Angsuran
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'Pokok
        crParameterFieldLocation = crParameterFieldDefinitions("Pokok")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtPiutang.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'Bunga
        crParameterFieldLocation = crParameterFieldDefinitions("Bunga")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        ' Matches the Bunga stored by INSERT_PB_Header: arrears interest plus the earlier
        ' shortfall.
        crParameterDiscreteValue.Value = Convert.ToDecimal(txtTunggakanBunga.Text) + Convert.ToDecimal(txtTunggakanLalu.Text)
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'Denda
        crParameterFieldLocation = crParameterFieldDefinitions("Denda")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtTunggakanDenda.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'Adm
        crParameterFieldLocation = crParameterFieldDefinitions("Adm")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtAdm.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'Jumlah
        crParameterFieldLocation = crParameterFieldDefinitions("Jumlah")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtTagihan.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'Cash
        crParameterFieldLocation = crParameterFieldDefinitions("Cash")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtCash.Text
        ' Bilangan is set here from the cash amount and passed later as the Terbilang parameter,
        ' so this block must stay before that one.
        Bilangan = Fungsi.Terbilang(CDec(Convert.ToDecimal(txtCash.Text))) & " Rupiah"
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'Saldo
        crParameterFieldLocation = crParameterFieldDefinitions("Saldo")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtSaldo.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'JW
        crParameterFieldLocation = crParameterFieldDefinitions("JW")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtJW.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'JT
        crParameterFieldLocation = crParameterFieldDefinitions("JT")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = dtJT_New.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'Jurnal_ID
        crParameterFieldLocation = crParameterFieldDefinitions("Jurnal_ID")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtJurnal_ID.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'Terbilang
        crParameterFieldLocation = crParameterFieldDefinitions("Terbilang")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Bilangan
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub

    ''' <summary>
    ''' Reads the System table into Dalsatro, Alamat and Telpon. With several rows, the last one
    ''' read wins. An exception while reading sets all three to "-".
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
    ''' On Enter with an empty box it opens the search list. Otherwise CEK_Rekening must run before
    ''' CEK_Nasabah, because the latter reads txtNo_ID and dtRealisasi that the former fills. With
    ''' AutoNum on, the entry is left-padded with zeros to eight characters, for example "123"
    ''' becomes "00000123". F5 also opens the search.
    ''' </summary>
    Private Sub txtNo_Rek_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                btnCari.PerformClick()
            Else
                If My.Settings.AutoNum = True Then
                    txtNo_Rek.Text = txtNo_Rek.Text.ToString.PadLeft(8, "0"c)
                End If
                CEK_Rekening()
                CEK_Nasabah()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Removes the rows tied to the numbers now on screen, which releases the header reservation
    ''' that has not been used.
    ''' </summary>
    Private Sub PB_Perpanjang_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        DELETE_Perpanjang()
        DELETE_PB_Head()
    End Sub

    Private Sub PB_Perpanjang_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        FIRST_LOAD()
    End Sub

    ''' <summary>
    ''' An empty added term is ignored; otherwise it computes the new due date and moves on to the
    ''' admin fee.
    ''' </summary>
    Private Sub txtJW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJW.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtJW.Text = "" Then
                Exit Sub
            Else
                HITUNG_JT()
                txtAdm.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Printing, when chosen, happens before saving, so a printed receipt does not show that the
    ''' rows were stored. If the extension insert fails, the header update and the reset are
    ''' skipped. After a successful save the form clears and FIRST_LOAD reserves fresh numbers for
    ''' the next entry.
    ''' </summary>
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click

        'Cetak Nota
        Msg = MsgBox("Print Bukti?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore)
        If Msg = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        If Msg = MsgBoxResult.Yes Then
            ReportType = "Nota Piutang"
            GET_System()
            Select Case ReportType
                Case Is = "Nota Piutang"
                    cryRpt.Close()
                    cryRpt.Load(Application.StartupPath & "\Report\rptPB_Nota_Perpanjang.rpt")
                    GET_PARAMETER()
                    CrDBLogin()
                    CR.ReportSource = cryRpt
                    cryRpt.PrintToPrinter(1, False, 1, 0)
                Case Else
            End Select
        End If

        INSERT_Perpanjang()
        If Not Perpanjang_Tersimpan Then Exit Sub
        INSERT_PB_Header()
        LOG("Insert", "Perpanjangan Kredit", txtNo_Trx.Text, txtPiutang.Text, txtNo_Rek.Text & "Tambah JW:" & txtJW2.Text)
        CLEAR_Text()
        btnSimpan.Enabled = False
        btnBatal.Enabled = False
        txtNo_Rek.Enabled = True
        txtNo_Rek.Select()
        Status = "New"
        FIRST_LOAD()
    End Sub

    ''' <summary>
    ''' Clears the entry but keeps the current numbers, so the same reserved header row is reused
    ''' for the next entry.
    ''' </summary>
    Private Sub btnBatal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        CLEAR_Text()
        btnSimpan.Enabled = False
        btnBatal.Enabled = False
        Status = "New"
        Posted = False
    End Sub

    ''' <summary>
    ''' Opens the account list with Status_Form set so that the list knows which form called it; it
    ''' is made an MDI child unless Mode is "Basic".
    ''' </summary>
    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        With PB_Nasabah_List
            .Status_Form = "From Perpanjang"
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Bill = admin fee + total arrears. For example, 5,000 + 120,000 gives 125,000. An empty fee
    ''' counts as 0.
    ''' </summary>
    Private Sub txtAdm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAdm.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtAdm.Text = "" Then
                txtAdm.Text = 0
            Else
                txtAdm.Text = Format(CDec(txtAdm.Text), "###,##0")
            End If
            txtTagihan.Text = Format(Convert.ToDecimal(txtAdm.Text) + Convert.ToDecimal(txtTunggakanTotal.Text), "###,##0")
            txtCash.Select()
        End If
    End Sub

    ''' <summary>
    ''' Unpaid part = bill - cash, and new balance = outstanding balance + unpaid part. For example,
    ''' a bill of 125,000 with 100,000 cash leaves 25,000, and a balance of 2,000,000 becomes
    ''' 2,025,000. This is the only place that enables Save.
    ''' </summary>
    Private Sub txtCash_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCash.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCash.Text = "" Then
                txtCash.Text = 0
            Else
                txtCash.Text = Format(CDec(txtCash.Text), "###,##0")
            End If
            txtPiutang.Text = Format(Convert.ToDecimal(txtTagihan.Text) - Convert.ToDecimal(txtCash.Text), "###,##0")
            txtSaldo.Text = Format(Convert.ToDecimal(txtSisa.Text) + Convert.ToDecimal(txtPiutang.Text), "###,##0")
            btnSimpan.Enabled = True
            btnBatal.Enabled = True
            btnSimpan.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Points Sumber at the receipt report file and hands it to Edit_layout.
    ''' </summary>
    Private Sub btnLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLayout.Click
        Sumber = Application.StartupPath & "\Report\rptPB_Nota_Perpanjang.rpt"
        Edit_layout()
    End Sub

    ''' <summary>
    ''' Recomputes the arrears total from the three boxes, counting empty or unparsable text as 0,
    ''' and resets the bill to that total without the admin fee. Save is disabled, so the admin and
    ''' cash steps have to be run again before saving. Each call writes a log entry.
    ''' </summary>
    Sub HITUNG_MANUAL_TUNGGAKAN()
        Dim T, D, L, All As Double
        T = 0
        D = 0
        L = 0
        All = 0
        If txtTunggakanBunga.Text = "" Then
            T = 0
        Else
            Double.TryParse(txtTunggakanBunga.Text, T)
        End If

        If txtTunggakanDenda.Text = "" Then
            D = 0
        Else
            Double.TryParse(txtTunggakanDenda.Text, D)
        End If

        If txtTunggakanLalu.Text = "" Then
            L = 0
        Else
            Double.TryParse(txtTunggakanLalu.Text, L)
        End If

        All = T + D + L
        txtTunggakanTotal.Text = Format(CDec(All), "###,##0")
        txtTagihan.Text = Format(CDec(All), "###,##0")
        btnSimpan.Enabled = False
        LOG("Edit", "Perpanjangan Kredit", txtNo_Rek.Text, 0, "Tunggakan sebelumnya dirubah")
    End Sub

    Private Sub txtTunggakanBunga_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTunggakanBunga.TextChanged
        HITUNG_MANUAL_TUNGGAKAN()
    End Sub

    Private Sub txtTunggakanDenda_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTunggakanDenda.TextChanged
        HITUNG_MANUAL_TUNGGAKAN()
    End Sub

    Private Sub txtTunggakanLalu_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTunggakanLalu.TextChanged
        HITUNG_MANUAL_TUNGGAKAN()
    End Sub

    ''' <summary>
    ''' Checked: the arrears are zeroed and locked, and the installment number is recomputed for the
    ''' unpaid case. Unchecked: the number is recomputed and the arrears are reloaded from the
    ''' database.
    ''' </summary>
    Private Sub chkTunggakan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTunggakan.CheckedChanged
        If chkTunggakan.Checked = True Then
            txtTunggakanBunga.Text = 0
            txtTunggakanDenda.Text = 0
            txtTunggakanLalu.Text = 0
            txtTunggakanBunga.Enabled = False
            txtTunggakanDenda.Enabled = False
            txtTunggakanLalu.Enabled = False
            GET_NO_Angsuran()
            HITUNG_MANUAL_TUNGGAKAN()
        Else
            GET_NO_Angsuran()
            CEK_Tunggakan()
            txtTunggakanBunga.Enabled = True
            txtTunggakanDenda.Enabled = True
            txtTunggakanLalu.Enabled = True
        End If
    End Sub
End Class
