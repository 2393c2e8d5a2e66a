' Records transactions against an account held in KRK_Transaksi: it reserves transaction numbers,
' loads the account and its customer, works out accrued interest and the new balance, then writes,
' prints and announces the entry. When a new entry starts, FIRST_LOAD inserts two bare rows, one
' for the main transaction and one for a possible interest posting. Saving later fills those rows
' by number with UPDATE, and cancelling or closing deletes them. Form-level fields carry values
' between steps: Normal_Post, Saldo_Lalu, Saldo, SBunga, No_Trx_B and TelegramID are set by the
' lookup and calculation methods and read by the save, print and message steps. The order matters:
' Read_Normal_Post runs before each balance calculation, and the first click on save goes through
' Otorisasi before SIMPAN runs.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class KRK_Transaksi
    ''' <summary>
    ''' Set back to False by FIRST_LOAD. While it is False, btnSimpan_Click only calls Otorisasi,
    ''' which can set it and click save again.
    ''' </summary>
    Public Autorizhed As Boolean
    ''' <summary>
    ''' "New" means FIRST_LOAD has reserved placeholder rows, which closing or cancelling deletes.
    ''' Any other value sends FIRST_LOAD to the Editing check instead.
    ''' </summary>
    Public Status As String
    Private Saldo_Lalu As Double
    ''' <summary>
    ''' Both are set by HITUNG_Saldo. Saldo is also passed to the printed report.
    ''' </summary>
    Private Nominal, Saldo As Double
    ''' <summary>
    ''' Holds "Debet" or "Kredit", as read by Read_Normal_Post for the selected type. It decides
    ''' whether the nominal raises or lowers the balance, and which column UPDATE_Transaksi fills.
    ''' </summary>
    Private Normal_Post As String
    Private P_Penalti As Double
    Dim Penalti As Single = 0
    Private TotalBunga As Double = 0
    Private AdaTransaksi As Boolean
    Dim Adapemindahan As Boolean
    ''' <summary>
    ''' Day count of the current month: the days between the two helper dates plus one. For example,
    ''' if the helpers return the 1st and the 30th, the difference is 29 and the result is 30. It is
    ''' computed once, when the form is created, and divides the percentage rates in GET_Bunga.
    ''' </summary>
    Dim Total_Hari As Integer = DateDiff(DateInterval.Day, GetFirstDayOfMonth(GetLastDayOfMonth(Date.Today.Date)), GetLastDayOfMonth(Date.Today.Date)) + 1
    ''' <summary>
    ''' GET_Bunga sets "BR" for positive interest and "BG" for negative interest. It keeps its
    ''' earlier value when the interest is zero, so UPDATE_Transaksi_Bunga runs only when txtBunga
    ''' is non-zero.
    ''' </summary>
    Dim SBunga As String
    Dim Bunga As Double
    ''' <summary>
    ''' Second reserved transaction number; it receives the interest row. It is filled by GET_NUM_B
    ''' and used by the update and delete of that row.
    ''' </summary>
    Dim No_Trx_B As String
    Dim Jumlah_Hari As Integer
    Dim Jumlah As Double
    Dim Jumlah_Giro As Double
    Dim JID As String
    Dim Saldo_Bunga As Double
    Dim Tgl_Trx As Date
    Dim Suku_Bunga As Decimal
    Dim Bunga_Giro As Decimal
    Dim cmdKRK_Transaksi_ As SqlCommand
    Dim daKRK_Transaksi_ As SqlDataAdapter
    Dim drKRK_Transaksi_ As SqlDataReader
    Dim dsKRK_Transaksi_ As New DataSet
    Dim dtKRK_Transaksi_ As New DataTable
    Dim dvKRK_Transaksi_ As DataView

    Dim cmdKRK_Jenis_Trx As SqlCommand
    Dim daKRK_Jenis_Trx As SqlDataAdapter
    Dim drKRK_Jenis_Trx As SqlDataReader
    Dim dsKRK_Jenis_Trx As New DataSet
    Dim dtKRK_Jenis_Trx As New DataTable
    Dim dvKRK_Jenis_Trx As DataView

    ''' <summary>
    ''' Filled by CEK_Nasabah and passed to SMS after saving. It falls back to an empty string when
    ''' the column cannot be read.
    ''' </summary>
    Dim TelegramID As String

    ''' <summary>
    ''' In New mode, binds the transaction types, then reserves two numbers in a fixed order: read
    ''' max, insert main, read max again, insert interest. The second read sees the row just
    ''' inserted, so if today's highest suffix is 0007, the main entry gets 0008 and the interest
    ''' entry gets 0009.
    ''' </summary>
    Sub FIRST_LOAD()
        If Status = "New" Then
            SELECT_KRK_Jenis_Trx()
            With cboJenisTrx
                .DataSource = dsKRK_Jenis_Trx.Tables("MDT_KRK_Jenis_Trx")
                .DisplayMember = "Jenis"
                .ValueMember = "Kode"
            End With
            GET_NUM()
            GET_NUM_JURNAL()
            INS_NUM()
            GET_NUM_B()
            INS_NUM_B()
            ' Selecting the first type happens after binding, so the combo has items to select.
            cboJenisTrx.SelectedIndex = 0
            btnSimpan.Text = "Save"
        Else
            ' Editing decides whether an existing entry may be changed; otherwise the inputs are
            ' locked.
            If Editing Then
                Enable_Content()
            Else
                MsgBox("Anda Tidak Dapat Melakukan Perubahan Terhadap Data Ini. ", vbExclamation)
                Disable_Content()
            End If
        End If
        Autorizhed = False
        txtNo_Rek.Select()
    End Sub

    ''' <summary>
    ''' Builds the next number as KodeCabang &amp; IDKomputer &amp; yyMMdd &amp; a 4-digit counter.
    ''' The counter comes from the highest existing number with today's prefix.
    ''' </summary>
    Sub GET_NUM()
        Dim A As Integer
        Dim X As String
        Dim Y As Integer
        Dim Z As String
        Dim CMDI As New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM KRK_Transaksi WHERE No_Trx LIKE @Prefix + '%'", CONN.Open)
        CMDI.Parameters.AddWithValue("@Prefix", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd"))
        Dim Obj = CMDI.ExecuteScalar
        ' MAX over no matching rows returns NULL, so the first number of the day starts at 1.
        If Obj Is DBNull.Value Then
            Y = 1
            Z = 1
        Else
            ' Removes the first eight characters and converts the rest to an integer. This only
            ' isolates the counter when branch code plus computer ID are 2 characters, since the
            ' date part is 6.
            Y = Obj.Remove(0, 8)
            Y = Y + 1
            Z = Y.ToString
        End If
        ' Pads the counter to four digits: 12 has length 2, so X = "00" and the suffix is "0012".
        ' A counter of five or more digits matches no branch, and X stays Nothing, so no padding
        ' is added.
        A = Z.Length
        If A = 1 Then
            X = "000"
        ElseIf A = 2 Then
            X = "00"
        ElseIf A = 3 Then
            X = "0"
        ElseIf A = 4 Then
            X = ""
        End If
        Z = My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Date.Today, "yyMMdd") & X & Y.ToString
        txtNo_Trx.Text = Z
        CONN.Close()
    End Sub

    ''' <summary>
    ''' The bare row carries only No_Trx and Kas_ID. UPDATE_Transaksi fills the remaining columns
    ''' later by matching No_Trx. On failure, only a message is shown and txtNo_Trx keeps the
    ''' number.
    ''' </summary>
    Sub INS_NUM() 'Insert Nomor Transaksi Ke Database Untuk Menghindari Duplikasi
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "Insert Into KRK_Transaksi (No_Trx,Kas_ID) VALUES(@No_Trx,@Kas_ID)"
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
    ''' Same numbering scheme as GET_NUM, but the result goes to No_Trx_B. It yields a different
    ''' number only because INS_NUM has already inserted the main row.
    ''' </summary>
    Sub GET_NUM_B()
        Dim A As Integer
        Dim X As String
        Dim Y As Integer
        Dim Z As String
        Dim CMDI As New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM KRK_Transaksi WHERE No_Trx LIKE @Prefix + '%'", CONN.Open)
        CMDI.Parameters.AddWithValue("@Prefix", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd"))
        Dim Obj = CMDI.ExecuteScalar
        If Obj Is DBNull.Value Then
            Y = 1
            Z = 1
        Else
            Y = Obj.Remove(0, 8)
            Y = Y + 1
            Z = Y.ToString
        End If
        A = Z.Length
        If A = 1 Then
            X = "000"
        ElseIf A = 2 Then
            X = "00"
        ElseIf A = 3 Then
            X = "0"
        ElseIf A = 4 Then
            X = ""
        End If
        Z = My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Date.Today, "yyMMdd") & X & Y.ToString
        No_Trx_B = Z
        CONN.Close()
    End Sub

    Sub INS_NUM_B() 'Insert Nomor Transaksi Ke Database Untuk Menghindari Duplikasi
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "Insert Into KRK_Transaksi (No_Trx,Kas_ID) VALUES(@No_Trx,@Kas_ID)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", No_Trx_B)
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
    ''' Loads only the types with codes 1001, 2001 and 2002. Clearing the DataSet first stops
    ''' repeated FIRST_LOAD calls from stacking duplicate rows.
    ''' </summary>
    Sub SELECT_KRK_Jenis_Trx()
        Try
            cmdKRK_Jenis_Trx = New SqlCommand
            cmdKRK_Jenis_Trx.Connection = CONN.Open
            cmdKRK_Jenis_Trx.CommandType = CommandType.Text
            cmdKRK_Jenis_Trx.CommandText = "Select * From KRK_Jenis_Trx WHERE Kode='1001' OR Kode='2001' OR Kode='2002'"
            daKRK_Jenis_Trx = New SqlDataAdapter(cmdKRK_Jenis_Trx)
            dsKRK_Jenis_Trx.Clear()
            daKRK_Jenis_Trx.Fill(dsKRK_Jenis_Trx, "MDT_KRK_Jenis_Trx")
            CONN.Close()
            dtKRK_Jenis_Trx = dsKRK_Jenis_Trx.Tables("MDT_KRK_Jenis_Trx")
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the customer fields from TBLNasabah using txtNo_ID. That field is set by CEK_Rekening,
    ''' so this must run after it.
    ''' </summary>
    Sub CEK_Nasabah()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM TBLNasabah WHERE No_ID=@No_ID"
            .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)

            Try
                Reader = cmd.ExecuteReader()
                If Reader.Read = True Then
                    txtNo_Identitas.Text = Reader.Item("No_Identitas").ToString()
                    txtNama.Text = Reader.Item("Nama_Nasabah").ToString()
                    txtAlamat.Text = Reader.Item("Alamat").ToString()
                    txtKota.Text = Reader.Item("Kota").ToString()
                    txtProv.Text = Reader.Item("Provinsi").ToString()
                    txtPekerjaan.Text = Reader.Item("Pekerjaan").ToString()
                    txtPhone.Text = Reader.Item("Telephone").ToString()
                    txtTempat_L.Text = Reader.Item("TempatLahir").ToString()
                    txtTanggal_L.Text = If(IsDBNull(Reader.Item("TanggalLahir")), "", Reader.Item("TanggalLahir"))
                    txtAgama.Text = Reader.Item("Agama").ToString()
                    txtSex.Text = Reader.Item("Sex").ToString()
                    ' Own Try so that a missing or NULL TelegramID value gives an empty ID instead
                    ' of aborting the whole customer load.
                    Try
                        TelegramID = Reader.Item("TelegramID")
                    Catch ex As Exception
                        TelegramID = ""
                    End Try

                End If
                CONN.Close()
            Catch ex As Exception
                MsgBox("Error On CEK_Nasabah " & ex.Message, MsgBoxStyle.Critical)
                CONN.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Loads the account by txtNo_Rek. For an active account it fills the terms and then runs the
    ''' dependent steps. Inactive and unknown accounts only get a message.
    ''' </summary>
    Sub CEK_Rekening()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "Select * From KRK_Nasabah_Q Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)

            Try
                Reader = cmd.ExecuteReader()
                If Reader.Read Then
                    If Reader.Item("Aktif") = True Then
                        txtNo_ID.Text = Reader.Item("No_ID")
                        ' Rates are shown with two decimals. GET_Bunga parses these text boxes
                        ' back with CDec, so they must be filled before it runs.
                        txtBungaRC.Text = Format(CDec(Reader.Item("Suku_Bunga")), "###,##0.#0")
                        txtBunga_Giro.Text = Format(CDec(Reader.Item("Bunga_Giro")), "###,##0.#0")
                        dtTanggalBuka.Value = Reader.Item("Tgl_Buka")
                        txtJW.Text = Reader.Item("JW")
                        dtJT.Value = Reader.Item("JT")
                        txtLimit.Text = Format(CDec(Reader.Item("Limit")), "###,##0")
                        txtJaminan.Text = Reader.Item("Jaminan")
                        txtNo_PK.Text = Reader.Item("No_PK")
                        chkAktif.Checked = Reader.Item("Aktif")
                        ' The previous balance is taken from the account only for a new entry; an
                        ' edit keeps what is already shown.
                        If Status = "New" Then
                            txtSaldo_Lalu.Text = Format(CDec(Reader.Item("Saldo")), "###,##0")
                        End If
                        cboJenisTrx.Enabled = True
                        cboJenisTrx.Focus()
                        ' Order matters: history grid, then customer (needs txtNo_ID from above),
                        ' then the carry-over check, then interest (needs the rates filled above).
                        SELECT_KRK_Transaksi()
                        DG_KRK_Transaksi()
                        FORMAT_DG()
                        CEK_Nasabah()
                        CEK_Pemindahan_Saldo()
                        GET_Bunga()
                    Else
                        MsgBox("Nasabah Nonaktif. Masukkan kembali ID Nasabah, atau tekan F5 untuk mencari.", vbExclamation)
                    End If
                Else
                    MsgBox("Nasabah tidak ditemukan. Masukkan kembali ID Nasabah, atau tekan F5 untuk mencari.", vbExclamation)

                End If
            Catch ex As Exception
                MsgBox("Error On CEK_Rekening " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Reads Normal_Post for the selected type code. If no row matches, the previous value stays. A
    ''' Nothing SelectedValue is sent as an empty string.
    ''' </summary>
    Sub Read_Normal_Post()
        Dim cmd As New SqlCommand()
        With cmd
            .Connection = CONN.Open
            .CommandText = "Select (Normal_Post) From KRK_Jenis_Trx Where Kode=@Kode"
            .Parameters.AddWithValue("@Kode", If(cboJenisTrx.SelectedValue, ""))
        End With
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read = True Then
                Normal_Post = Reader.GetValue(0)
            End If
            CONN.Close()
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the new balance from the previous balance, the interest (only when the interest
    ''' box is checked) and the nominal, according to Normal_Post.
    ''' </summary>
    Sub HITUNG_Saldo()
        Read_Normal_Post()
        Saldo_Lalu = CDbl(txtSaldo_Lalu.Text)
        If cboJenisTrx.Text <> "Penutupan" Then
            If txtNominal.Text = "" Then
                ' Writing to txtNominal raises TextChanged, which calls this method again. With 0
                ' it produces the same result.
                txtNominal.Text = 0
            End If
        End If
        If txtNominal.Text <> "" Then
            Nominal = CDbl(txtNominal.Text)
        Else
            Nominal = 0
        End If
        ' This local variable shadows the form field Bunga set by GET_Bunga; only the text box
        ' value is used here.
        Dim Bunga As Double
        If chkKRK_Bunga_Trx.Checked = True Then
            Bunga = txtBunga.Text
        Else
            Bunga = 0
        End If
        ' A debit raises the balance and is capped at txtLimit. For example, with previous
        ' 9,000,000, interest 50,000, nominal 2,000,000 and limit 10,000,000, the sum 11,050,000
        ' exceeds the limit. The nominal is cut to 950,000 and the balance to 10,000,000.
        If Normal_Post = "Debet" Then
            txtNominal.ForeColor = Color.Red
            Saldo = Saldo_Lalu + Bunga + Nominal
            If Saldo > CDec(txtLimit.Text) Then
                MsgBox("Saldo Sudah Mencapai Limit. Transaksi Tidak Dapat Dilanjutkan.", vbCritical)
                Nominal = CDec(txtLimit.Text) - Bunga - Saldo_Lalu
                ' This assignment re-enters HITUNG_Saldo through TextChanged with the reduced
                ' nominal, which then lands exactly on the limit.
                txtNominal.Text = Nominal
                Saldo = CDec(txtLimit.Text)
                txtSaldo.Text = Format(CDec(Saldo), "###,##0")
            End If
        ElseIf Normal_Post = "Kredit" Then
            txtNominal.ForeColor = Color.Blue
            Saldo = Saldo_Lalu + Bunga - Nominal
        End If
        txtSaldo.Text = Format(CDec(Saldo), "###,##0")
    End Sub

    ''' <summary>
    ''' Completes the reserved main row, found by No_Trx. Jam stores the time as HHmmssfff so that
    ''' entries on the same date sort by time in SELECT_KRK_Transaksi and GET_Bunga.
    ''' </summary>
    Sub UPDATE_Transaksi()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .Parameters.AddWithValue("@Tgl_Trx", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Kode_Trx", cboJenisTrx.SelectedValue)
            ' Only one of Debet and Kredit gets the nominal; the other is written as 0.
            If Normal_Post = "Debet" Then
                .Parameters.AddWithValue("@Debet", CDec(txtNominal.Text))
                .Parameters.AddWithValue("@Kredit", 0)
            ElseIf Normal_Post = "Kredit" Then
                .Parameters.AddWithValue("@Debet", 0)
                .Parameters.AddWithValue("@Kredit", CDec(txtNominal.Text))
            End If
            .Parameters.AddWithValue("@Saldo", CDec(txtSaldo.Text))
            .Parameters.AddWithValue("@Keterangan", txtKeterangan.Text)
            .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
            .Parameters.AddWithValue("@User_ID", User_ID)
            .Parameters.AddWithValue("@Jam", Format(Now, "HHmmssfff"))
            .CommandText = "UPDATE KRK_Transaksi SET No_Trx=@No_Trx,No_Rek=@No_Rek,Tgl_Trx=@Tgl_Trx,Kode_Trx=@Kode_trx,Debet=@Debet,Kredit=@Kredit,Saldo=@Saldo,Keterangan=@Keterangan,Jurnal_ID=@Jurnal_ID,User_ID=@User_ID,Jam=@Jam WHERE No_Trx=@No_Trx"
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
    ''' Completes the reserved interest row. BR posts code 4001 as a debit. BG posts code 5001 as a
    ''' credit, with the negative interest turned positive. The stored balance is the previous
    ''' balance plus the signed interest; for example, -1,000,000 and interest -5,000 give a credit
    ''' of 5,000 and a balance of -1,005,000.
    ''' </summary>
    Sub UPDATE_Transaksi_Bunga()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", No_Trx_B)
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .Parameters.AddWithValue("@Tgl_Trx", dtTanggal.Value.Date)
            If SBunga = "BR" Then
                .Parameters.AddWithValue("@Kode_Trx", "4001")
                .Parameters.AddWithValue("@Debet", CDec(txtBunga.Text))
                .Parameters.AddWithValue("@Kredit", 0)
                .Parameters.AddWithValue("@Keterangan", "Bunga RC")
            ElseIf SBunga = "BG" Then
                .Parameters.AddWithValue("@Kode_Trx", "5001")
                .Parameters.AddWithValue("@Debet", 0)
                .Parameters.AddWithValue("@Kredit", CDec(txtBunga.Text) * -1)
                .Parameters.AddWithValue("@Keterangan", "Bunga Giro")
            End If
            .Parameters.AddWithValue("@Saldo", CDec(txtSaldo_Lalu.Text) + CDec(txtBunga.Text))
            .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
            .Parameters.AddWithValue("@User_ID", User_ID)
            .Parameters.AddWithValue("@Jam", Format(Now, "HHmmssfff"))
            .CommandText = "UPDATE KRK_Transaksi SET No_Trx=@No_Trx,No_Rek=@No_Rek,Tgl_Trx=@Tgl_Trx,Kode_Trx=@Kode_trx,Debet=@Debet,Kredit=@Kredit,Saldo=@Saldo,Keterangan=@Keterangan,Jurnal_ID=@Jurnal_ID,User_ID=@User_ID,Jam=@Jam WHERE No_Trx=@No_Trx"
        End With
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the interest row before the main row, or deletes its reservation when there is no
    ''' interest, so no bare placeholder remains. A closing entry also marks the account inactive.
    ''' </summary>
    Sub SIMPAN()
        If (CDec(txtBunga.Text) <> 0) And chkKRK_Bunga_Trx.Checked = True Then
            UPDATE_Transaksi_Bunga()
            ' The pause makes the main row's Jam value later than the interest row's, so ordering
            ' by Tgl_Trx and Jam puts the interest first.
            System.Threading.Thread.Sleep(50)
        Else
            DELETE_Transaksi_Bunga()
        End If
        UPDATE_Transaksi()
        If cboJenisTrx.Text = "Penutupan" Then
            Dim cmd As New SqlCommand
            With cmd
                .Connection = CONN.Open
                .CommandText = "UPDATE KRK_Nasabah SET Aktif=0 WHERE No_Rek=@No_Rek"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            End With
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox("ERROR ON SET INACTIVE " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Resets every field for the next entry. The numeric boxes get 0 rather than empty text,
    ''' because HITUNG_Saldo, run through TextChanged, parses them with CDbl and CDec.
    ''' </summary>
    Public Sub CLEAR_Text()
        txtNo_Trx.Text = ""
        txtJurnal_ID.Text = ""
        dtTanggal.Text = ""
        dtTanggal.Value = Date.Today.Date
        txtNo_Rek.Text = ""
        txtSaldo_Lalu.Text = 0
        cboJenisTrx.SelectedIndex = 0
        txtNominal.Text = 0
        txtSaldo.Text = 0
        txtKeterangan.Text = ""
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
        txtBungaRC.Text = ""
        txtBunga_Giro.Text = ""
        dtTanggalBuka.Value = Date.Today.Date
        txtJW.Text = ""
        dtJT.Value = Date.Today.Date
        txtLimit.Text = 0
        txtJaminan.Text = 0
        txtNo_PK.Text = ""
        chkAktif.Checked = True
        txtBunga.Text = 0
    End Sub

    ''' <summary>
    ''' Deletes the row with the number shown in txtNo_Trx. It is used to discard the reserved main
    ''' row.
    ''' </summary>
    Sub DELETE_Transaksi()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "DELETE From KRK_Transaksi Where No_Trx=@No_Trx"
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
    ''' Deletes the reserved interest row. It is called when saving without interest and when an
    ''' unsaved entry is discarded.
    ''' </summary>
    Sub DELETE_Transaksi_Bunga()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "DELETE From KRK_Transaksi Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", If(No_Trx_B, ""))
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
    ''' Locks the inputs for entries that may not be edited.
    ''' </summary>
    Public Sub Disable_Content()
        dtTanggal.Enabled = False
        txtNo_Rek.Enabled = False
        cboJenisTrx.Enabled = False
        txtNominal.Enabled = False
    End Sub

    Public Sub Enable_Content()
        dtTanggal.Enabled = True
        txtNo_Rek.Enabled = True
        cboJenisTrx.Enabled = True
        txtNominal.Enabled = True
    End Sub

    ''' <summary>
    ''' Loads the whole history of the account, oldest first and ordered by date then time within a
    ''' day, into the grid's DataSet. Clearing the DataSet first replaces the previous account's
    ''' rows.
    ''' </summary>
    Sub SELECT_KRK_Transaksi()
        Try
            cmdKRK_Transaksi_ = New SqlCommand
            cmdKRK_Transaksi_.Connection = CONN.Open
            cmdKRK_Transaksi_.CommandType = CommandType.Text
            cmdKRK_Transaksi_.CommandText = "SELECT * FROM KRK_Transaksi WHERE No_Rek=@No_Rek ORDER BY Tgl_Trx,Jam"
            cmdKRK_Transaksi_.Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            daKRK_Transaksi_ = New SqlDataAdapter(cmdKRK_Transaksi_)
            dsKRK_Transaksi_.Clear()
            daKRK_Transaksi_.Fill(dsKRK_Transaksi_, "MDT_KRK_Transaksi_")
            CONN.Close()
            dtKRK_Transaksi_ = dsKRK_Transaksi_.Tables("MDT_KRK_Transaksi_")
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Binding through DefaultViewManager with DataMember lets the grid show the named table inside
    ''' the DataSet.
    ''' </summary>
    Sub DG_KRK_Transaksi()
        With DG
            .DataSource = dsKRK_Transaksi_.DefaultViewManager
            .DataMember = "MDT_KRK_Transaksi_"
        End With
    End Sub

    ''' <summary>
    ''' Formats columns by position, so it depends on the column order that SELECT * returns for
    ''' KRK_Transaksi. Columns 4 to 6 get right-aligned thousands formatting. Columns 7 and 8 are
    ''' sized twice, and the later widths win.
    ''' </summary>
    Sub FORMAT_DG()
        With DG
            .Columns(0).Width = 80
            .Columns(1).Width = 70
            .Columns(2).Width = 70
            .Columns(7).Width = 100
            .Columns(8).Width = 60
            With .Columns(3)
                .HeaderText = "COD"
                .Width = 40
            End With
            With .Columns(4)
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns(5)
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns(6)
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            .Columns(7).Width = 200
            .Columns(8).Width = 70
            .Columns(9).Width = 50
        End With
    End Sub

    ''' <summary>
    ''' Sets AdaTransaksi to True when the account has any code 1001 row in the current calendar
    ''' month. A read error counts as False.
    ''' </summary>
    Sub CEK_Transaksi_Bulanan()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM KRK_Transaksi WHERE Tgl_Trx Between @Dari AND @Sampai AND No_Rek=@No_Rek AND Kode_Trx='1001'"
            .Parameters.AddWithValue("@Dari", GetFirstDayOfMonth(Date.Today.Date))
            .Parameters.AddWithValue("@Sampai", GetLastDayOfMonth(Date.Today.Date))
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            Try
                Reader = .ExecuteReader
                If Reader.Read Then
                    AdaTransaksi = True
                Else
                    AdaTransaksi = False
                End If
            Catch ex As Exception
                MsgBox("ERROR READING Transaksi " & ex.Message, MsgBoxStyle.Critical)
                AdaTransaksi = False
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Looks for a code 1000 or 1002 row for the account in the month of dtTanggal, not today's
    ''' month. If there is none, the user must run the carry-over form or the entry is cancelled.
    ''' </summary>
    Sub CEK_Pemindahan_Saldo()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM KRK_Transaksi WHERE Tgl_Trx Between @Awal AND @Akhir AND (No_Rek=@No_Rek) AND (Kode_Trx='1000' OR Kode_Trx='1002')"
            .Parameters.AddWithValue("@Awal", GetFirstDayOfMonth(dtTanggal.Value.Date))
            .Parameters.AddWithValue("@Akhir", GetLastDayOfMonth(dtTanggal.Value.Date))
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            Try
                Reader = .ExecuteReader
                If Reader.Read Then
                    Adapemindahan = True
                Else
                    Adapemindahan = False
                End If
                If Adapemindahan = False Then
                    Msg = MsgBox("Pemindahan Saldo Bulan Lalu Belum Diproses. Proses Sekarang?", vbQuestion + vbYesNo)
                    If Msg = vbYes Then
                        With KRK_Pemindahan_Saldo
                            .MdiParent = MDI_Parent
                            .Show()
                            .Focus()
                        End With
                    Else
                        ' The cancel button is enabled first, because PerformClick raises no Click
                        ' on a disabled button.
                        btnBatal.Enabled = True
                        btnBatal.PerformClick()
                    End If
                End If
            Catch ex As Exception
                MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Computes interest accrued since the last interest or carry-over posting of this month, or
    ''' since the end of last month if there is none. The result goes into txtBunga, Bunga and
    ''' SBunga.
    ''' </summary>
    Sub GET_Bunga()
        Dim Tgl_Akhir As Date

        Try
            Dim cmd1 As New SqlCommand
            With cmd1
                .Connection = CONN.Open
                ' Finds the latest date of this month with an interest posting (4001, 5001) or a
                ' carry-over (1000); accrual restarts from that date.
                .CommandText = "SELECT MAX(Tgl_Trx) AS Max_Trx FROM KRK_Transaksi WHERE No_Rek=@No_Rek AND (Kode_Trx='4001' OR Kode_Trx='5001' OR Kode_Trx='1000') AND Tgl_Trx Between @Awal AND @Akhir"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                .Parameters.AddWithValue("@Awal", GetFirstDayOfMonth(Date.Today.Date))
                .Parameters.AddWithValue("@Akhir", GetLastDayOfMonth(Date.Today.Date))
                Reader = .ExecuteReader
                If Reader.Read Then
                    If Not IsDBNull(Reader.Item("Max_Trx")) Then
                        Tgl_Akhir = Reader.Item("Max_Trx")
                    Else
                        ' With no such posting, accrual starts from the last day of the previous
                        ' month.
                        Tgl_Akhir = GetFirstDayOfMonth(Date.Today.Date).AddDays(-1)
                    End If
                Else
                    Tgl_Akhir = GetFirstDayOfMonth(Date.Today.Date).AddDays(-1)
                End If
            End With
        Catch ex As Exception
            MsgBox("ERROR CEK Transaksi Bunga " & ex.Message, MsgBoxStyle.Critical)

        End Try

        Dim Tgl_ As Date
        Try

            cmdKRK_Bunga = New SqlCommand
            cmdKRK_Bunga.Connection = CONN.Open
            cmdKRK_Bunga.CommandType = CommandType.Text
            ' Rows come newest first, so each row's balance is charged from its own date up to the
            ' date of the next later row, and the newest row up to today.
            cmdKRK_Bunga.CommandText = "Select * From KRK_Transaksi Where No_Rek=@No_Rek AND Tgl_Trx Between @Dari AND @Sampai Order By Tgl_Trx DESC, Jam DESC"
            cmdKRK_Bunga.Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            cmdKRK_Bunga.Parameters.AddWithValue("@Dari", Tgl_Akhir)
            cmdKRK_Bunga.Parameters.AddWithValue("@Sampai", Date.Today.Date)
            daKRK_Bunga = New SqlDataAdapter(cmdKRK_Bunga)
            dsKRK_Bunga.Clear()
            daKRK_Bunga.Fill(dsKRK_Bunga, "MDT_KRK_Bunga")
            CONN.Close()
            dtKRK_Bunga = dsKRK_Bunga.Tables("MDT_KRK_Bunga")

            If dtKRK_Bunga.Rows.Count <= 0 Then
                Bunga = 0
                txtBunga.Text = 0
            Else
                Tgl_ = Date.Today.Date
                Jumlah = 0
                Jumlah_Giro = 0

                ' The percentage rate is spread over the days of the month. For example, 1.5 over
                ' 30 days gives 0.0005 per day.
                Suku_Bunga = CDec(txtBungaRC.Text) / Total_Hari / 100
                Bunga_Giro = CDec(txtBunga_Giro.Text) / Total_Hari / 100
                For Each drKRK_Bunga As DataRow In dtKRK_Bunga.Rows
                    Application.DoEvents()
                    Tgl_Trx = drKRK_Bunga.Item(2)
                    ' Rows on the same date give zero days, so only the latest row of each date,
                    ' the first in this descending order, adds interest.
                    Jumlah_Hari = DateDiff(DateInterval.Day, Tgl_Trx, Tgl_)
                    Saldo_Bunga = drKRK_Bunga.Item(6)
                    ' A balance of zero or more accrues the debit rate into Jumlah. A negative
                    ' balance accrues the giro rate into Jumlah_Giro, which stays negative. For
                    ' example, with today the 20th and balances 2,000,000 from the 15th and
                    ' 1,000,000 from the 10th at 0.0005, the total is 5,000 + 2,500 = 7,500.
                    If Saldo_Bunga >= 0 Then
                        Jumlah_Giro += 0
                        Jumlah += (Saldo_Bunga * Suku_Bunga * Jumlah_Hari)
                    Else
                        Jumlah += 0
                        Jumlah_Giro += (Saldo_Bunga * Bunga_Giro * Jumlah_Hari)
                    End If
                    Tgl_ = Tgl_Trx
                Next

                ' Rounds up to a multiple of Pembulatan. With 100, 7,420 becomes 7,500, but -1,234
                ' becomes -1,200, because Ceiling moves negative values toward zero.
                Jumlah = Math.Ceiling(Jumlah / My.Settings.Pembulatan) * My.Settings.Pembulatan
                Jumlah_Giro = Math.Ceiling(Jumlah_Giro / My.Settings.Pembulatan) * My.Settings.Pembulatan
                Bunga = Jumlah + Jumlah_Giro

                If Bunga > 0 Then
                    SBunga = "BR"
                ElseIf Bunga < 0 Then
                    SBunga = "BG"
                Else
                    Bunga = 0
                End If

                txtBunga.Text = Format(CDec(Bunga), "###,##0")
            End If
        Catch ex As Exception
            MsgBox("ERROR On GET Bunga " & vbNewLine & Err.Description)
            CONN.Close()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' "Auto" is written as Jurnal_ID when the entry is saved.
    ''' </summary>
    Sub GET_NUM_JURNAL()
        txtJurnal_ID.Text = "Auto"
    End Sub

    ''' <summary>
    ''' Sets each named parameter of the loaded report in the same four steps: look up the field,
    ''' take its current values, add a discrete value, apply. The report must already be loaded, and
    ''' each name must exist in it.
    ''' </summary>
    Sub GET_PARAMETER()
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        GET_System()

        crParameterFieldLocation = crParameterFieldDefinitions("Dalsatro")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Dalsatro
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("UserName")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Username
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("No_Rek")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtNo_Rek.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Nama")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtNama.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("No_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtNo_Trx.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Tgl_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = dtTanggal.Value
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Jenis")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = cboJenisTrx.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Saldo_Lalu")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        ' Saldo_Lalu and Saldo are the form fields from the last balance calculation, not the
        ' formatted text boxes.
        crParameterDiscreteValue.Value = Saldo_Lalu
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Jumlah")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtNominal.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Saldo")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Saldo
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Terbilang")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        ' Bilangan is set in btnSimpan_Click just before the report is loaded.
        crParameterDiscreteValue.Value = Bilangan
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub

    ''' <summary>
    ''' Reads the company name, address and phone from System. With several rows, the last one wins.
    ''' A read error sets all three to "-".
    ''' </summary>
    Sub GET_System()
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
    ''' Enter on an empty account field opens the search, as does F5. With AutoNum, the number is
    ''' padded to eight digits first, so "123" becomes "00000123".
    ''' </summary>
    Private Sub txtNo_Rek_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                btnCari.PerformClick()
            Else
                If My.Settings.AutoNum = True Then
                    txtNo_Rek.Text = txtNo_Rek.Text.ToString.PadLeft(8, "0")
                End If
                CEK_Rekening()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Only unsaved reservations are deleted. After a save, FIRST_LOAD has already reserved fresh
    ''' numbers, and those are the ones removed here.
    ''' </summary>
    Private Sub KRK_Transaksi_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Status = "New" Then
            DELETE_Transaksi()
            DELETE_Transaksi_Bunga()
        End If
    End Sub

    Private Sub KRK_Transaksi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        FIRST_LOAD()
    End Sub

    ''' <summary>
    ''' A drawdown ("Realisasi") is refused when the previous balance has already reached the limit,
    ''' or on or after the due date. In both cases the type is reset to the first item.
    ''' </summary>
    Private Sub cboJenis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboJenisTrx.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cboJenisTrx.Text = "Realisasi" Then
                If CDec(txtSaldo_Lalu.Text) >= CDec(txtLimit.Text) Then
                    MsgBox("Saldo Sudah Mencapai Limit. Transaksi Tidak Dapat Dilanjutkan.", MsgBoxStyle.Critical)
                    cboJenisTrx.SelectedIndex = 0
                    Exit Sub
                End If
                If Date.Today.Date >= CDate(dtJT.Text) Then
                    MsgBox("Rekening Koran Sudah Jatuh Tempo. Transaksi Tidak Dapat Dilanjutkan.", MsgBoxStyle.Critical)
                    cboJenisTrx.SelectedIndex = 0
                    Exit Sub
                End If

            End If
            ' Captures the previous balance once the type is confirmed, then moves input to the
            ' nominal and locks the type.
            Saldo_Lalu = CDbl(txtSaldo_Lalu.Text)
            txtNominal.Enabled = True
            txtNominal.Select()
            cboJenisTrx.Enabled = False
        End If
    End Sub

    Private Sub dtTanggal_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtTanggal.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNo_Rek.Select()
        End If
    End Sub

    ''' <summary>
    ''' Rejects an empty or zero nominal. Otherwise it recomputes and formats the value, and that
    ''' formatting raises TextChanged, which recomputes once more.
    ''' </summary>
    Private Sub txtNominal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNominal.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNominal.Text = "" Then
                MsgBox("Input Nominal", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            If CDbl(txtNominal.Text) = 0 Then
                MsgBox("Input Nominal", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            HITUNG_Saldo()
            txtNominal.Text = Format(CDec(txtNominal.Text), "###,##0")
            txtKeterangan.Select()
        End If
    End Sub

    ''' <summary>
    ''' Only digits and backspace (code 8) keep their character; every other key has it replaced.
    ''' </summary>
    Private Sub txtNominal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNominal.KeyPress
        If InStr("0123456789", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Keeps the balance current on every change of the nominal, including changes made by code.
    ''' </summary>
    Private Sub txtNominal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNominal.TextChanged
        HITUNG_Saldo()
    End Sub

    ''' <summary>
    ''' An empty description is filled from the type and customer name before save and cancel are
    ''' enabled.
    ''' </summary>
    Private Sub txtKeterangan_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtKeterangan.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKeterangan.Text = "" Then
                txtKeterangan.Text = cboJenisTrx.Text & " Rekening Koran AN. " & txtNama.Text
            End If
            btnSimpan.Enabled = True
            btnBatal.Enabled = True
            btnSimpan.Focus()
        End If
    End Sub

    ''' <summary>
    ''' An authorization threshold of 0 turns the check off. Otherwise only a drawdown above the
    ''' threshold opens the Authorize form and leaves Autorizhed False. For example, with a
    ''' threshold of 5,000,000, a drawdown of 7,000,000 needs authorization. Every other case sets
    ''' Autorizhed and clicks save again.
    ''' </summary>
    Private Sub Otorisasi()
        If My.Settings.KRK_Otorisasi = 0 Then
            Autorizhed = True
        Else
            If cboJenisTrx.Text <> "Realisasi" Then
                Autorizhed = True
            Else
                Autorizhed = False
                If CDec(txtNominal.Text) > My.Settings.KRK_Otorisasi And cboJenisTrx.Text = "Realisasi" Then
                    With Authorize
                        .Source = "KRK"
                        .Transaksi = "Realisasi Rekening Koran"
                        .Nasabah = txtNama.Text
                        .Nominal = CDbl(txtNominal.Text)
                        .MdiParent = MDI_Parent
                        .Show()
                        .Focus()
                    End With
                Else
                    Autorizhed = True
                End If
            End If
        End If
        If Autorizhed = True Then
            btnSimpan.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' The first click only goes through Otorisasi; saving runs once Autorizhed is True. After
    ''' saving, it optionally prints, sends the message, logs, and prepares a new entry.
    ''' </summary>
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        If Posted = True Then
            MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Autorizhed = False Then
            Otorisasi()
            Exit Sub
        End If
        SIMPAN()
        ' Auto_Print only decides whether Yes or No is the default answer.
        If My.Settings.Auto_Print = True Then
            Msg = MsgBox("Print Transaksi?", vbYesNo + vbQuestion)
        Else
            Msg = MsgBox("Print Transaksi?", vbYesNo + vbQuestion + vbDefaultButton2)
        End If
        If Msg = vbYes Then
            ' The amount in words is built from the nominal rounded to a whole number, followed by
            ' "Rupiah".
            Bilangan = Terbilang(CLng(CDec(txtNominal.Text))) & " " & "Rupiah"
            GET_System()
            cryRpt.Close()
            cryRpt.Load(Application.StartupPath & "\Report\KRK\rptKRK_Transaksi.rpt")
            GET_PARAMETER()
            CrDBLogin()
            CR.ReportSource = cryRpt
            cryRpt.PrintToPrinter(1, False, 1, 0)
        End If
        cmdNUM = txtPhone.Text
        ' Placeholders in the message template are replaced, and "#" becomes a line break.
        ' SisaLimit is the limit minus the new balance; for example, 10,000,000 - 7,500,000 gives
        ' 2,500,000.
        cmdSMS = F_KRK_Trx.Replace("#", Chr(13)).Replace("(Now)", Now).Replace("(NoRek)", txtNo_Rek.Text).Replace("(Nama)", txtNama.Text).Replace("(Nominal)", Format(CDec(txtNominal.Text), "###,##0")).Replace("(No_Trx)", txtNo_Trx.Text).Replace("(Jenis_Trx)", cboJenisTrx.Text).Replace("(Saldo)", Format(CDec(txtSaldo.Text), "###,##0")).Replace("(SisaLimit)", Format(CDec(txtLimit.Text) - CDec(txtSaldo.Text), "###,##0")).Replace("(User_ID)", User_ID)
        SMS(cmdNUM, cmdSMS, TelegramID)
        LOG("Insert", "Transaksi RC", txtNo_Rek.Text, CDbl(txtNominal.Text), cboJenisTrx.Text)
        CLEAR_Text()
        btnSimpan.Enabled = False
        btnBatal.Enabled = False
        txtNo_Rek.Select()
        ' Status and FIRST_LOAD reserve new numbers and clear Autorizhed, so the next entry is
        ' authorized again.
        Status = "New"
        DG.DataSource = Nothing
        DG.Refresh()
        FIRST_LOAD()
    End Sub

    ''' <summary>
    ''' Discards the current entry. Posted is cleared so that the next entry can be saved.
    ''' </summary>
    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        If Status = "New" Then
            ' Both reserved placeholders are deleted here, and fresh ones are reserved below.
            DELETE_Transaksi()
            DELETE_Transaksi_Bunga()
        End If
        CLEAR_Text()
        btnSimpan.Enabled = False
        btnBatal.Enabled = False
        dtTanggal.Select()
        Status = "New"
        Posted = False
        FIRST_LOAD()
    End Sub

    ''' <summary>
    ''' Opens the account search list in From Transaksi mode. In Basic mode it is not placed in the
    ''' MDI parent.
    ''' </summary>
    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        With KRK_Nasabah_List
            .Status_Form = "From Transaksi"
            If Mode = "Basic" Then
            Else
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Opens the per-account report form, already set to the current account.
    ''' </summary>
    Private Sub btnPrintReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintReport.Click
        With KRK_Transaksi_Per_Nasabah
            .txtNo_Rek.Text = txtNo_Rek.Text
            .CEK_Nasabah()
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the report file with the program the shell associates with it, so the layout can be
    ''' edited.
    ''' </summary>
    Private Sub btnLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLayout.Click
        Dim localPrc As New System.Diagnostics.Process
        Dim localpsi As New System.Diagnostics.ProcessStartInfo(Application.StartupPath & "\Report\KRK\rptKRK_Transaksi.rpt")
        localpsi.UseShellExecute = True
        localpsi.WindowStyle = ProcessWindowStyle.Normal
        localPrc.StartInfo = localpsi
        localPrc.Start()
        localPrc.Dispose()
    End Sub

    ''' <summary>
    ''' For a closing entry, interest is forced on and the nominal is cleared. The nominal is then
    ''' set to the resulting balance plus interest, and that assignment re-runs HITUNG_Saldo. With a
    ''' credit posting, previous 3,000,000 and interest 25,000, the nominal becomes 3,025,000 and
    ''' the balance 0.
    ''' </summary>
    Private Sub cboJenisTrx_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboJenisTrx.SelectionChangeCommitted
        If cboJenisTrx.Text = "Penutupan" Then
            chkKRK_Bunga_Trx.Checked = True
            txtNominal.Text = ""
            HITUNG_Saldo()
            txtNominal.Text = txtSaldo.Text
            chkKRK_Bunga_Trx.Enabled = False
        Else
            chkKRK_Bunga_Trx.Enabled = True
            HITUNG_Saldo()
        End If
        txtNominal.Select()
    End Sub

    ''' <summary>
    ''' Toggling interest changes the balance, so it is recomputed at once.
    ''' </summary>
    Private Sub chkKRK_Bunga_Trx_CheckedChanged(sender As Object, e As EventArgs) Handles chkKRK_Bunga_Trx.CheckedChanged
        HITUNG_Saldo()
    End Sub
End Class
