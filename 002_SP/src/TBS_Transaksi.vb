' Runs the savings-transaction entry screen. It looks up an account with its customer, signature
' and collateral lock, computes the new balance from the chosen type's posting side, saves the
' row, then prints a receipt and sends a notice. While Status is "New", FIRST_LOAD reserves a
' number by inserting a row holding only No_Trx, and UPDATE_Transaksi later fills that row.
' Closing, cancelling or a date change deletes it. Enter in the account field runs CEK_Rekening,
' CEK_Nasabah, CEK_TTD and CEK_Jaminan in that order, filling the fields HITUNG_Saldo reads.
' Saving goes through Otorisasi, then SIMPAN, which adds the receiving row for a transfer and
' closes or reactivates the account.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO

Public Class TBS_Transaksi

    ''' <summary>
    ''' Set by Otorisasi. btnSimpan_Click saves only while it is True and sets it back to False
    ''' after each save or failed save, so every save needs a fresh pass through Otorisasi.
    ''' </summary>
    Public Autorizhed As Boolean
    ''' <summary>
    ''' Holds the transaction types loaded by SELECT_Jenis under the table name "MDT_Jenis", which
    ''' cboJenis is bound to.
    ''' </summary>
    Private dsJenis As New DataSet
    ''' <summary>
    ''' "New" means this form owns a reserved No_Trx row that is deleted if the entry is abandoned.
    ''' Any other value opens an existing transaction, which can be changed only when Editing is
    ''' True.
    ''' </summary>
    Public Status As String
    ''' <summary>
    ''' Previous balance, Nominal and resulting Saldo as last computed by HITUNG_Saldo. Saldo_Lalu
    ''' and Saldo are also passed to the receipt report.
    ''' </summary>
    Private Saldo_Lalu As Double
    Private Nominal As Double
    Private Saldo As Double
    ''' <summary>
    ''' "Debet" or "Kredit" as read from TBS_Jenis_Trx for the selected type. It picks the sign in
    ''' HITUNG_Saldo and the column UPDATE_Transaksi writes, and keeps its previous value when the
    ''' lookup finds no row.
    ''' </summary>
    Private Normal_Post As String
    ''' <summary>
    ''' Balance held as collateral, from TBS_Jaminan.Saldo_Kredit, or 0 when the account has no such
    ''' row. A debit may not bring the balance below it.
    ''' </summary>
    Private Locked_Saldo As Double
    ''' <summary>
    ''' Smallest balance the account must keep, read from TBS_Nasabah_Q by CEK_Rekening.
    ''' </summary>
    Private Pengendapan As Double
    ''' <summary>
    ''' Set True when the teller chooses in CEK_Rekening to reactivate an inactive account. SIMPAN
    ''' then sets Aktif=1 after the row is saved.
    ''' </summary>
    Private Reactivate As Boolean = False
    ''' <summary>
    ''' The customer's TelegramID from CEK_Nasabah, or empty when missing or unreadable. It is
    ''' passed to Fungsi.SMS together with the phone number.
    ''' </summary>
    Private TelegramID As String
    ''' <summary>
    ''' True when the last UPDATE_Transaksi wrote the sender's row (and, for a transfer,
    ''' UPDATE_Transaksi_tf the receiving one).
    ''' </summary>
    Private Trx_Saved As Boolean

    ''' <summary>
    ''' Prepares the form. For a new entry it binds the types, reserves a number and derives the
    ''' transfer number; GET_NUM_Tf must follow GET_NUM because it reads txtNo_Trx. For an existing
    ''' entry it only enables or locks the inputs according to Editing. The date picker, transfer
    ''' inputs, signature panel and authorization flag are reset in both cases, and the cash account
    ''' list defaults to MDI_Parent.Kas.
    ''' </summary>
    Public Sub FIRST_LOAD()
        If Status = "New" Then
            SELECT_Jenis()
            With cboJenis
                .DataSource = dsJenis.Tables("MDT_Jenis")
                .DisplayMember = "Jenis"
                .ValueMember = "Kode"
            End With
            GET_NUM()
            INS_NUM()
            GET_NUM_JURNAL()
            GET_NUM_Tf()
            ' Selecting index 0 fires cboJenis_SelectedIndexChanged, which clears and disables the
            ' transfer inputs unless the first type is Transfer.
            cboJenis.SelectedIndex = 0
            btnSimpan.Text = "Save"
        Else
            If Editing = True Then
                Enable_Content()
            Else
                MsgBox("Anda Tidak Dapat Melakukan Perubahan Terhadap Data Ini. ", MsgBoxStyle.Exclamation)
                Disable_Content()
            End If
        End If
        If Editing = True Then
            dtTanggal.Enabled = True
        Else
            dtTanggal.Enabled = False
        End If
        txtNo_Rek.Select()
        Autorizhed = False
        PanelFoto.Visible = False
        txtNo_Rek_Tf.Enabled = False
        btnCari_Tf.Enabled = False

        With cboAkun
            .DataSource = dtAkunKas
            .DisplayMember = "NamaAkun"
            .ValueMember = "KodeAkun"
            .SelectedValue = MDI_Parent.Kas
        End With
    End Sub

    ''' <summary>
    ''' Builds the next number as KodeCabang &amp; IDKomputer &amp; today's yyMMdd, followed by a
    ''' five-digit sequence taken from the highest existing number with the same prefix. Only the
    ''' characters after the eighth are parsed as that sequence. Example: a highest number ending in
    ''' 00041 gives 42, which has two digits, so "000" is added and the new number ends in 00042.
    ''' With no match, MAX returns NULL and the sequence starts at 1, giving 00001.
    ''' </summary>
    Public Sub GET_NUM()
        Dim CHAR_LEN As Integer
        Dim ADDSTR As String
        Dim NO_URUT As Integer
        Dim ID_COUNT2 As String
        Dim OBJECT_LAV As Object
        CMD = New SqlClient.SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM TBS_Transaksi WHERE No_Trx LIKE @Prefix", CONN.Open)
        ' The prefix uses the current date, not dtTanggal, so the sequence restarts at 1 each day
        ' for each branch and computer. The zero padding keeps the string MAX in numeric order.
        CMD.Parameters.AddWithValue("@Prefix", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd") & "%")
        OBJECT_LAV = CMD.ExecuteScalar
        If OBJECT_LAV Is DBNull.Value Then
            NO_URUT = 1
            ID_COUNT2 = 1
        Else
            NO_URUT = OBJECT_LAV.Remove(0, 8)
            NO_URUT = NO_URUT + 1
            ID_COUNT2 = NO_URUT.ToString
        End If
        CHAR_LEN = ID_COUNT2.Length
        If CHAR_LEN = 1 Then
            ADDSTR = "0000"
        ElseIf CHAR_LEN = 2 Then
            ADDSTR = "000"
        ElseIf CHAR_LEN = 3 Then
            ADDSTR = "00"
        ElseIf CHAR_LEN = 4 Then
            ADDSTR = "0"
        ElseIf CHAR_LEN = 5 Then
            ADDSTR = ""
        End If
        ' Above five digits no branch sets ADDSTR, which stays Nothing and concatenates as empty
        ' text, so the sequence is appended without padding.
        ID_COUNT2 = (My.Settings.KodeCabang & "") & My.Settings.IDKomputer & Format(Date.Today, "yyMMdd") & ADDSTR & NO_URUT.ToString
        txtNo_Trx.Text = ID_COUNT2
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Reserves the number just built by inserting a row holding only No_Trx. A later GET_NUM then
    ''' sees it in MAX and moves on, and UPDATE_Transaksi can fill the row by No_Trx. A failed
    ''' insert only shows the message.
    ''' </summary>
    Public Sub INS_NUM()
        CMD = New SqlClient.SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "Insert Into TBS_Transaksi (No_Trx) VALUES(@No_Trx)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            Try
                .ExecuteNonQuery()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End With

    End Sub
    ''' <summary>
    ''' Derives the receiving row's number for a transfer as the sender's sequence plus one, with
    ''' the same prefix and padding as GET_NUM; a sender number ending in 00042 gives 00043. The
    ''' number is not inserted here; UPDATE_Transaksi_tf inserts it when the transfer is saved.
    ''' txtNo_Trx must already hold a number in the GET_NUM form.
    ''' </summary>
    Public Sub GET_NUM_Tf()
        Dim CHAR_LEN As Integer
        Dim ADDSTR As String
        Dim NO_URUT As Integer
        Dim ID_COUNT2 As String
        NO_URUT = txtNo_Trx.Text.Remove(0, 8)
        NO_URUT = NO_URUT + 1
        ID_COUNT2 = NO_URUT.ToString
        CHAR_LEN = ID_COUNT2.Length
        If CHAR_LEN = 1 Then
            ADDSTR = "0000"
        ElseIf CHAR_LEN = 2 Then
            ADDSTR = "000"
        ElseIf CHAR_LEN = 3 Then
            ADDSTR = "00"
        ElseIf CHAR_LEN = 4 Then
            ADDSTR = "0"
        ElseIf CHAR_LEN = 5 Then
            ADDSTR = ""
        End If
        ID_COUNT2 = (My.Settings.KodeCabang & "") & My.Settings.IDKomputer & Format(Date.Today, "yyMMdd") & ADDSTR & NO_URUT.ToString
        txtNo_Trx_Tf.Text = ID_COUNT2
    End Sub


    ''' <summary>
    ''' Loads the transaction types offered on this form into dsJenis and also exposes the table as
    ''' dtJenis. It clears dsJenis first so a repeat load does not duplicate rows. Errors show a
    ''' message and close the connection.
    ''' </summary>
    Public Sub SELECT_Jenis()
        Try
            cmdJenis = New SqlClient.SqlCommand
            cmdJenis.Connection = CONN.Open
            cmdJenis.CommandType = CommandType.Text
            cmdJenis.CommandText = "Select * From TBS_Jenis_Trx WHERE Kode='1001' OR Kode='2001' OR Kode='2002' Or Kode='2004' OR Kode='4002'"
            daJenis = New SqlClient.SqlDataAdapter(cmdJenis)
            dsJenis.Clear()
            daJenis.Fill(dsJenis, "MDT_Jenis")
            CONN.Close()
            dtJenis = dsJenis.Tables("MDT_Jenis")
        Catch OBJECT_LAV As Exception
            MsgBox("Program Error" & OBJECT_LAV.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the customer by txtNo_ID, which CEK_Rekening fills, so this must run after it. The
    ''' fields are cleared first and a NULL column gives empty text; any other failure shows a
    ''' message and closes the connection.
    ''' </summary>
    Public Sub CEK_Nasabah()
        Dim CMD_Nasabah As New SqlClient.SqlCommand
        CLEAR_Nasabah()
        With CMD_Nasabah
            .Connection = Conn.Open
            .CommandText = "SELECT * FROM TBLNasabah WHERE No_ID=@No_ID"
            .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
            Try
                Reader = CMD_Nasabah.ExecuteReader
                If Reader.Read Then
                    With Me
                        .txtNo_Identitas.Text = Reader("No_Identitas") & ""
                        .txtNama.Text = Reader("Nama_Nasabah") & ""
                        .txtAlamat.Text = Reader("Alamat") & ""
                        .txtKota.Text = Reader("Kota") & ""
                        .txtProv.Text = Reader("Provinsi") & ""
                        .txtPekerjaan.Text = Reader("Pekerjaan") & ""
                        .txtPhone.Text = Reader("Telephone") & ""
                        .txtTempat_L.Text = Reader("TempatLahir") & ""
                        .txtTanggal_L.Text = Reader("TanggalLahir") & ""
                        .txtAgama.Text = Reader("Agama") & ""
                        .txtSex.Text = Reader("Sex") & ""
                        ' Read separately so that a missing or NULL TelegramID column, whose
                        ' conversion throws, leaves an empty ID instead of aborting the whole
                        ' lookup.
                        Try
                            TelegramID = Reader("TelegramID")
                        Catch ex As Exception
                            TelegramID = ""
                        End Try
                    End With
                End If
                Conn.Close()
            Catch ex As Exception
                MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
                Conn.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Blanks every customer field and TelegramID, so an empty lookup leaves none of the previous
    ''' customer's details on screen.
    ''' </summary>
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
        TelegramID = ""
    End Sub

    ''' <summary>
    ''' Reads the account from TBS_Nasabah_Q by column position: the second column gives the
    ''' customer ID, the eighth the balance and the ninth the active flag. An inactive account asks
    ''' whether to reactivate it and records the answer in Reactivate; the transaction proceeds
    ''' either way. The previous balance is shown only for a new entry, so editing keeps the stored
    ''' figure. Any exception is swallowed after closing the connection.
    ''' </summary>
    Public Sub CEK_Rekening()
        Dim CMD_Rek As New SqlClient.SqlCommand
        With CMD_Rek
            .Connection = CONN.Open
            .CommandText = "Select * From TBS_Nasabah_Q Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", Me.txtNo_Rek.Text)
            Try
                ' Cleared first so a missing account leaves no earlier customer ID for CEK_Nasabah
                ' to look up next.
                txtNo_ID.Text = ""
                Reader = CMD_Rek.ExecuteReader
                If Reader.Read Then
                    If Reader.GetBoolean(8) = False Then
                        MSG = MsgBox("Nasabah Nonaktif. Lanjutkan Transaksi dan Aktifkan Kembali Nasabah?" & vbCrLf & "Yes : Aktifkan" & vbCrLf & "No : Transaksi Tanpa Mengaktifkan", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                        If MSG = vbYes Then
                            Reactivate = True
                        Else
                            Reactivate = False
                        End If
                        txtNo_ID.Text = Reader.GetValue(1)
                        If Status = "New" Then
                            txtSaldo_Lalu.Text = Format(CDec(Reader.GetValue(7)), "###,##0")
                        End If
                        Pengendapan = Reader("Pengendapan")
                        cboJenis.Focus()
                    Else
                        txtNo_ID.Text = Reader.GetValue(1)
                        If Status = "New" Then
                            txtSaldo_Lalu.Text = Format(CDec(Reader.GetValue(7)), "###,##0")
                        End If
                        Pengendapan = Reader("Pengendapan")
                        cboJenis.Focus()
                        Reactivate = False
                    End If
                Else
                    ' When no row is found, Reactivate and Pengendapan keep their previous values.
                    MsgBox("Nasabah tidak ditemukan. Masukkan kembali ID Nasabah, atau tekan F5 untuk mencari.", MsgBoxStyle.Exclamation)
                End If
                CONN.Close()
            Catch ex As Exception
                CONN.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Checks the receiving account of a transfer. Finding it shows its balance for a new entry and
    ''' enables txtNominal, which cboJenis_SelectedIndexChanged keeps disabled until a receiving
    ''' balance is known. A missing account returns focus to the account field. Exceptions are
    ''' ignored and the connection is then closed.
    ''' </summary>
    Public Sub CEK_Rekening_Tf()
        Dim CMD_Rek As New SqlClient.SqlCommand
        With CMD_Rek
            .Connection = CONN.Open
            .CommandText = "Select * From TBS_Nasabah_Q Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", Me.txtNo_Rek_Tf.Text)
            Try
                Reader = CMD_Rek.ExecuteReader
                If Reader.Read Then
                    If Status = "New" Then
                        txtSaldo_Lalu_Tf.Text = Format(CDec(Reader.GetValue(7)), "###,##0")
                    End If
                    txtNominal.Enabled = True
                    txtNominal.Select()
                Else
                    MsgBox("Rekening tidak ditemukan. Masukkan kembali No Rekening Tujuan atau Klik Tombil Cari", MsgBoxStyle.Exclamation)
                    txtNo_Rek_Tf.Select()
                End If
            Catch ex As Exception

            End Try
            CONN.Close()
        End With
    End Sub

    ''' <summary>
    ''' Sets Locked_Saldo from the first collateral row linked to this savings account, or to 0 when
    ''' there is none, for the withdrawal limit in HITUNG_Saldo. On an error the message names this
    ''' method and Locked_Saldo keeps its earlier value.
    ''' </summary>
    Public Sub CEK_Jaminan()
        Dim CMD_Jaminan As New SqlClient.SqlCommand
        With CMD_Jaminan
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM TBS_Jaminan WHERE No_Rek_Tab=@No_Rek_Tab"
            .Parameters.AddWithValue("@No_Rek_Tab", txtNo_Rek.Text)
        End With
        Try
            Reader = CMD_Jaminan.ExecuteReader
            If Reader.Read Then
                Locked_Saldo = Reader("Saldo_Kredit")
            Else
                Locked_Saldo = 0
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Shows the account's signature image from the TTD bytes in TBS_Nasabah. The panel becomes
    ''' visible only when the bytes decode to an image. A NULL column, a missing row or any other
    ''' failure just clears the picture, and the panel is hidden again only by FIRST_LOAD.
    ''' </summary>
    Public Sub CEK_TTD()
        Dim CMD_Image As New SqlClient.SqlCommand
        With CMD_Image
            .Connection = CONN.Open
            .CommandText = "Select * From TBS_Nasabah Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        End With
        Try
            Reader = CMD_Image.ExecuteReader
            If Reader.Read Then
                Try
                    Dim TTD As Byte() = (Reader("TTD"))
                    Dim stream As New IO.MemoryStream(TTD)
                    PicGambar.Image = Image.FromStream(stream)
                    PanelFoto.Visible = True
                Catch ex As Exception
                    PicGambar.Image = Nothing
                End Try
            Else
                PicGambar.Image = Nothing
            End If
        Catch ex As Exception
            PicGambar.Image = Nothing
        End Try
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Looks up the posting side of the selected type. An empty selection becomes an empty code
    ''' through &amp; "", and if no row matches, Normal_Post is left as it was.
    ''' </summary>
    Public Sub Read_Normal_Post()
        Dim CMD_Post As New SqlClient.SqlCommand
        With CMD_Post
            .Connection = Conn.Open
            .CommandText = "Select (Normal_Post) From TBS_Jenis_Trx Where Kode=@Kode"
            .Parameters.AddWithValue("@Kode", cboJenis.SelectedValue & "")
        End With
        Try
            Reader = CMD_Post.ExecuteReader
            If Reader.Read Then
                Normal_Post = Reader.GetValue(0)
            End If
            Conn.Close()
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the balance each time the nominal text changes: a debit subtracts the nominal and
    ''' a credit adds it. For any type but Penutupan, a debit that would drop below the collateral
    ''' lock, or failing that below the minimum balance, is cut back to the largest allowed amount.
    ''' Texts are converted implicitly, so an unparsable value such as an empty previous balance
    ''' ends the calculation silently through the outer Try.
    ''' </summary>
    Public Sub HITUNG_Saldo()
        Try
            Read_Normal_Post()
            Saldo_Lalu = txtSaldo_Lalu.Text
            ' Penutupan takes the whole previous balance as the nominal. Writing txtNominal raises
            ' TextChanged and re-enters this method; the nested pass writes the same text, which
            ' raises no further event.
            If cboJenis.Text = "Penutupan" Then
                txtNominal.Text = txtSaldo_Lalu.Text
            Else
                If txtNominal.Text = "" Then
                    txtNominal.Text = 0
                End If
            End If
            Nominal = txtNominal.Text
            If Normal_Post = "Debet" Then
                txtNominal.ForeColor = Color.Red
                Saldo = Saldo_Lalu - Nominal
                If cboJenis.Text <> "Penutupan" Then
                    ' Example: previous balance 500,000, nominal 450,000 and lock 100,000 give
                    ' 50,000, which is below the lock, so the nominal becomes 400,000. That write
                    ' re-enters this method through TextChanged, which now yields exactly 100,000
                    ' and passes both checks unless the minimum balance is higher.
                    If Saldo < Locked_Saldo And Locked_Saldo > 0 Then
                        MsgBox("Penarikan melebihi saldo terkunci sebagai jaminan. Saldo terkecil yang terkunci adalah Rp. " & Format(CDec(Locked_Saldo), "###,##0") & ". Jumlah penarikan akan disesuaikan.")
                        txtNominal.Text = Format(CDec(Saldo_Lalu - Locked_Saldo), "###,##0")
                        txtNominal.SelectAll()
                    ElseIf Saldo < Pengendapan Then
                        MsgBox("Penarikan melebihi endapan terkecil yang diperbolehkan. Endapan terkecil adalah Rp. " & Format(CDec(Pengendapan), "###,##0") & ". Jumlah penarikan akan disesuaikan.")
                        txtNominal.Text = Format(CDec(Saldo_Lalu - Pengendapan), "###,##0")
                        txtNominal.SelectAll()
                    End If
                End If
            ElseIf Normal_Post = "Kredit" Then
                txtNominal.ForeColor = Color.Blue
                Saldo = Saldo_Lalu + Nominal
            End If
            txtSaldo.Text = Format(CDec(Saldo), "###,##0")

            ' For a transfer, the receiving account's new balance is its previous balance plus the
            ' nominal. An empty or unparsable receiving balance is ignored here.
            If cboJenis.Text = "Transfer" Then
                Try
                    Dim LastBalance As Double = txtSaldo_Lalu_Tf.Text
                    Dim NewBalance As Double = LastBalance + Nominal
                    txtSaldo_Tf.Text = Format(CDec(NewBalance), "###,##0")

                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Writes the entry into the row reserved under txtNo_Trx, putting the nominal in Debet or
    ''' Kredit according to Normal_Post and zero in the other. A transfer is booked against
    ''' MDI_Parent.Simpanan_Sukarela instead of the chosen cash account. Amounts come from the
    ''' formatted text boxes through Convert.ToDecimal. Trx_Saved reports the outcome, which SIMPAN
    ''' and btnSimpan_Click check before going further.
    ''' </summary>
    Public Sub UPDATE_Transaksi()
        Dim CMD As New SqlClient.SqlCommand
        With CMD
            .Connection = Conn.Open
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .Parameters.AddWithValue("@Tgl_Trx", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Kode_Trx", cboJenis.SelectedValue)
            If Normal_Post = "Debet" Then
                .Parameters.AddWithValue("@Debet", Convert.ToDecimal(txtNominal.Text))
                .Parameters.AddWithValue("@Kredit", 0)
            ElseIf Normal_Post = "Kredit" Then
                .Parameters.AddWithValue("@Debet", 0)
                .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(txtNominal.Text))
            End If
            .Parameters.AddWithValue("@Saldo", Convert.ToDecimal(txtSaldo.Text))
            .Parameters.AddWithValue("@Keterangan", txtKeterangan.Text)
            .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
            .Parameters.AddWithValue("@User_ID", User_ID)
            If cboJenis.Text <> "Transfer" Then
                .Parameters.AddWithValue("@Kas_ID", cboAkun.SelectedValue)
            Else
                .Parameters.AddWithValue("@Kas_ID", MDI_Parent.Simpanan_Sukarela)
            End If
            .CommandText = "UPDATE TBS_Transaksi SET No_Trx=@No_Trx,No_Rek=@No_Rek,Tgl_Trx=@Tgl_Trx,Kode_Trx=@Kode_trx,Debet=@Debet,Kredit=@Kredit,Saldo=@Saldo,Keterangan=@Keterangan,Jurnal_ID=@Jurnal_ID,User_ID=@User_ID,Kas_ID=@Kas_ID WHERE No_Trx=@No_Trx"
        End With

        Try
            CMD.ExecuteNonQuery()
            ' Success also clears the shared Posted flag.
            Posted = False
            Trx_Saved = True
        Catch ex As Exception
            Trx_Saved = False
            MsgBox("ERROR Update Transaksi " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Inserts the receiving side of a transfer as a new row under txtNo_Trx_Tf. It uses type code
    ''' 1003, the nominal as credit, the receiver's new balance and the sender's journal ID. A
    ''' failure clears Trx_Saved after the sender row is already written, so btnSimpan_Click stops
    ''' before logging, printing and notifying.
    ''' </summary>
    Public Sub UPDATE_Transaksi_tf()
        Dim CMD As New SqlClient.SqlCommand
        With CMD
            .Connection = Conn.Open
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx_Tf.Text)
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek_Tf.Text)
            .Parameters.AddWithValue("@Tgl_Trx", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Kode_Trx", 1003)
            .Parameters.AddWithValue("@Debet", 0)
            .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(txtNominal.Text))
            .Parameters.AddWithValue("@Saldo", Convert.ToDecimal(txtSaldo_Tf.Text))
            .Parameters.AddWithValue("@Keterangan", txtKeterangan_Tf.Text)
            .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
            .Parameters.AddWithValue("@User_ID", User_ID)
            .Parameters.AddWithValue("@Kas_ID", MDI_Parent.Simpanan_Sukarela)
            .CommandText = "INSERT INTO TBS_Transaksi (No_Trx,No_Rek,Tgl_Trx,Kode_Trx,Debet,Kredit,Saldo,Keterangan,Jurnal_ID,User_ID,Kas_ID) VALUES (@No_Trx,@No_Rek,@Tgl_Trx,@Kode_Trx,@Debet,@Kredit,@Saldo,@Keterangan,@Jurnal_ID,@User_ID,@Kas_ID)"
        End With

        Try
            CMD.ExecuteNonQuery()
            Posted = False
        Catch ex As Exception
            Trx_Saved = False
            MsgBox("ERROR Update Transaksi Tujuan" & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub


    ''' <summary>
    ''' Marks the account inactive when a Penutupan is saved. Exceptions are not caught here and
    ''' reach the caller.
    ''' </summary>
    Public Sub TUTUP_Tabungan()
        Dim CMD_Block As New SqlClient.SqlCommand
        With CMD_Block
            .Connection = CONN.Open
            .CommandText = "UPDATE TBS_Nasabah SET Aktif=0 WHERE No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' Sets the account active again when the teller chose to reactivate it. As in TUTUP_Tabungan,
    ''' exceptions reach the caller.
    ''' </summary>
    Public Sub REACTIVATE_Tabungan()
        Dim CMD_Block As New SqlClient.SqlCommand
        With CMD_Block
            .Connection = CONN.Open
            .CommandText = "UPDATE TBS_Nasabah SET Aktif=1 WHERE No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' Saves the sender row first and runs the follow-up writes only if that succeeded, in the
    ''' order receiving row, account closing, reactivation. Each write is a separate command, not
    ''' one database transaction.
    ''' </summary>
    Public Sub SIMPAN()
        UPDATE_Transaksi()
        If Trx_Saved = False Then Exit Sub
        If cboJenis.Text = "Transfer" Then
            UPDATE_Transaksi_tf()
        End If
        If cboJenis.Text = "Penutupan" Then
            TUTUP_Tabungan()
        End If
        If Reactivate = True Then
            REACTIVATE_Tabungan()
        End If
    End Sub

    ''' <summary>
    ''' Resets the entry fields for the next transaction, and several assignments raise events.
    ''' Choosing index 0 runs cboJenis_SelectedIndexChanged, and setting txtNominal runs
    ''' HITUNG_Saldo. A change of the date value runs dtTanggal_ValueChanged, which for a new entry
    ''' reserves another number.
    ''' </summary>
    Public Sub CLEAR_Text()
        txtNo_Trx.Text = ""
        txtJurnal_ID.Text = ""
        dtTanggal.Text = ""
        dtTanggal.Value = Date.Today.Date
        txtNo_Rek.Text = ""
        txtSaldo_Lalu.Text = 0
        cboJenis.SelectedIndex = 0
        txtNominal.Text = 0
        txtSaldo.Text = 0
        txtKeterangan.Text = ""
        txtNo_ID.Text = ""
        CLEAR_Nasabah()
    End Sub

    ''' <summary>
    ''' Removes the row under txtNo_Trx; the form uses it to drop a reserved row that was never
    ''' saved. Errors show a message and close the connection.
    ''' </summary>
    Public Sub DELETE_Transaksi()
        Dim DEL_TRX As New SqlClient.SqlCommand
        With DEL_TRX
            .Connection = CONN.Open
            .CommandText = "DELETE From TBS_Transaksi Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
        End With
        Try
            DEL_TRX.ExecuteNonQuery()
            CONN.Close()
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Locks the date, account, type and nominal inputs for an entry that may not be changed;
    ''' Enable_Content below reverses it.
    ''' </summary>
    Public Sub Disable_Content()
        dtTanggal.Enabled = False
        txtNo_Rek.Enabled = False
        cboJenis.Enabled = False
        txtNominal.Enabled = False
    End Sub
    Public Sub Enable_Content()
        dtTanggal.Enabled = True
        txtNo_Rek.Enabled = True
        cboJenis.Enabled = True
        txtNominal.Enabled = True
    End Sub
    ''' <summary>
    ''' The journal ID is stored as the literal text "Auto" on every row this form writes.
    ''' </summary>
    Public Sub GET_NUM_JURNAL()
        txtJurnal_ID.Text = "Auto"
    End Sub
    ''' <summary>
    ''' Fills the receipt report's parameters by name. Each one goes through the same steps: fetch
    ''' the definition, add one discrete value to its current values, and apply them. cryRpt must
    ''' already be loaded, as btnSimpan_Click does before calling this. Saldo_Lalu and Saldo come
    ''' from the last HITUNG_Saldo run, and Terbilang comes from Bilangan, which is set just before
    ''' printing.
    ''' </summary>
    Public Sub GET_PARAMETER()
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        '----------------------------------------------------------------------------------
        GET_System()
        '---------------------------Nama Perusahaan----------------------------------------
        crParameterFieldLocation = crParameterFieldDefinitions("Dalsatro")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Dalsatro
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        '---------------------Alamat Perusahaan-----------------------------------
        crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        '-----------------------------Telephone------------------------------------
        crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        '--------------------------Username-----------------------------------------
        crParameterFieldLocation = crParameterFieldDefinitions("UserName")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Username
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        'Nomor_Rekening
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
        crParameterDiscreteValue.Value = cboJenis.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Saldo_Lalu")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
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
        crParameterDiscreteValue.Value = Bilangan
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        ' Any failure on this parameter is ignored, so the receipt still prints.
        Try
            crParameterFieldLocation = crParameterFieldDefinitions("Keterangan")
            crParameterValues = crParameterFieldLocation.CurrentValues
            crParameterDiscreteValue = New ParameterDiscreteValue
            crParameterDiscreteValue.Value = txtKeterangan.Text
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads the company name, address and phone from the System table into shared variables; with
    ''' several rows, the last one wins. A read error sets all three to "-", while an error opening
    ''' the reader is not caught here.
    ''' </summary>
    Public Sub GET_System()
        cmdSystem = New SqlClient.SqlCommand
        With cmdSystem
            .Connection = Conn.Open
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
            Conn.Close()
        End Try
        Conn.Close()
    End Sub
    ''' <summary>
    ''' Enter on an empty field opens the search list, as F5 does. Otherwise, with AutoNum on, the
    ''' number is left-padded to eight digits ("123" becomes "00000123") before the lookups run.
    ''' CEK_Rekening must run first because CEK_Nasabah reads the customer ID it sets.
    ''' </summary>
    Private Sub txtNo_Rek_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                btnCari.PerformClick()
            Else
                If My.Settings.AutoNum = True Then
                    txtNo_Rek.Text = txtNo_Rek.Text.ToString.PadLeft(8, "0")
                End If
                CEK_Rekening()
                CEK_Nasabah()
                CEK_TTD()
                CEK_Jaminan()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Abandoning a new entry deletes its reserved row, so the number does not remain as an empty
    ''' transaction.
    ''' </summary>
    Private Sub TBS_Transaksi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Status = "New" Then
            DELETE_Transaksi()
        End If
    End Sub

    ''' <summary>
    ''' Applies the configured form colour, then prepares the form through FIRST_LOAD.
    ''' </summary>
    Private Sub TBS_Transaksi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        FIRST_LOAD()
    End Sub

    ''' <summary>
    ''' Enter moves on from the type. A transfer first needs the receiving account; other types go
    ''' to the nominal, with an empty one defaulted to 0.
    ''' </summary>
    Private Sub cboJenis_KeyDown(sender As Object, e As KeyEventArgs) Handles cboJenis.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cboJenis.Text = "Transfer" Then
                txtNo_Rek_Tf.Select()
            Else
                If txtNominal.Text = "" Then
                    txtNominal.Text = 0
                End If
                txtNominal.Select()
            End If
        End If
    End Sub

    Private Sub dtTanggal_KeyDown(sender As Object, e As KeyEventArgs) Handles dtTanggal.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNo_Rek.Select()
        End If
    End Sub

    ''' <summary>
    ''' For a new entry, a date change drops the reserved row and reserves a fresh number along with
    ''' its transfer number. GET_NUM_Tf can run before INS_NUM because it only needs txtNo_Trx from
    ''' GET_NUM.
    ''' </summary>
    Private Sub dtTanggal_ValueChanged(sender As Object, e As EventArgs) Handles dtTanggal.ValueChanged
        If Status = "New" Then
            If txtNo_Trx.Text <> "" Then
                DELETE_Transaksi()
            End If
            GET_NUM()
            GET_NUM_Tf()
            INS_NUM()
            GET_NUM_JURNAL()
        End If
    End Sub
    ''' <summary>
    ''' Enter accepts the nominal. An empty value is refused, and zero is refused except for
    ''' Penutupan, whose nominal is the whole balance. The balance is then recomputed and the
    ''' nominal reformatted with thousand separators; that reformatting raises TextChanged and
    ''' recomputes once more.
    ''' </summary>
    Private Sub txtNominal_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNominal.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNominal.Text = "" Then
                MsgBox("Input Nominal", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            If txtNominal.Text = 0 And cboJenis.Text <> "Penutupan" Then
                MsgBox("Input Nominal", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            HITUNG_Saldo()
            txtNominal.Text = Format(CDec(txtNominal.Text), "###,##0")
            txtKeterangan.Select()
        End If
    End Sub

    Private Sub txtNominal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNominal.KeyPress
        ' Allows only digits, '.' and backspace; Chr(0) discards any other key. Commas appear
        ' only through the formatting.
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Every keystroke recomputes the balance, so the limits in HITUNG_Saldo cut the nominal back
    ''' while it is being typed.
    ''' </summary>
    Private Sub txtNominal_TextChanged(sender As Object, e As EventArgs) Handles txtNominal.TextChanged
        HITUNG_Saldo()
    End Sub
    ''' <summary>
    ''' Enter on the description fills a default when it is empty: "Transfer Ke " plus the receiving
    ''' account, or the type with " Tabungan AN. " and the customer name. For a transfer it always
    ''' sets the receiving row's description, then it enables saving.
    ''' </summary>
    Private Sub txtKeterangan_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKeterangan.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKeterangan.Text = "" Then
                If cboJenis.Text = "Transfer" Then
                    txtKeterangan.Text = cboJenis.Text & " Ke " & txtNo_Rek_Tf.Text & ""
                Else
                    txtKeterangan.Text = cboJenis.Text & " Tabungan AN. " & txtNama.Text & ""
                End If
            End If
            If cboJenis.Text = "Transfer" Then
                txtKeterangan_Tf.Text = cboJenis.Text & " Dari " & txtNo_Rek.Text & ""
            End If
            btnSimpan.Enabled = True
            btnBatal.Enabled = True
            btnSimpan.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Decides whether the entry may be saved without a supervisor. A threshold of 0 approves every
    ''' entry; otherwise only a Penarikan above the threshold opens the Authorize form and leaves
    ''' Autorizhed False. Example: with a threshold of 1,000,000, a withdrawal of 1,500,000 needs
    ''' authorization but 500,000 does not. An approved entry clicks Save again, which now reaches
    ''' SIMPAN.
    ''' </summary>
    Private Sub Otorisasi()
        If My.Settings.TBS_Otorisasi = 0 Then
            Autorizhed = True
        Else
            If cboJenis.Text <> "Penarikan" Then
                Autorizhed = True
            Else
                Autorizhed = False
                If Convert.ToDecimal(txtNominal.Text) > My.Settings.TBS_Otorisasi And cboJenis.Text = "Penarikan" Then
                    With Authorize
                        .Source = "TBS"
                        .Transaksi = "Penarikan Tabungan"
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
        End If
        If Autorizhed = True Then
            btnSimpan.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Save works in two passes. With Autorizhed False it only calls Otorisasi, which clicks Save
    ''' again once the entry is approved. The second pass saves, logs, offers a receipt, sends the
    ''' notice and resets the form for a new entry. A transaction marked Posted is refused outright.
    ''' </summary>
    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click
        If Posted = True Then
            MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
        Else
            If Autorizhed = False Then
                Otorisasi()
            Else
                SIMPAN()
                ' A failed save resets the approval, so the next click goes through Otorisasi
                ' again, and it skips logging, printing and notifying.
                If Trx_Saved = False Then
                    Autorizhed = False
                    Exit Sub
                End If
                LOG("Insert", "Transaksi Tabungan", txtNo_Trx.Text, txtNominal.Text, txtKeterangan.Text)
                Msg = MsgBox("Print Transaksi?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2)
                If Msg = vbYes Then
                    ' The amount in words is built from the nominal rounded to a whole number,
                    ' followed by " Rupiah".
                    Bilangan = Terbilang(Convert.ToInt64(Convert.ToDecimal(txtNominal.Text))) & " Rupiah"
                    GET_System()
                    cryRpt.Close()
                    cryRpt.Load(Application.StartupPath & "\Report\rptTBS_Transaksi.rpt")
                    GET_PARAMETER()
                    CrDBLogin()
                    CR.ReportSource = cryRpt
                    cryRpt.PrintToPrinter(1, False, 1, 0)
                End If

                ' The notice is built from the F_TBS_Trx template: each "#" becomes a carriage
                ' return, and each bracketed tag is replaced by the matching value.
                cmdNUM = txtPhone.Text
                cmdSMS = F_TBS_Trx.Replace("#", vbCr)
                cmdSMS = cmdSMS.Replace("(Now)", Now & "")
                cmdSMS = cmdSMS.Replace("(NoRek)", txtNo_Rek.Text & "")
                cmdSMS = cmdSMS.Replace("(Nama)", txtNama.Text & "")
                cmdSMS = cmdSMS.Replace("(Nominal)", Format(CDec(txtNominal.Text), "###,##0") & "")
                cmdSMS = cmdSMS.Replace("(No_Trx)", txtNo_Trx.Text & "")
                cmdSMS = cmdSMS.Replace("(Jenis_Trx)", cboJenis.Text & "")
                cmdSMS = cmdSMS.Replace("(Saldo)", Format(CDec(txtSaldo.Text), "###,##0") & "")
                cmdSMS = cmdSMS.Replace("(User_ID)", User_ID & "")

                ' Notices go out only when the nominal is at least TBS_SMS_Min.
                If Not Convert.ToDecimal(txtNominal.Text) < My.Settings.TBS_SMS_Min Then
                    Fungsi.SMS(cmdNUM, cmdSMS, TelegramID)
                End If
                CLEAR_Text()
                btnSimpan.Enabled = False
                btnBatal.Enabled = False
                txtNo_Rek.Select()
                ' The form returns to new-entry mode. An edited transaction, recognised by the
                ' button reading "Update", runs FIRST_LOAD again with Status "New", so a fresh
                ' number is reserved.
                Status = "New"
                Autorizhed = False
                If btnSimpan.Text = "Update" Then
                    FIRST_LOAD()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Cancels the entry: a new entry's reserved row is deleted, the fields are cleared, and the
    ''' form returns to new-entry mode with Posted cleared.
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
    ''' Opens the customer list tagged "From Transaksi", as an MDI child unless Mode is "Basic".
    ''' </summary>
    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        With TBS_Nasabah_List
            .Status_Form = "From Transaksi"
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Opens the per-customer transaction report for the current account and has it load that
    ''' customer.
    ''' </summary>
    Private Sub btnPrintReport_Click(sender As Object, e As EventArgs) Handles btnPrintReport.Click
        With TBS_Transaksi_Per_Nasabah
            .txtNo_Rek.Text = txtNo_Rek.Text
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .CEK_Nasabah()
        End With
    End Sub

    Private Sub btnTutup_Click(sender As Object, e As EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Points Sumber at the receipt layout this form prints, then opens the layout editor.
    ''' </summary>
    Private Sub btnLayout_Click(sender As Object, e As EventArgs) Handles btnLayout.Click
        Sumber = Application.StartupPath & "\Report\rptTBS_Transaksi.rpt"
        Edit_layout()
    End Sub
    ''' <summary>
    ''' Keeps the transfer inputs in step with the type. Any other type clears the receiving
    ''' account, balances and number, and re-enables the nominal. Transfer regenerates the receiving
    ''' number when a sender number exists, and keeps the nominal disabled and empty until a
    ''' receiving balance has been loaded. Penutupan only shows a warning.
    ''' </summary>
    Private Sub cboJenis_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboJenis.SelectedIndexChanged
        If cboJenis.Text <> "Transfer" Then
            txtNo_Rek_Tf.Text = ""
            txtSaldo_Lalu_Tf.Text = ""
            txtSaldo_Tf.Text = ""
            txtNo_Trx_Tf.Text = ""
            txtNominal.Enabled = True
            txtNo_Rek_Tf.Enabled = False
            btnCari_Tf.Enabled = False
        End If
        If cboJenis.Text = "Penutupan" Then
            MsgBox("Nominal Transaksi Penutupan akan Dijurnal Sebagai Pendapatan Administrasi." & vbCrLf & "Jika Rekening masih aktif, Lakukan Penarikan Terlebih Dahulu", MsgBoxStyle.Exclamation)
        ElseIf cboJenis.Text = "Transfer" Then
            If txtNo_Trx.Text <> "" Then GET_NUM_Tf()
            txtNo_Rek_Tf.Enabled = True
            btnCari_Tf.Enabled = True
            If txtSaldo_Lalu_Tf.Text = "" Then
                txtNominal.Enabled = False
                txtNominal.Text = ""
            Else
                txtNominal.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the same customer list tagged "From Tf", for picking the receiving account.
    ''' </summary>
    Private Sub btnCari_Tf_Click(sender As Object, e As EventArgs) Handles btnCari_Tf.Click
        With TBS_Nasabah_List
            .Status_Form = "From Tf"
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Mirrors txtNo_Rek_KeyDown for the receiving account: it pads to eight digits when AutoNum is
    ''' on and checks the account through CEK_Rekening_Tf.
    ''' </summary>
    Private Sub txtNo_Rek_Tf_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo_Rek_Tf.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek_Tf.Text = "" Then
                btnCari_Tf.PerformClick()
            Else
                If My.Settings.AutoNum = True Then
                    txtNo_Rek_Tf.Text = txtNo_Rek_Tf.Text.ToString.PadLeft(8, "0")
                End If
                CEK_Rekening_Tf()

            End If
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari_Tf.PerformClick()
        End If
    End Sub
End Class
