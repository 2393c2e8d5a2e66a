' Records one transaction for a savings account whose amount is built from waste items priced per
' unit, and can print a receipt for it. In "New" status GET_NUM picks the next number for today's
' prefix and INS_NUM inserts a row holding only that number and Kas_ID. Later steps fill that same
' row. Item lines go to BS_Transaksi_Detail, and their total flows through txtSubtotal into
' txtNominal. Each change to txtNominal reruns HITUNG_Saldo, which uses Normal_Post from
' BS_Jenis_Trx to add or subtract. Save and print UPDATE the reserved row, while cancelling or
' closing in "New" status deletes it and its detail lines.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Public Class BS_Penerimaan
    ''' <summary>
    ''' Holds the transaction kinds bound to cboJenis. SELECT_Jenis clears it before each fill so
    ''' reloading does not duplicate rows.
    ''' </summary>
    Private dsJenis As New DataSet
    ''' <summary>
    ''' Compared only with "New". Any other value means an existing transaction is open, and
    ''' FIRST_LOAD then neither reserves a number nor binds cboJenis.
    ''' </summary>
    Public Status As String
    ''' <summary>
    ''' Set by HITUNG_Saldo from the text boxes and read again by GET_PARAMETER. The printed
    ''' previous balance and new balance are therefore the values from the last recalculation.
    ''' </summary>
    Dim Saldo_Lalu, Nominal, Saldo As Double
    ''' <summary>
    ''' Holds "Debet" or "Kredit" as read by Read_Normal_Post. It decides both the sign in
    ''' HITUNG_Saldo and which amount column UPDATE_Transaksi fills. If no row matches, it keeps its
    ''' previous value.
    ''' </summary>
    Dim Normal_Post As String
    ''' <summary>
    ''' Line number for the next detail row. GET_IDx sets it and INS_Detail writes it, so the two
    ''' must run in that order.
    ''' </summary>
    Dim Idx As Integer
    ''' <summary>
    ''' Filled by CEK_Nasabah and passed to SMS after a successful save. It is reset to empty
    ''' whenever the customer fields are cleared.
    ''' </summary>
    Dim TelegramID As String = ""
    ''' <summary>
    ''' Set to False at the start of UPDATE_Transaksi and to True only after the UPDATE succeeds.
    ''' Save and print stop here when it is False, so no message is sent and the form is not
    ''' cleared.
    ''' </summary>
    Dim Tersimpan As Boolean

