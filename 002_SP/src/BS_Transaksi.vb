' Handles a teller's single savings transaction. It reserves a transaction number by inserting a
' placeholder row, looks up the account and then its customer, and computes the new balance from
' the posting side of the chosen transaction type. It then fills the reserved row with an UPDATE
' keyed on that number. Input moves from the account box through CEK_Rekening and CEK_Nasabah to
' the amount box, and every change there reruns HITUNG_Saldo; saving then calls SMS with a summary
' and clears the form. While Status is "New" a placeholder row exists, so cancelling, closing or
' changing the date deletes it first.
Imports System.Data.SqlClient
Imports System.Convert
Imports System.Math
Public Class BS_Transaksi
    ''' <summary>
    ''' Holds the transaction types loaded by SELECT_Jenis; its table "MDT_Jenis" is bound as the
    ''' data source of cboJenis.
    ''' </summary>
    Private dsJenis As New DataSet
    ''' <summary>
    ''' Checked against "New" throughout: in that state a placeholder row for txtNo_Trx exists and
    ''' must be discarded on cancel, close or date change, while any other value opens the form for
    ''' editing as allowed by Editing.
    ''' </summary>
    Public Status As String
    ''' <summary>
    ''' Saldo_Lalu, Nominal and Saldo are rewritten by HITUNG_Saldo on every amount change;
    ''' GET_PARAMETER passes Saldo_Lalu and Saldo to the receipt as numbers.
    ''' </summary>
    Dim Saldo_Lalu As Double
    Dim Nominal As Double
    Dim Saldo As Double
    ''' <summary>
    ''' Either "Debet" or "Kredit" as read for the selected type; it decides whether the amount is
    ''' subtracted or added and which of the Debet and Kredit columns receives it. If the lookup
    ''' finds no row it keeps its earlier value.
    ''' </summary>
    Dim Normal_Post As String
    ''' <summary>
    ''' Set by CEK_Nasabah and passed to SMS together with the phone number; it is empty when the
    ''' column can't be read or holds DBNull.
    ''' </summary>
    Dim TelegramID As String
    ''' <summary>
    ''' Set by UPDATE_Transaksi; the save and print handlers stop before messaging and clearing when
    ''' it is False.
    ''' </summary>
    Dim Tersimpan As Boolean

    ''' <summary>
    ''' In "New" state it binds the types, and then calls GET_NUM before INS_NUM, because the insert
    ''' uses the number GET_NUM writes into txtNo_Trx. Selecting index 0 after binding makes the
    ''' first type current. In any other state, Editing decides whether the inputs are enabled or
    ''' locked.
    ''' </summary>
    Sub FIRST_LOAD()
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
        txtNo_Rek.Select()
    End Sub
    Sub GET_NUM()
        ' Finds the highest number already issued today for this branch and computer; the LIKE
        ' prefix ending in % matches every number beginning with KodeCabang, IDKomputer and
        ' today's yyMMdd.
        Dim cmdGetID As SqlCommand = New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM BS_Transaksi WHERE No_Trx LIKE @Prefix", CONN.Open)
        cmdGetID.Parameters.AddWithValue("@Prefix", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd") & "%")
        Dim hasilID As Object = cmdGetID.ExecuteScalar()
        Dim Hitung As Integer
        Dim Depan As String
        Dim strHitung As String
        ' MAX over no rows returns DBNull, so numbering restarts at 1 on a new day or for a new
        ' prefix.
        If hasilID Is DBNull.Value Then
            Hitung = 1
            strHitung = 1
        Else
            ' Takes everything after the first 8 characters as the counter. That lines up with the
            ' prefix when KodeCabang and IDKomputer together are two characters, since the date
            ' adds six. For example, a tail of "00042" gives 42, and then 43.
            Hitung = hasilID.Remove(0, 8)
            Hitung = Hitung + 1
            strHitung = Hitung.ToString
        End If

        ' Left-pads the counter to five digits: 43 has length 2, so Depan is "000" and the number
        ' ends in "00043".
        Dim strLen As Integer = strHitung.Length
        If strLen = 1 Then
            Depan = "0000"
        ElseIf strLen = 2 Then
            Depan = "000"
        ElseIf strLen = 3 Then
            Depan = "00"
        ElseIf strLen = 4 Then
            Depan = "0"
        ElseIf strLen = 5 Then
            Depan = ""
        End If
        strHitung = My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Date.Today, "yyMMdd") & Depan & Hitung.ToString
        txtNo_Trx.Text = strHitung
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Reserves the number by inserting a row holding only No_Trx and the default Kas_ID.
    ''' UPDATE_Transaksi later fills this row's other columns, and DELETE_Transaksi removes it when
    ''' the entry is abandoned. An insert error is only shown, and txtNo_Trx keeps the number.
    ''' </summary>
    Sub INS_NUM()
        Dim cmdINSID As SqlCommand = New SqlCommand
        With cmdINSID
            .Connection = CONN.Open
            .CommandText = "Insert Into BS_Transaksi (No_Trx,Kas_ID) VALUES(@No_Trx,@Kas_ID)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)
            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch eks As Exception
                MessageBox.Show(eks.Message)
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Loads only the type with Kode '2001'; clearing dsJenis first keeps repeated FIRST_LOAD calls
    ''' from appending duplicate rows to the combo's list.
    ''' </summary>
    Sub SELECT_Jenis()
        Try
            cmdJenis = New SqlCommand
            cmdJenis.Connection = CONN.Open
            cmdJenis.CommandType = CommandType.Text
            cmdJenis.CommandText = "Select * From BS_Jenis_Trx WHERE Kode='2001'"
            daJenis = New SqlDataAdapter(cmdJenis)
            dsJenis.Clear()
            daJenis.Fill(dsJenis, "MDT_Jenis")
            CONN.Close()
            dtJenis = dsJenis.Tables("MDT_Jenis")
        Catch kesalahan As Exception
            MsgBox("Program Error" & kesalahan.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Blanks the customer fields and TelegramID, so a failed lookup cannot leave the previous
    ''' customer's phone or ID for the SMS.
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
    ''' Reads the customer by the ID that CEK_Rekening put into txtNo_ID, so it must run after that
    ''' lookup. Appending "" turns DBNull columns into empty text.
    ''' </summary>
    Sub CEK_Nasabah()
        Dim cmdCariNasabah As SqlCommand = New SqlCommand
        ' An unknown or inactive account leaves txtNo_ID empty, so no previous customer stays.
        CLEAR_Nasabah()
        With cmdCariNasabah

            .Connection = CONN.Open
            .CommandText = "SELECT * FROM TBLNasabah WHERE No_ID=@No_ID"
            .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
            Try
                Reader = cmdCariNasabah.ExecuteReader
                If Reader.Read Then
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
                    ' A missing TelegramID column, or a DBNull value assigned to the String,
                    ' throws; either case falls back to an empty ID.
                    Try
                        TelegramID = Reader("TelegramID")
                    Catch ex As Exception
                        TelegramID = ""
                    End Try

                End If
                CONN.Close()
            Catch
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Reads BS_Nasabah_Q by column position: column 8 is the active flag, column 1 the customer ID
    ''' and column 7 the current balance. The column order of that query must stay as it is.
    ''' </summary>
    Sub CEK_Rekening()
        Dim cmdCariREK As SqlCommand = New SqlCommand
        With cmdCariREK

            .Connection = CONN.Open
            .CommandText = "Select * From BS_Nasabah_Q Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            Try
                txtNo_ID.Text = ""
                Reader = cmdCariREK.ExecuteReader
                If Reader.Read Then
                    If Reader.GetBoolean(8) = True Then
                        txtNo_ID.Text = Reader.GetValue(1)
                        ' The previous balance is taken only for a new transaction; a record
                        ' opened for editing keeps the balance already on the form.
                        If Status = "New" Then
                            txtSaldo_Lalu.Text = Format(CDec(Reader.GetValue(7)), "###,##0")
                        End If
                        cboJenis.Focus()
                    Else 'Nasabah Nonaktif
                        MsgBox("Nasabah Nonaktif. Masukkan kembali ID Nasabah, atau tekan F5 untuk mencari.", MsgBoxStyle.Exclamation)
                    End If
                Else
                    MsgBox("Nasabah tidak ditemukan. Masukkan kembali ID Nasabah, atau tekan F5 untuk mencari.", MsgBoxStyle.Exclamation)
                End If
                CONN.Close()
            Catch
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Fetches the posting side ("Debet" or "Kredit") of the type selected in cboJenis.
    ''' HITUNG_Saldo calls it on each recalculation, so a type change takes effect on the next
    ''' amount change.
    ''' </summary>
    Sub Read_Normal_Post()
        Dim cmdNormal_Post As SqlCommand = New SqlCommand
        With cmdNormal_Post
            .Connection = CONN.Open
            .CommandText = "Select (Normal_Post) From BS_Jenis_Trx " & _
                                    "Where Kode=@Kode"
            .Parameters.AddWithValue("@Kode", Convert.ToString(cboJenis.SelectedValue))
        End With
        Try
            Reader = cmdNormal_Post.ExecuteReader
            If Reader.Read Then
                Normal_Post = Reader.GetValue(0)
            End If
            CONN.Close()
        Catch kesalahan As Exception
            MsgBox("Program Error" & kesalahan.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes the new balance from txtSaldo_Lalu and txtNominal, subtracting for "Debet" and
    ''' adding for "Kredit". For example, a previous balance of 250,000 with a Kredit of 50,000
    ''' gives 300,000. It also writes txtNominal itself, which raises TextChanged and re-enters this
    ''' method.
    ''' </summary>
    Sub HITUNG_Saldo()
        Read_Normal_Post()
        Saldo_Lalu = txtSaldo_Lalu.Text
        ' A closing ("Penutupan") always takes the whole previous balance as the amount, so with a
        ' Debet type the new balance comes out as 0.
        If cboJenis.Text = "Penutupan" Then
            txtNominal.Text = txtSaldo_Lalu.Text
        Else
            If txtNominal.Text = "" Then
                txtNominal.Text = 0
            End If
        End If
        ' When the text can't be parsed, TryParse sets Nominal to 0, and the balance then equals
        ' the previous one.
        Double.TryParse(txtNominal.Text, Nominal)
        If Normal_Post = "Debet" Then
            txtNominal.ForeColor = Color.Red
            Saldo = Saldo_Lalu - Nominal
            ' On an overdraw, for example a previous balance of 50,000 and a withdrawal of 70,000
            ' giving -20,000, the amount is replaced by the full previous balance. That change
            ' reruns this method through TextChanged, which overwrites the shared Saldo field
            ' before this outer call formats it.
            If Saldo < 0 Then
                MsgBox("Penarikan melebihi Saldo. Jumlah penarikan akan disesuaikan.")
                txtNominal.Text = Format(CDec(Saldo_Lalu), "###,##0")
                txtNominal.SelectAll()
            End If
        ElseIf Normal_Post = "Kredit" Then
            txtNominal.ForeColor = Color.Blue
            Saldo = Saldo_Lalu + Nominal
        End If
        txtSaldo.Text = Format(CDec(Saldo), "###,##0")

    End Sub
    ''' <summary>
    ''' Fills the row reserved by INS_NUM, matched on No_Trx. Only one of Debet and Kredit receives
    ''' the amount, and the other gets 0, according to Normal_Post from the last calculation. If
    ''' Normal_Post is neither value, those two parameters are never added, the command fails and
    ''' Tersimpan becomes False.
    ''' </summary>
    Sub UPDATE_Transaksi()
        Dim cmdUpdate As SqlCommand = New SqlCommand
        With cmdUpdate
            .Connection = CONN.Open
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
            .Parameters.AddWithValue("@Keterangan", Me.txtKeterangan.Text)
            .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
            .Parameters.AddWithValue("@User_ID", User_ID)
            .CommandText = "UPDATE BS_Transaksi " & _
                                    "SET No_Trx=@No_Trx,No_Rek=@No_Rek,Tgl_Trx=@Tgl_Trx," & _
                                    "Kode_Trx=@Kode_trx,Debet=@Debet,Kredit=@Kredit,Saldo=@Saldo," & _
                                    "Keterangan=@Keterangan,Jurnal_ID=@Jurnal_ID," & _
                                    "User_ID=@User_ID " & _
                                    "WHERE No_Trx=@No_Trx"

        End With
        Try
            cmdUpdate.ExecuteNonQuery()
            ' A successful save marks the transaction as not yet posted, so both buttons still
            ' accept later changes to it.
            Posted = False
            Tersimpan = True
        Catch kesalahan As Exception
            Tersimpan = False
            MsgBox("ERROR Update Transaksi " & kesalahan.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' The single save path shared by btnSimpan_Click and btnPrint_Click; both check Tersimpan
    ''' afterwards.
    ''' </summary>
    Sub SIMPAN()
        UPDATE_Transaksi()
    End Sub
    ''' <summary>
    ''' Clears txtNo_Trx before resetting dtTanggal. If the reset raises ValueChanged in "New"
    ''' state, the row just saved is then not deleted as a placeholder.
    ''' </summary>
    Sub CLEAR_Text()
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
        'data nasabah
        txtNo_ID.Text = ""
        CLEAR_Nasabah()
    End Sub
    ''' <summary>
    ''' Deletes the row whose number is in txtNo_Trx; callers use it to discard the placeholder
    ''' created by INS_NUM.
    ''' </summary>
    Sub DELETE_Transaksi()
        Dim cmdDeleteTrx As SqlCommand = New SqlCommand
        With cmdDeleteTrx
            .Connection = CONN.Open
            .CommandText = "DELETE From BS_Transaksi Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", Me.txtNo_Trx.Text)
        End With
        Try
            cmdDeleteTrx.ExecuteNonQuery()
            CONN.Close()
        Catch kesalahan As Exception
            MsgBox("Program Error" & kesalahan.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Locks only the date, account, type and amount inputs; txtKeterangan stays editable.
    ''' </summary>
    Sub Disable_Content()
        dtTanggal.Enabled = False
        txtNo_Rek.Enabled = False
        cboJenis.Enabled = False
        txtNominal.Enabled = False
    End Sub
    Sub Enable_Content()
        dtTanggal.Enabled = True
        txtNo_Rek.Enabled = True
        cboJenis.Enabled = True
        txtNominal.Enabled = True
    End Sub
    ''' <summary>
    ''' The literal "Auto" is what UPDATE_Transaksi stores in Jurnal_ID, because it passes
    ''' txtJurnal_ID.Text unchanged.
    ''' </summary>
    Sub GET_NUM_JURNAL()
        txtJurnal_ID.Text = "Auto"
    End Sub
    ''' <summary>
    ''' Expects cryRpt to be loaded already. Each block looks up a report parameter by name, adds
    ''' one discrete value and applies it, so every name must exist in the report. Jumlah is the
    ''' formatted amount text, Terbilang is the Bilangan set by btnPrint_Click, and Saldo_Lalu and
    ''' Saldo come from the last HITUNG_Saldo.
    ''' </summary>
    Sub GET_PARAMETER()
        'Data System
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        ' Refreshes Dalsatro, Alamat and Telpon before the first three parameters read them.
        GET_System()
        'Variabel
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Dalsatro")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Dalsatro
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        crParameterFieldLocation = crParameterFieldDefinitions.Item("UserName")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Username
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        crParameterFieldLocation = crParameterFieldDefinitions.Item("No_Rek")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtNo_Rek.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Nama")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtNama.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("No_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtNo_Trx.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Tgl_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = dtTanggal.Value
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Jenis")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = cboJenis.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Saldo_Lalu")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Saldo_Lalu
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Jumlah")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtNominal.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Saldo")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Saldo
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Terbilang")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Bilangan
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

    End Sub
    ''' <summary>
    ''' Reads the System table; with several rows the last one wins, because the loop overwrites the
    ''' values. A read error sets all three to "-".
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
        Catch kesalahan As Exception
            Dalsatro = "-"
            Alamat = "-"
            Telpon = "-"
            CONN.Close()
        End Try
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Enter on an empty account number, or F5, opens the search. Otherwise, with AutoNum on, the
    ''' number is padded to 8 digits ("123" becomes "00000123"). The account lookup then runs before
    ''' the customer lookup, because the second uses the txtNo_ID set by the first.
    ''' </summary>
    Private Sub txtNo_Rek_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                btnCari.PerformClick()
            Else
                If My.Settings.AutoNum = True Then
                    txtNo_Rek.Text = txtNo_Rek.Text.ToString.PadLeft(8, "0")
                End If
                CEK_Rekening()
                CEK_Nasabah()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Closing the form while in "New" state discards the reserved placeholder row.
    ''' </summary>
    Private Sub BS_Transaksi_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Status = "New" Then
            DELETE_Transaksi()
        End If

    End Sub

    ''' <summary>
    ''' Applies the configured colour and then initialises the form's state through FIRST_LOAD.
    ''' </summary>
    Private Sub BS_Transaksi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        FIRST_LOAD()

    End Sub

    ''' <summary>
    ''' Pressing Enter puts 0 into an empty amount so that HITUNG_Saldo has a number, then moves
    ''' focus to the amount.
    ''' </summary>
    Private Sub cboJenis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboJenis.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNominal.Text = "" Then
                txtNominal.Text = 0
            End If
            txtNominal.Select()
        End If
    End Sub

    Private Sub dtTanggal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtTanggal.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNo_Rek.Select()
        End If
    End Sub

    ''' <summary>
    ''' In "New" state a date change discards the current placeholder and reserves a fresh number;
    ''' the empty check skips the delete when no number is held.
    ''' </summary>
    Private Sub dtTanggal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtTanggal.ValueChanged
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
    ''' Enter accepts only a nonzero amount, recalculates, and then reformats with group separators
    ''' (1500000 shows as 1,500,000 where the separator is a comma). Reformatting raises
    ''' TextChanged, so HITUNG_Saldo runs again on the formatted text.
    ''' </summary>
    Private Sub txtNominal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNominal.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNominal.Text = "" Then
                MsgBox("Input Nominal", MsgBoxStyle.Exclamation)
                Exit Sub
            ElseIf txtNominal.Text = 0 Then
                MsgBox("Input Nominal", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            HITUNG_Saldo()
            txtNominal.Text = Format(CDec(txtNominal.Text), "###,##0")
            txtKeterangan.Select()
        End If
    End Sub

    Private Sub txtNominal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNominal.KeyPress
        ' Only digits, the point and backspace (code 8) are let through.
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Every keystroke recalculates, so txtSaldo tracks the amount as it is typed.
    ''' </summary>
    Private Sub txtNominal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNominal.TextChanged
        HITUNG_Saldo()
    End Sub

    ''' <summary>
    ''' An empty description gets the type name, "Tabungan AN. " and the customer name. Only this
    ''' step enables save, print and cancel, so they stay unavailable until the entry reaches the
    ''' description.
    ''' </summary>
    Private Sub txtKeterangan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKeterangan.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKeterangan.Text = "" Then
                txtKeterangan.Text = cboJenis.Text & "Tabungan AN. " & txtNama.Text & ""
            End If
            btnSimpan.Enabled = True
            btnPrint.Enabled = True
            btnBatal.Enabled = True
            btnSimpan.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Refuses posted transactions. The SMS text is built from the form's fields, so it must be
    ''' built before CLEAR_Text. After saving, the state returns to "New"; when the button reads
    ''' "Update", FIRST_LOAD runs again to rebind the types and reserve a number.
    ''' </summary>
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        If Posted = True Then
            MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
        Else
            SIMPAN()
            If Not Tersimpan Then Exit Sub
            'sms
            cmdNUM = txtPhone.Text
            cmdSMS = "m-Transaksi BERHASIL" & vbCr & Now & vbCr & _
                     "No.Rek " & txtNo_Rek.Text & vbCr & _
                     "An. " & txtNama.Text & vbCr & _
                     "Rp. " & Format(CDec(txtNominal.Text), "###,##0") & vbCr & _
                     "Ref. " & txtNo_Trx.Text & vbCr & _
                     cboJenis.Text & vbCr & _
                     "Saldo Rp. " & Format(CDec(txtSaldo.Text), "###,##0") & vbCr & _
                     "Teller: " & User_ID & " "
            'Send SMS
            SMS(cmdNUM, cmdSMS, TelegramID)
            CLEAR_Text()
            btnSimpan.Enabled = False
            btnPrint.Enabled = False
            btnBatal.Enabled = False
            txtNo_Rek.Select()
            Status = "New"
            If btnSimpan.Text = "Update" Then
                FIRST_LOAD()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Discards the placeholder in "New" state, clears the form and resets Status and Posted, so
    ''' the next entry starts as a new transaction.
    ''' </summary>
    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        If Status = "New" Then
            DELETE_Transaksi()
        End If

        CLEAR_Text()
        btnSimpan.Enabled = False
        btnPrint.Enabled = False
        btnBatal.Enabled = False
        dtTanggal.Select()
        Status = "New"
        Posted = False
    End Sub

    ''' <summary>
    ''' Opens BS_Nasabah_List marked "From Transaksi", hosted in MDI_Parent unless Mode is "Basic".
    ''' </summary>
    Private Sub btnCari_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCari.Click
        With BS_Nasabah_List
            .Status_Form = "From Transaksi"
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Follows the same save-and-message steps as btnSimpan_Click, then loads the receipt, sets its
    ''' parameters and prints one copy. The form is cleared only at the end, because GET_PARAMETER
    ''' still reads its fields.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Posted = True Then
            MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
        Else
            ' Converts the amount to Decimal and then Int64; Convert.ToInt64 rounds to the nearest
            ' value with ties to even, so 1500.5 gives 1500. " Rupiah" is appended, and the value
            ' must be set before GET_PARAMETER passes it.
            Bilangan = Terbilang(ToInt64(ToDecimal(ToDecimal(txtNominal.Text)))) & " Rupiah"
            SIMPAN()
            If Not Tersimpan Then Exit Sub
            'sms
            cmdNUM = txtPhone.Text
            cmdSMS = "m-Transaksi BERHASIL" & vbCr & Now & vbCr & _
                     "No.Rek " & txtNo_Rek.Text & vbCr & _
                     "An. " & txtNama.Text & vbCr & _
                     "Rp. " & Format(CDec(txtNominal.Text), "###,##0") & vbCr & _
                     "Ref. " & txtNo_Trx.Text & vbCr & _
                     cboJenis.Text & vbCr & _
                     "Saldo Rp. " & Format(CDec(txtSaldo.Text), "###,##0") & vbCr & _
                     "Teller: " & User_ID & " "
            'Send SMS
            SMS(cmdNUM, cmdSMS, TelegramID)
            GET_System()
            ' Closes the previously loaded report before loading the receipt file again.
            cryRpt.Close()
            cryRpt.Load(Application.StartupPath & "\Report\rptBS_Transaksi.rpt")
            GET_PARAMETER()
            CrDBLogin()
            CR.ReportSource = cryRpt
            cryRpt.PrintToPrinter(1, False, 1, 0)
            CLEAR_Text()
            btnSimpan.Enabled = False
            btnPrint.Enabled = False
            btnBatal.Enabled = False
            dtTanggal.Select()
            Status = "New"

        End If
    End Sub

    ''' <summary>
    ''' Copies the account number into BS_Transaksi_Per_Nasabah before calling its CEK_Nasabah, so
    ''' that form's lookup uses this account.
    ''' </summary>
    Private Sub btnPrintReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrintReport.Click
        With BS_Transaksi_Per_Nasabah
            .txtNo_Rek.Text = txtNo_Rek.Text
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .CEK_Nasabah()
        End With
    End Sub

    Private Sub btnTutup_Click(sender As Object, e As EventArgs) Handles btnTutup.Click
        Close()
    End Sub

    ''' <summary>
    ''' Points Sumber at the same receipt file that btnPrint_Click loads, then calls Edit_layout.
    ''' </summary>
    Private Sub btnLayout_Click(sender As Object, e As EventArgs) Handles btnLayout.Click
        Sumber = Application.StartupPath & "\Report\rptBS_Transaksi.rpt"
        Edit_layout()
    End Sub
End Class