#Region "PROCEDURE"
    ''' <summary>
    ''' In "New" status the number is reserved before the combo index is set, because GET_NUM must
    ''' fill txtNo_Trx before INS_NUM can insert it. Otherwise Editing decides whether the inputs
    ''' stay usable. The item combos are loaded in both cases, and the item name stays disabled
    ''' until CEK_Rekening finds an active account.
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
            If Editing Then
                Enable_Content()
            Else
                MsgBox("Anda Tidak Dapat Melakukan Perubahan Terhadap Data Ini. ", MsgBoxStyle.Exclamation)
                Disable_Content()
            End If
        End If
        Populate_Combo()
        txtNo_Rek.Select()

        txtNamaSampah.Enabled = False
    End Sub

    Sub GET_NUM()
        Dim iNumber As Integer
        Dim sNumber As String
        Dim iLength As Integer
        Dim sCode As String

        Dim cmdMax As SqlCommand
        ' The LIKE prefix is branch code, computer ID and today's date as yyMMdd, so numbering
        ' restarts for each date and each computer.
        cmdMax = New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM BS_Transaksi WHERE No_Trx LIKE @Prefix", CONN.Open)
        cmdMax.Parameters.AddWithValue("@Prefix", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd") & "%")
        Dim MaxID As Object = cmdMax.ExecuteScalar()

        ' With no number yet for the prefix, MAX returns DBNull and numbering starts at 1.
        If MaxID Is DBNull.Value Then
            iNumber = 1
            sNumber = 1
        Else
            ' The first eight characters are dropped and the remaining text is converted
            ' late-bound to an integer before one is added.
            iNumber = MaxID.Remove(0, 8)
            iNumber = iNumber + 1
            sNumber = iNumber.ToString()
        End If

        ' Zero-pads the sequence to five digits, so 7 becomes "00007" and 123 becomes "00123".
        ' With six or more digits no branch matches, sCode stays Nothing and adds no characters.
        iLength = sNumber.Length
        If iLength = 1 Then
            sCode = "0000"
        ElseIf iLength = 2 Then
            sCode = "000"
        ElseIf iLength = 3 Then
            sCode = "00"
        ElseIf iLength = 4 Then
            sCode = "0"
        ElseIf iLength = 5 Then
            sCode = ""
        End If
        sNumber = My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Date.Today, "yyMMdd") & sCode & iNumber.ToString
        txtNo_Trx.Text = sNumber
        CONN.Close()

    End Sub

    ''' <summary>
    ''' Reserves the number by inserting a row with only No_Trx and Kas_ID. The row must exist
    ''' because UPDATE_Transaksi matches on No_Trx and has nothing to update otherwise. A failure
    ''' only shows the message, so txtNo_Trx still shows an unreserved number.
    ''' </summary>
    Sub INS_NUM()
        Dim CMD As New SqlCommand ' Create a new SqlCommand object.
        With CMD
            .Connection = CONN.Open()
            .CommandText = "Insert Into BS_Transaksi (No_Trx,Kas_ID) " & _
                          "VALUES(" & _
                       "@No_Trx,@Kas_ID)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            .Parameters.AddWithValue("@Kas_ID", MDI_Parent.BS_Debet)
            Try
                .ExecuteNonQuery()
                CONN.Close()

            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()

            End Try
        End With
    End Sub

    Sub SELECT_Jenis()
        Try
            cmdJenis = New SqlCommand
            cmdJenis.Connection = CONN.Open()
            cmdJenis.CommandType = CommandType.Text
            ' Only the kind with code 1001 is loaded, so cboJenis offers that single entry.
            cmdJenis.CommandText = "Select * From BS_Jenis_Trx WHERE Kode='" & "1001" & "'"
            daJenis = New SqlDataAdapter(cmdJenis)
            dsJenis.Clear()
            daJenis.Fill(dsJenis, "MDT_Jenis")
            CONN.Close()
            dtJenis = dsJenis.Tables("MDT_Jenis")
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Clears every customer field and TelegramID, so a lookup that finds nothing leaves no data
    ''' from the previous customer.
    ''' </summary>
    Private Sub CLEAR_Nasabah()
        txtNo_Identitas.Text = ""
        txtNama.Text = ""
        txtAlamat.Text = ""
        txtPekerjaan.Text = ""
        txtPhone.Text = ""
        txtTempat_L.Text = ""
        txtTanggal_L.Text = ""
        txtAgama.Text = ""
        txtSex.Text = ""
        TelegramID = ""
    End Sub

    Sub CEK_Nasabah()
        Dim CMD As New SqlCommand ' Create a new SqlCommand object.
        CLEAR_Nasabah()
        With CMD
            .Connection = CONN.Open
            .CommandText = "SELECT * " & _
                "FROM TBLNasabah " & _
                "WHERE No_ID=@No_ID"
            .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
            Try
                Reader = CMD.ExecuteReader()
                ' Fields are cleared first and then filled in order; a null field gives empty
                ' text. Any other failure stops filling at that point, and a message is shown.
                If Reader.Read = True Then
                    txtNo_Identitas.Text = Reader.Item("No_Identitas") & ""
                    txtNama.Text = Reader.Item("Nama_Nasabah") & ""
                    txtAlamat.Text = Reader.Item("Alamat") & ""
                    txtPekerjaan.Text = Reader.Item("Pekerjaan") & ""
                    txtPhone.Text = Reader.Item("Telephone") & ""
                    txtTempat_L.Text = Reader.Item("TempatLahir") & ""
                    txtTanggal_L.Text = Reader.Item("TanggalLahir") & ""
                    txtAgama.Text = Reader.Item("Agama") & ""
                    txtSex.Text = Reader.Item("Sex") & ""
                    Try
                        ' VB cannot assign DBNull to a String, and a missing column throws. Either
                        ' case lands in the catch and leaves TelegramID empty.
                        TelegramID = Reader.Item("TelegramID")
                    Catch ex As Exception

                        TelegramID = ""
                    End Try

                End If
            Catch ex As Exception
                MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Reads the view by column position, so its column order matters. Position 8 is the active
    ''' flag, 1 is the customer ID and 7 is the balance.
    ''' </summary>
    Sub CEK_Rekening()
        Dim CMD As New SqlCommand ' Create a new SqlCommand object.
        ' Cleared first so that an unknown or inactive account leaves no customer ID. CEK_Nasabah,
        ' which runs next, then finds no row.
        txtNo_ID.Text = ""
        With CMD
            .Connection = CONN.Open
            .CommandText = "Select * From BS_Nasabah_Q Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            Try
                Reader = CMD.ExecuteReader
                If Reader.Read Then
                    If Reader.GetBoolean(8) Then
                        txtNo_ID.Text = Reader.GetValue(1)
                        ' The previous balance is taken from the account only for new
                        ' transactions. An open existing transaction keeps the value already on
                        ' the form.
                        If Status = "New" Then
                            ' "###,##0" adds group separators and drops decimals. With a comma
                            ' separator, 1234567.4 shows as "1,234,567".
                            txtSaldo_Lalu.Text = Format(CDec(Reader.GetValue(7)), "###,##0")
                        End If
                        txtNamaSampah.Enabled = True
                        txtNamaSampah.Select()
                    Else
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

    Sub Read_Normal_Post()
        Dim CMD As New SqlCommand ' Create a new SqlCommand object.
        With CMD
            .Connection = CONN.Open()
            .CommandText = "Select (Normal_Post) From BS_Jenis_Trx Where Kode=@Kode"
            ' When nothing is selected, an empty code is sent. No row matches, and Normal_Post
            ' keeps its earlier value.
            .Parameters.AddWithValue("@Kode", If(cboJenis.SelectedValue, ""))
        End With
        Try
            Reader = CMD.ExecuteReader()
            If Reader.Read Then
                Normal_Post = Reader.GetValue(0)
            End If
            CONN.Close()
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Text is converted to Double implicitly. Formatted text such as "50,000" converts under a
    ''' culture that uses comma grouping.
    ''' </summary>
    Sub HITUNG_Saldo()
        Read_Normal_Post()
        Saldo_Lalu = txtSaldo_Lalu.Text
        ' A "Penutupan" transaction forces the amount to the whole previous balance. Writing
        ' txtNominal re-enters this method through txtNominal_TextChanged.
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
            ' Example: previous balance 50,000 and withdrawal 70,000 give -20,000. The amount is
            ' rewritten to 50,000, which triggers TextChanged again, and the inner run sets Saldo
            ' to 0. Because Saldo is a field, the line below also shows 0.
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
    ''' Fills in the row reserved by INS_NUM. The WHERE clause on No_Trx means that without the
    ''' reserved row, zero rows change and it still counts as saved.
    ''' </summary>
    Sub UPDATE_Transaksi()
        Dim CMD As New SqlCommand ' Create a new SqlCommand object.
        Tersimpan = False
        With CMD
            .Connection = CONN.Open()
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .Parameters.AddWithValue("@Tgl_Trx", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Kode_Trx", cboJenis.SelectedValue)

            ' Only one of the two amount columns carries the value, and the other gets 0. With any
            ' other Normal_Post neither parameter exists, the command fails in the catch, and
            ' Tersimpan stays False.
            If Normal_Post = "Debet" Then
                .Parameters.AddWithValue("@Debet", Convert.ToDecimal(txtNominal.Text))
                .Parameters.AddWithValue("@Kredit", 0)
            ElseIf Normal_Post = "Kredit" Then
                .Parameters.AddWithValue("@Debet", 0)
                .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(txtNominal.Text))
            End If

            ' The displayed texts are parsed with the current culture, so grouped text such as
            ' "1,250,000" is accepted.
            .Parameters.AddWithValue("@Saldo", Convert.ToDecimal(txtSaldo.Text))
            .Parameters.AddWithValue("@Keterangan", txtKeterangan.Text)
            .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
            .Parameters.AddWithValue("@User_ID", User_ID)

            .CommandText = "UPDATE BS_Transaksi SET No_Trx=@No_Trx,No_Rek=@No_Rek,Tgl_Trx=@Tgl_Trx,Kode_Trx=@Kode_trx,Debet=@Debet,Kredit=@Kredit,Saldo=@Saldo,Keterangan=@Keterangan,Jurnal_ID=@Jurnal_ID,User_ID=@User_ID WHERE No_Trx=@No_Trx"
        End With
        Try
            CMD.ExecuteNonQuery()
            ' A successful save also clears the shared Posted flag.
            Posted = False
            Tersimpan = True
        Catch ex As Exception
            MsgBox("ERROR Update Transaksi " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Sub SIMPAN()
        UPDATE_Transaksi()
    End Sub

    ''' <summary>
    ''' Setting txtNominal to 0 triggers a recalculation. Because txtNo_Trx is blanked first, a date
    ''' change here does not delete a saved row through dtTanggal_ValueChanged.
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
        txtKeterangan.Text = "Setoran Sampah"
        txtNo_ID.Text = ""
        CLEAR_Nasabah()

    End Sub

    Sub DELETE_Transaksi()
        Dim CMD As New SqlCommand ' Create a new SqlCommand object.
        Try
            With CMD
                .Connection = CONN.Open
                .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
                .CommandText = "DELETE From BS_Transaksi Where No_Trx=@No_Trx"
                .ExecuteNonQuery()
                .CommandText = "DELETE From BS_Transaksi_Detail Where No_Trx=@No_Trx"
                .ExecuteNonQuery()
            End With
        Catch ex As Exception
            MsgBox("ERROR ON DELETE " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Only date, account, kind and amount are locked. The item inputs and description stay
    ''' editable.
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
    ''' Both item combos are bound to the same DataTable instance. Under the form's BindingContext
    ''' they share one position, so choosing a code also moves the name list. Clearing Text
    ''' afterwards leaves neither combo showing a preselected item.
    ''' </summary>
    Sub Populate_Combo()
        Dim cmdSampah As SqlCommand
        Dim sdaSampah As SqlDataAdapter
        Dim dsSampah As New DataSet
        Dim dtSampah As New DataTable
        Try
            cmdSampah = New SqlCommand
            cmdSampah.Connection = CONN.Open
            cmdSampah.CommandType = CommandType.Text
            cmdSampah.CommandText = "Select * From BS_Sampah"
            sdaSampah = New SqlDataAdapter(cmdSampah)
            dsSampah.Clear()
            sdaSampah.Fill(dsSampah, "MDT_cboSampah")
            CONN.Close()
            dtSampah = dsSampah.Tables("MDT_cboSampah")
            With txtKodeSampah
                .DataSource = dsSampah.Tables("MDT_cboSampah")
                .DisplayMember = "Kode"
                .ValueMember = "Kode"
                .Text = ""
            End With

            With txtNamaSampah
                .DataSource = dsSampah.Tables("MDT_cboSampah")
                .DisplayMember = "Nama"
                .ValueMember = "Nama"
                .Text = ""
            End With

        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Looks an item up by code. On success it fills price and unit and moves focus to quantity. On
    ''' failure it clears them and returns focus for another try.
    ''' </summary>
    Sub CEK_Sampah()
        Dim cmd As New SqlCommand
        Try
            With cmd
                .Connection = CONN.Open
                .CommandText = "SELECT * FROM BS_Sampah WHERE Kode=@Kode"
                .Parameters.AddWithValue("@Kode", txtKodeSampah.Text)
            End With
            Reader = cmd.ExecuteReader
            If Reader.Read = True Then
                txtNamaSampah.Text = Reader.Item("Nama")
                txtH_Beli.Text = Format(CDec(Reader.Item("H_Beli")), "###,##0")
                lblSatuan.Text = Reader.Item("Satuan")
                txtQty.Select()
            Else
                MsgBox("Sampah dengan Kode " & txtKodeSampah.Text & " Tidak Ditemukan.", MsgBoxStyle.Exclamation)
                txtNamaSampah.Text = ""
                txtH_Beli.Text = ""
                lblSatuan.Text = ""
                txtKodeSampah.Select()
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of CEK_Sampah that looks up by name and fills the code instead.
    ''' </summary>
    Sub CEK_Sampah2()
        Dim cmd As New SqlCommand
        Try
            With cmd
                .Connection = CONN.Open
                .CommandText = "SELECT * FROM BS_Sampah WHERE Nama=@Nama"
                .Parameters.AddWithValue("@Nama", txtNamaSampah.Text)
            End With
            Reader = cmd.ExecuteReader
            If Reader.Read = True Then
                txtKodeSampah.Text = Reader.Item("Kode")
                txtH_Beli.Text = Format(CDec(Reader.Item("H_Beli")), "###,##0")
                lblSatuan.Text = Reader.Item("Satuan")
                txtQty.Select()
            Else
                MsgBox("Sampah dengan Nama " & txtNamaSampah.Text & " Tidak Ditemukan.", MsgBoxStyle.Exclamation)
                txtKodeSampah.Text = ""
                txtH_Beli.Text = ""
                lblSatuan.Text = ""
                txtNamaSampah.Select()
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Sub GET_IDx()
        Dim iIdx As Integer
        Dim sIdx As String

        Dim cmdMax As SqlCommand
        cmdMax = New SqlCommand("SELECT MAX([Idx]) AS MaxIDx FROM BS_Transaksi_Detail WHERE No_Trx=@No_Trx", CONN.Open)
        cmdMax.Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
        Dim MaxIDx As Object = cmdMax.ExecuteScalar()

        If MaxIDx Is DBNull.Value Then
            iIdx = 1
        Else
            sIdx = MaxIDx
            iIdx = MaxIDx + 1
        End If
        Idx = iIdx.ToString()
        CONN.Close()

    End Sub

    ''' <summary>
    ''' The INSERT lists no columns, so the values must follow the table's column order exactly.
    ''' </summary>
    Sub INS_Detail()
        Dim CMD As New SqlCommand ' Create a new SqlCommand object.
        Try
            With CMD
                .Connection = CONN.Open
                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
                .Parameters.AddWithValue("@Idx", Idx)
                .Parameters.AddWithValue("@Kode", txtKodeSampah.Text)
                .Parameters.AddWithValue("@Nama", txtNamaSampah.Text)
                .Parameters.AddWithValue("@H_Beli", Convert.ToDecimal(txtH_Beli.Text))
                .Parameters.AddWithValue("@Qty", Convert.ToDecimal(txtQty.Text))
                .Parameters.AddWithValue("@Satuan", lblSatuan.Text)
                ' The subtotal is computed here rather than read from the grid. A price of "2,500"
                ' and quantity 1.5 store 3750.
                .Parameters.AddWithValue("@Subtotal", Convert.ToDecimal(txtH_Beli.Text) * Convert.ToDecimal(txtQty.Text))
                .CommandText = "INSERT INTO BS_Transaksi_Detail VALUES(@No_Trx,@Idx,@Kode,@Nama,@H_Beli,@Qty,@Satuan,@Subtotal)"
                .ExecuteNonQuery()

            End With
        Catch ex As Exception
            MsgBox("ERROR INSERT DETAIL " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Lines are listed newest first. No_Trx and Satuan are hidden because they add nothing for the
    ''' current transaction.
    ''' </summary>
    Sub FILL_DG()
        Dim cmd As SqlCommand
        Dim sda As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Try
            cmd = New SqlCommand
            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "Select * From BS_Transaksi_Detail WHERE No_Trx=@No_Trx Order by Idx DESC"
            cmd.Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            sda = New SqlDataAdapter(cmd)
            ds.Clear()
            sda.Fill(ds, "MDT_BS_Detail")
            CONN.Close()
            dt = ds.Tables("MDT_BS_Detail")
            With DG
                .DataSource = ds.DefaultViewManager
                .DataMember = "MDT_BS_Detail"
            End With
            With DG
                .Columns("No_Trx").Visible = False
                With .Columns("Idx")
                    .HeaderText = "No"
                    .Width = 30
                End With
                .Columns("Kode").Width = 50
                .Columns("Nama").Width = 100
                With .Columns("H_Beli")
                    .Width = 60
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0"
                End With
                With .Columns("Qty")
                    .Width = 40
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0"
                End With
                .Columns("Satuan").Visible = False
                With .Columns("Subtotal")
                    .Width = 80
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0"
                End With
            End With
        Catch ex As Exception
            MsgBox("ERROR FILL DG " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' ISNULL turns an empty transaction into 0. Writing txtSubtotal fires txtSubtotal_TextChanged,
    ''' which copies the value into txtNominal and so recalculates the balance.
    ''' </summary>
    Sub SUM_DG()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "SELECT ISNULL(SUM(Subtotal),0) " & _
                "FROM BS_Transaksi_Detail WHERE No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
        End With
        Reader = CMD.ExecuteReader
        If Reader.Read Then
            txtSubtotal.Text = Format(CDec(Reader.GetValue(0)), "###,##0")
        End If

    End Sub

    ''' <summary>
    ''' No journal number is generated on this form. The text "Auto" is what UPDATE_Transaksi stores
    ''' as Jurnal_ID.
    ''' </summary>
    Sub GET_NUM_JURNAL()
        txtJurnal_ID.Text = "Auto"
    End Sub

    ''' <summary>
    ''' Each block looks up a report parameter by name, adds one discrete value and applies it. The
    ''' names must match the report's parameters. Company values come from GET_System, and Bilangan
    ''' must be set before this runs.
    ''' </summary>
    Sub GET_PARAMETER()
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        GET_System()

        'Add parameter to Report.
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

        ' The amount is passed as the formatted text. The two balances are passed as the numeric
        ' fields from HITUNG_Saldo.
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
    ''' Loops over every row, so the last row's values win. A failure while reading substitutes "-"
    ''' for all three values. The fourth selected column is not read.
    ''' </summary>
    Sub GET_System()
        cmdSystem = New SqlCommand
        With cmdSystem
            .Connection = CONN.Open
            .CommandText = "SELECT " & _
                "(NamaPerusahaan)," & _
                "(Alamat)," & _
                "(Tlp)," & _
                "(Promo) " & _
                "FROM System"
        End With
        Reader = cmdSystem.ExecuteReader()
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

#End Region

    ''' <summary>
    ''' Enter on an empty box opens the search form, as F5 does. Otherwise the account is checked,
    ''' then the customer, then the existing lines and their total, which flows into the amount.
    ''' </summary>
    Private Sub txtNo_Rek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                btnCari.PerformClick()
                Exit Sub
            Else
                ' With AutoNum on, the account number is left-padded with zeros to eight
                ' characters, so "123" becomes "00000123".
                If My.Settings.AutoNum = True Then txtNo_Rek.Text = txtNo_Rek.Text.ToString.PadLeft(8, "0"c)
                CEK_Rekening()
                CEK_Nasabah()
                FILL_DG()
                SUM_DG()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Removes a number reserved but not saved. After a save the number box is empty, so the delete
    ''' matches no rows.
    ''' </summary>
    Private Sub BS_Transaksi_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Status = "New" Then
            DELETE_Transaksi()
        End If
    End Sub

    Private Sub BS_Transaksi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        FIRST_LOAD()
    End Sub

    Private Sub cboJenis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboJenis.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNominal.Text = "" Then txtNominal.Text = 0
            txtNominal.Select()
        End If
    End Sub

    Private Sub dtTanggal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtTanggal.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNo_Rek.Select()
        End If
    End Sub

    ''' <summary>
    ''' The date is part of the transaction number. In "New" status a date change therefore discards
    ''' the reserved row and reserves a number under the new date's prefix.
    ''' </summary>
    Private Sub dtTanggal_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtTanggal.ValueChanged
        If Status = "New" Then
            If txtNo_Trx.Text <> "" Then DELETE_Transaksi()
            GET_NUM()
            INS_NUM()
            GET_NUM_JURNAL()
        End If
    End Sub

    Private Sub txtNominal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNominal.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNominal.Text = "" Then
                MsgBox("Input Nominal", MsgBoxStyle.Exclamation)
                Exit Sub
            ElseIf txtNominal.Text = 0 Then
                MsgBox("Input Nominal", MsgBoxStyle.Exclamation)
                Exit Sub
            Else
                HITUNG_Saldo()
                ' Reformats the amount after recalculating. The rewrite fires TextChanged, which
                ' runs HITUNG_Saldo once more with the formatted value.
                txtNominal.Text = Format(CDec(txtNominal.Text), "###,##0")
                txtKeterangan.Select()
            End If
        End If
    End Sub

    Private Sub txtNominal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNominal.KeyPress
        ' Only digits, '.', '-' and backspace (code 8) pass. Any other key becomes Chr(0) and is
        ' dropped.
        If (((InStr("0123456789.-", e.KeyChar) = 0) And Not (Asc(e.KeyChar) = 8))) Then e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Any change to the amount, typed or copied from txtSubtotal, recomputes the balance.
    ''' HITUNG_Saldo therefore runs on every keystroke that leaves a number or an empty box, and runs again whenever it rewrites
    ''' txtNominal itself.
    ''' </summary>
    Private Sub txtNominal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNominal.TextChanged
        Dim nNominal As Decimal
        ' Partial input such as "-" or "." exits here, so HITUNG_Saldo never converts unparsable
        ' text. Empty text continues with nNominal at 0.
        If txtNominal.Text <> "" AndAlso Not Decimal.TryParse(txtNominal.Text, nNominal) Then Exit Sub
        ' The buttons are turned on only for a positive amount. This handler never turns them off.
        If nNominal > 0 Then
            btnSimpan.Enabled = True
            btnBatal.Enabled = True
            btnPrint.Enabled = True
        End If

        HITUNG_Saldo()
    End Sub

    Private Sub txtKeterangan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKeterangan.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' A blank description gets a default built from the kind's text and the customer name.
            If txtKeterangan.Text = "" Then txtKeterangan.Text = cboJenis.Text & "Tabungan AN. " & txtNama.Text & ""
            btnSimpan.Enabled = True
            btnPrint.Enabled = True
            btnBatal.Enabled = True
            btnSimpan.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A posted transaction blocks saving. The message and form reset happen only after
    ''' UPDATE_Transaksi succeeds.
    ''' </summary>
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        If Posted = True Then
            MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
            Exit Sub
        End If
        SIMPAN()
        If Not Tersimpan Then Exit Sub

        cmdNUM = txtPhone.Text
        ' Chr(13) separates the lines of the message. It is built from the form fields before
        ' CLEAR_Text wipes them.
        cmdSMS = "m-Transaksi BERHASIL" & Chr(13) & Now & Chr(13) & "No.Rek " & txtNo_Rek.Text & Chr(13) & "An. " & txtNama.Text & Chr(13) & "Rp. " & Format(CDec(txtNominal.Text), "###,##0") & Chr(13) & "Ref. " & txtNo_Trx.Text & Chr(13) & cboJenis.Text & Chr(13) & "Saldo Rp. " & Format(CDec(txtSaldo.Text), "###,##0") & Chr(13) & "Teller: " & User_ID & " "
        SMS(cmdNUM, cmdSMS, TelegramID)

        CLEAR_Text()
        btnSimpan.Enabled = False
        btnPrint.Enabled = False
        btnBatal.Enabled = False
        txtNo_Rek.Select()
        Status = "New"
        ' In "Update" mode a fresh number is reserved by rerunning FIRST_LOAD under the new "New"
        ' status. FILL_DG then shows the empty grid for the blank number.
        If btnSimpan.Text = "Update" Then FIRST_LOAD()
        FILL_DG()

    End Sub

    ''' <summary>
    ''' A new transaction's reserved row and lines are deleted. An existing one is left in the
    ''' database, and only the form is reset.
    ''' </summary>
    Private Sub btnBatal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBatal.Click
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

    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        With BS_Nasabah_List
            .Status_Form = "From Penerimaan"
            ' The search form is made an MDI child except in "Basic" mode.
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Posted = True Then
            MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The amount in words is computed before saving, while txtNominal still holds the amount.
        Bilangan = Terbilang(Convert.ToDecimal(Convert.ToDecimal(txtNominal.Text))) & " Rupiah"
        SIMPAN()
        If Not Tersimpan Then Exit Sub

        cmdNUM = txtPhone.Text
        cmdSMS = "m-Transaksi BERHASIL" & Chr(13) & Now & Chr(13) & "No.Rek " & txtNo_Rek.Text & Chr(13) & "An. " & txtNama.Text & Chr(13) & "Rp. " & Format(CDec(txtNominal.Text), "###,##0") & Chr(13) & "Ref. " & txtNo_Trx.Text & Chr(13) & cboJenis.Text & Chr(13) & "Saldo Rp. " & Format(CDec(txtSaldo.Text), "###,##0") & Chr(13) & "Teller: " & User_ID & " "
        SMS(cmdNUM, cmdSMS, TelegramID)

        ' Report parameters read the form fields, so loading, filling and printing must all finish
        ' before CLEAR_Text. One copy is sent to the default printer.
        GET_System()
        cryRpt.Close()
        Call cryRpt.Load(Application.StartupPath & "\Report\rptBS_Setoran.rpt")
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
        If btnSimpan.Text = "Update" Then FIRST_LOAD()
    End Sub

    ''' <summary>
    ''' Passes the account number to the per-customer report form and has it run its own customer
    ''' lookup after showing.
    ''' </summary>
    Private Sub btnPrintReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintReport.Click
        With BS_Transaksi_Per_Nasabah
            .txtNo_Rek.Text = txtNo_Rek.Text
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .CEK_Nasabah()
        End With
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        ' Closing raises FormClosed, which deletes an unsaved reservation.
        Me.Close()
    End Sub

    Private Sub btnLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLayout.Click
        ' Points Sumber at the same report file that btnPrint prints before Edit_layout runs.
        Sumber = Application.StartupPath & "\Report\rptBS_Setoran.rpt"
        Edit_layout()
    End Sub

    ''' <summary>
    ''' Enter with an empty code does nothing; otherwise the item is looked up by code.
    ''' </summary>
    Private Sub txtKodeSampah_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodeSampah.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKodeSampah.Text = "" Then
                Exit Sub
            Else
                CEK_Sampah()
            End If
        End If
    End Sub

    Private Sub txtNamaSampah_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNamaSampah.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNamaSampah.Text = "" Then
                Exit Sub
            Else
                CEK_Sampah2()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Links the item total to the amount, so every SUM_DG result recalculates the balance.
    ''' </summary>
    Private Sub txtSubtotal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubtotal.TextChanged
        txtNominal.Text = txtSubtotal.Text
    End Sub

    ''' <summary>
    ''' GET_IDx must run before INS_Detail so the new line gets the next number. The grid and total
    ''' then refresh, and the item inputs are cleared for the next item.
    ''' </summary>
    Private Sub txtQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtQty.Text = "" Then
                Exit Sub
            Else
                GET_IDx()
                INS_Detail()
                FILL_DG()
                SUM_DG()
                txtKodeSampah.Text = ""
                txtNamaSampah.Text = ""
                txtH_Beli.Text = ""
                txtQty.Text = ""
                lblSatuan.Text = ""
                txtNamaSampah.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the amount box, quantity accepts no minus sign, only digits, '.' and backspace.
    ''' </summary>
    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        If (((InStr("0123456789.", e.KeyChar) = 0) And Not (Asc(e.KeyChar) = 8))) Then e.KeyChar = Chr(0)
    End Sub

End Class
