' Manages one revolving-credit account row in the KRK_Nasabah table and its opening ledger entry
' in KRK_Transaksi. When the form opens in "New" mode, FIRST_Load suggests the next account
' number. Pressing Enter on that number runs CEK_Rekening, which either loads the stored row
' (Status "Edit", save caption "Update") or starts a new one. Enter then moves focus through the
' fields in a fixed chain (customer ID, interest rates, opening date, term, limit, admin percent,
' stamp duty, notary, insurance, collateral, agreement number, opening balance), filling defaults
' and deriving the due date and admin amount on the way. btnSimpan inserts or updates by its
' caption, then rewrites the opening transaction and logs the action. The Status field, the save
' button caption and the shared connection, reader and report objects carry state between these
' steps.
Imports System.Data
Imports System.Data.SqlClient

Public Class KRK_Nasabah
    ''' <summary>
    ''' Either "New" or "Edit". Callers must set it before the form loads. CEK_Rekening and
    ''' btnSimpan_Click update it, and it decides which defaults the Enter handlers fill in and
    ''' whether txtSaldo_Awal is editable.
    ''' </summary>
    Public Status As String
    ''' <summary>
    ''' Resets the form to the "enter an account number" state: fields cleared, save and cancel
    ''' disabled, the account marked active, and only the account number box enabled and focused.
    ''' </summary>
    Sub FIRST_Load()
        CLEAR_text()
        btnSimpan.Enabled = False
        btnBatal.Enabled = False
        chkAktif.CheckState = CheckState.Checked
        btnSimpan.Text = "Simpan"
        ' GET_NUM runs after CLEAR_text because it writes to txtNo_Rek, which CLEAR_text leaves
        ' alone.
        GET_NUM()
        txtNo_Rek.Enabled = True
        txtNo_Rek.Select()
    End Sub
    ''' <summary>
    ''' Suggests the next account number as the highest stored No_Rek plus one, left-padded with
    ''' zeros to eight digits.
    ''' </summary>
    Sub GET_NUM()
        Dim MaxID As String
        Dim Str As String
        Dim Length As Integer
        Try
            ' MAX is taken over the stored text, so padding every number to eight digits is what
            ' keeps text order the same as numeric order.
            Dim cmd As New SqlCommand("SELECT MAX([No_Rek]) AS MaxID FROM KRK_Nasabah", CONN.Open)
            Dim Temp As Object = cmd.ExecuteScalar
            ' MAX over an empty table returns NULL, which arrives here as DBNull, so the first
            ' account becomes "0000000" & "1" = "00000001".
            If Temp Is DBNull.Value Then
                Dim Code_Num As Integer = 1
                Str = "0000000" + Code_Num.ToString
            Else
                ' Late-bound comparison: a stored maximum such as "00000000" compares equal to 0,
                ' and numbering restarts at "00000001".
                If Temp = 0 Then
                    Dim Code_Num As Integer = 1
                    Str = "0000000" + Code_Num.ToString
                Else
                    Str = CStr(Temp)
                    Dim Int_Code As Integer
                    ' Remove(0, 0) removes nothing, so the whole stored value is converted. For
                    ' example, "00000041" becomes 41, then 42.
                    Int_Code = CInt(Str.Remove(0, 0))
                    Int_Code = Int_Code + 1
                    Str = Int_Code.ToString
                    ' The padding is chosen from the digit count. "42" has length 2 and gets
                    ' "000000", giving "00000042".
                    Length = Str.Length
                    If Length = 1 Then
                        MaxID = "0000000"
                    ElseIf Length = 2 Then
                        MaxID = "000000"
                    ElseIf Length = 3 Then
                        MaxID = "00000"
                    ElseIf Length = 4 Then
                        MaxID = "0000"
                    ElseIf Length = 5 Then
                        MaxID = "000"
                    ElseIf Length = 6 Then
                        MaxID = "00"
                    ElseIf Length = 7 Then
                        MaxID = "0"
                    ElseIf Length = 8 Then
                        MaxID = ""
                    End If
                    Str = Str.Insert(0, MaxID)
                End If
            End If
            txtNo_Rek.Text = Str
            CONN.Close()
        Catch ex As Exception
            ' Any failure (for example a non-numeric stored maximum) is ignored. The box keeps
            ' whatever text it had and just takes focus.
            txtNo_Rek.Select()
        End Try
    End Sub
    ''' <summary>
    ''' Locks the account detail fields and the save button. The account number, name, notary,
    ''' insurance and check boxes are not changed here.
    ''' </summary>
    Sub Disable_Content()
        txtNo_ID.Enabled = False
        btnCari.Enabled = False
        btnNew.Enabled = False
        txtBunga.Enabled = False
        txtBunga_Giro.Enabled = False
        dtTanggalBuka.Enabled = False
        txtJW.Enabled = False
        dtJT.Enabled = False
        txtLimit.Enabled = False
        txtAdm.Enabled = False
        txtMaterai.Enabled = False
        txtJaminan.Enabled = False
        txtPK.Enabled = False
        txtSaldo_Awal.Enabled = False
        btnSimpan.Enabled = False
    End Sub
    ''' <summary>
    ''' Opens the detail fields for entry. The opening balance box has its own rule based on the
    ''' old-data flag and the Data_Awal setting.
    ''' </summary>
    Sub Enable_Content()
        txtNo_ID.Enabled = True
        txtBunga.Enabled = True
        ' For old-data accounts the opening balance is editable only while Data_Awal is "On
        ' Progress", for both new and edited accounts. Any other setting value leaves the box's
        ' current state as it is.
        If Chk_Lama.Checked = True Then
            If Status = "New" And My.Settings.Data_Awal = "On Progress" Then
                txtSaldo_Awal.Enabled = True
            ElseIf Status = "New" And My.Settings.Data_Awal = "Locked" Then
                txtSaldo_Awal.Enabled = False
            ElseIf Status = "Edit" And My.Settings.Data_Awal = "Locked" Then
                txtSaldo_Awal.Enabled = False
            ElseIf Status = "Edit" And My.Settings.Data_Awal = "On Progress" Then
                txtSaldo_Awal.Enabled = True
            End If
        Else
            ' Accounts that are not old data never carry an opening balance, so it is forced to 0
            ' and locked.
            txtSaldo_Awal.Text = CStr(0)
            txtSaldo_Awal.Enabled = False
        End If
        btnCari.Enabled = True
        btnNew.Enabled = True
        txtBunga.Enabled = True
        txtBunga_Giro.Enabled = True
        dtTanggalBuka.Enabled = True
        txtJW.Enabled = True
        dtJT.Enabled = True
        txtLimit.Enabled = True
        txtAdm.Enabled = True
        txtMaterai.Enabled = True
        txtJaminan.Enabled = True
        txtPK.Enabled = True
        btnSimpan.Enabled = True
    End Sub
    ''' <summary>
    ''' Resets all entry boxes to blanks or zeros and both dates to today. The account number, the
    ''' check boxes and the sector combo are not reset.
    ''' </summary>
    Sub CLEAR_text()
        txtNo_ID.Text = ""
        txtNama.Text = ""
        txtBunga.Text = CStr(0)
        txtBunga_Giro.Text = CStr(0)
        dtTanggalBuka.Value = Date.Today.Date
        txtJW.Text = CStr(0)
        dtJT.Value = Date.Today.Date
        txtLimit.Text = CStr(0)
        txtSaldo_Awal.Text = CStr(0)
        txtAdm.Text = CStr(0)
        txtAdmIDR.Text = CStr(0)
        txtMaterai.Text = CStr(0)
        txtJaminan.Text = ""
        txtPK.Text = ""
        txtSaldo_Awal.Text = CStr(0)
        ' Notaris and Asuransi are cleared to 0, like the other amounts, so saving or printing
        ' can convert them without Enter being pressed first.
        txtNotaris.Text = CStr(0)
        txtAsuransi.Text = CStr(0)
        txtJurnal_ID.Text = ""
    End Sub
    ''' <summary>
    ''' Looks up the typed account number. If a row exists, it fills the form and switches to "Edit"
    ''' mode. If not, it prepares a new account under that number. Either way the account number is
    ''' then locked until Batal or btnNewRek calls FIRST_Load.
    ''' </summary>
    Sub CEK_Rekening()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            ' The number is passed as a parameter, so the text is matched exactly, including its
            ' leading zeros.
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .CommandText = "SELECT * FROM KRK_Nasabah WHERE No_Rek=@No_Rek"
        End With
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                txtNo_ID.Text = CStr(Reader.Item("No_ID"))
                txtNama.Text = CStr(Reader.Item("Nama"))
                txtBunga.Text = Format(CDec(Reader.Item("Suku_Bunga")), "###,##0.#0")
                txtBunga_Giro.Text = Format(CDec(Reader.Item("Bunga_Giro")), "###,##0.#0")
                dtTanggalBuka.Value = CDate(Reader.Item("Tgl_Buka"))
                txtJW.Text = CStr(Reader.Item("JW"))
                dtJT.Value = CDate(Reader.Item("JT"))
                txtLimit.Text = Format(CDec(Reader.Item("Limit")), "###,##0")
                txtAdmIDR.Text = Format(CDec(Reader.Item("Adm")), "###,##0")
                ' The admin percentage is not stored. It is rebuilt from the stored amount and
                ' limit. For example, 500,000 / 10,000,000 × 100 shows as "5.00". A stored limit
                ' of 0 makes this division throw, which lands in the outer Catch and resets the
                ' form as a new account.
                txtAdm.Text = Format((Convert.ToDecimal(txtAdmIDR.Text) / Convert.ToDecimal(txtLimit.Text)) * 100, "###,##0.#0")
                txtMaterai.Text = Format(CDec(Reader.Item("Materai")), "###,##0")
                txtJaminan.Text = CStr(Reader.Item("Jaminan"))
                txtPK.Text = CStr(Reader.Item("No_PK"))
                txtSaldo_Awal.Text = Format(CDec(Reader.Item("Saldo_Awal")), "###,##0")
                Chk_Lama.Checked = CBool(Reader.Item("Data_Lama"))
                chkAktif.Checked = CBool(Reader.Item("Aktif"))
                txtJurnal_ID.Text = CStr(Reader.Item("Jurnal_ID"))
                ' Notary and insurance are read separately so that a failure on either (such as a
                ' NULL value that CDec cannot convert) does not abandon the load. The boxes keep
                ' their previous text instead.
                Try
                    txtNotaris.Text = Format(CDec(Reader.Item("Notaris")), "###,##0")
                    txtAsuransi.Text = Format(CDec(Reader.Item("Asuransi")), "###,##0")
                Catch ex As Exception
                End Try
                cboSektor.Text = CStr(Reader.Item("Sektor"))
                ' The caption "Update" is what btnSimpan_Click checks to choose UPDATE over
                ' INSERT.
                Status = "Edit"
                btnSimpan.Text = "Update"
                ' Posted and Editing come from outside this form. A posted account is always
                ' read-only. An unposted one is editable only when Editing is True, and otherwise
                ' the user is warned.
                If Posted = False Then
                    If Editing = True Then
                        Enable_Content()
                    Else
                        Disable_Content()
                        MsgBox("Anda Tidak Mempunyai Akses Merubah Data.", MsgBoxStyle.Exclamation)
                    End If
                Else
                    Disable_Content()
                End If
            Else
                ' No row found: the typed number becomes the new account's key. The user chooses
                ' whether to wipe the fields left over from a previous account.
                Status = "New"
                Msg = CInt(MsgBox("Kosongkan Data Isian?", MsgBoxStyle.YesNo))
                If Msg = vbYes Then CLEAR_text()
                txtNo_ID.Select()
                btnSimpan.Text = "Simpan"
                Enable_Content()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Status = "New"
            CLEAR_text()
            txtNo_ID.Select()
            btnSimpan.Text = "Simpan"
        End Try
        ' Changing Chk_Lama.Checked below raises Chk_Lama_CheckedChanged when the value actually
        ' changes. That handler then overrides the opening balance state that Enable_Content set
        ' just before.
        txtNo_Rek.Enabled = False
        btnBatal.Enabled = True
        ' This runs after the record is loaded. A new account takes Data_Lama from the
        ' Data_Awal setting, while a loaded account keeps its stored flag. Under "Locked" the
        ' box cannot be changed.
        If My.Settings.Data_Awal = "Locked" Then
            If Status = "New" Then Chk_Lama.Checked = False
            Chk_Lama.Enabled = False
        Else
            If Status = "New" Then Chk_Lama.Checked = True
            Chk_Lama.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Fetches the customer name for the typed ID from TBLNasabah. For new accounts it also
    ''' pre-fills the interest rate from the KRK_Bunga setting and moves on to that box.
    ''' </summary>
    Sub CEK_Nasabah()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
            .CommandText = "Select Nama_Nasabah From TBLNasabah Where No_ID=@No_ID"
        End With
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                txtNama.Text = CStr(Reader.GetValue(0))
                ' Only new accounts get the default rate, so a loaded account's stored rate is not
                ' overwritten when its customer ID is confirmed again.
                If Status = "New" Then txtBunga.Text = My.Settings.KRK_Bunga
                txtBunga.Select()
            Else
                MsgBox("Nasabah tidak ditemukan. Masukkan kembali ID Nasabah, atau tekan F5 untuk mencari.", MsgBoxStyle.Exclamation)
            End If
            CONN.Close()
        Catch ex As Exception
            CONN.Close()
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the single opening entry (Kode_Trx 1000) for the account, with zero debit and credit
    ''' and the opening balance as Saldo. It has no error handling of its own, so failures reach
    ''' btnSimpan_Click's Catch after the account row has already been written.
    ''' </summary>
    Sub INS_Transaksi()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtNo_Rek.Text)
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            ' Old-data accounts date their opening entry from the value GetFirstDayOfMonth returns
            ' for the opening date. Other accounts use the opening date itself.
            If Chk_Lama.Checked = False Then
                .Parameters.AddWithValue("@Tgl_Trx", dtTanggalBuka.Value.Date)
            Else
                .Parameters.AddWithValue("@Tgl_Trx", GetFirstDayOfMonth(dtTanggalBuka.Value.Date))
            End If
            .Parameters.AddWithValue("@Kode_Trx", 1000)
            .Parameters.AddWithValue("@Debet", 0)
            .Parameters.AddWithValue("@Kredit", 0)
            .Parameters.AddWithValue("@Saldo", Convert.ToDecimal(txtSaldo_Awal.Text))
            .Parameters.AddWithValue("@Keterangan", "Pembukaan Rekening")
            .Parameters.AddWithValue("@Jurnal_ID", "00")
            .Parameters.AddWithValue("@User_ID", User_ID)
            ' The time stamp is hours, minutes, seconds and milliseconds without separators. For
            ' example, 14:05:09.123 gives "140509123". Old-data entries get nine zeros instead.
            If Chk_Lama.Checked = False Then
                .Parameters.AddWithValue("@Jam", Format(Now, "HHmmssfff"))
            Else
                .Parameters.AddWithValue("@Jam", "000000000")
            End If

            ' The column list is explicit, so the eleven parameters map by name and do not depend
            ' on the table's column order.
            .CommandText = "INSERT INTO KRK_Transaksi " & _
                         "(No_Trx,No_Rek,Tgl_Trx,Kode_Trx,Debet,Kredit,Saldo,Keterangan,Jurnal_ID,User_ID,Jam) " & _
                         "VALUES" & _
                         "(@No_Trx,@No_Rek,@Tgl_Trx,@Kode_Trx,@Debet,@Kredit,@Saldo,@Keterangan,@Jurnal_ID,@User_ID,@Jam)"
            .ExecuteNonQuery()
        End With
    End Sub
    ''' <summary>
    ''' Removes the account's opening entries so INS_Transaksi can write a fresh one. Other
    ''' transaction codes for the account are kept.
    ''' </summary>
    Sub DEL_Transaksi()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .CommandText = "DELETE FROM KRK_Transaksi WHERE No_Rek=@No_Rek AND Kode_Trx='1000'"
            .ExecuteNonQuery()
        End With
    End Sub
    ''' <summary>
    ''' Sets the due date to the opening date plus JW whole months. For example, 15 March with JW 12
    ''' gives 15 March of the next year. The date is assigned through its text form.
    ''' </summary>
    Sub Hitung_JT()
        Dim TglSekarang As Date
        Dim JW As Double
        Dim Jatuh_Tempo As Date
        TglSekarang = dtTanggalBuka.Value.Date
        JW = CDbl(txtJW.Text)
        ' DateAdd with months keeps the day of month where it can and otherwise uses the last day.
        ' For example, 31 January plus 1 gives the end of February.
        Jatuh_Tempo = DateAdd(DateInterval.Month, JW, TglSekarang)
        dtJT.Text = CStr(Jatuh_Tempo)
    End Sub
    ''' <summary>
    ''' Loads the sector list into cboSektor. The Sektor column is used both as the shown text and
    ''' as the value. Errors only show a message.
    ''' </summary>
    Sub SELECT_Sektor()
        Dim cmd As SqlClient.SqlCommand
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Try
            cmd = New SqlClient.SqlCommand()
            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "Select * From Piutang_B_Sektor"
            da = New SqlClient.SqlDataAdapter(cmd)
            ds.Clear()
            da.Fill(ds, "MDT_Sektor")
            CONN.Close()
            dt = ds.Tables("MDT_Sektor")
            With cboSektor
                ' Binding replaces the combo items. CEK_Rekening later sets cboSektor.Text to the
                ' stored sector, which selects the matching entry when one exists.
                .DataSource = ds.Tables("MDT_Sektor")
                .DisplayMember = "Sektor"
                .ValueMember = "Sektor"
            End With
        Catch ex As Exception
            MsgBox("ERROR READ Sektor " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' New accounts that are not old data get the marker "Auto" as their journal ID, and it is
    ''' saved to Jurnal_ID exactly as shown.
    ''' </summary>
    Sub GET_NUM_JURNAL()
        txtJurnal_ID.Text = "Auto"
    End Sub
    ''' <summary>
    ''' Fills the Crystal report parameters by name from company data and the current form values.
    ''' cryRpt must already be loaded, every named parameter must exist in the report, and Bilangan
    ''' must already hold the amount in words.
    ''' </summary>
    Sub GET_PARAMETER()
        ' Each block below repeats one pattern: take the named parameter, add one discrete value
        ' to its current values, and apply them back to the report.
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        ' Company name, address and phone are refreshed from the database before they are copied
        ' into the first three parameters.
        GET_System()
        crParameterFieldLocation = crParameterFieldDefinitions("Dalsatro")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Dalsatro
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        crParameterFieldLocation = crParameterFieldDefinitions("No_Rek")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtNo_Rek.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        crParameterFieldLocation = crParameterFieldDefinitions("Nama")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtNama.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        crParameterFieldLocation = crParameterFieldDefinitions("Jumlah_Pinjaman")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtLimit.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        crParameterFieldLocation = crParameterFieldDefinitions("No_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtJurnal_ID.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Tgl_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = dtTanggalBuka.Value.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Adm")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtAdmIDR.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        crParameterFieldLocation = crParameterFieldDefinitions("Materai")

        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtMaterai.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Notaris")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtNotaris.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Asuransi")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtAsuransi.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Jumlah")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' The printed total is the sum of the four fees as parsed from their boxes. For example,
        ' 500,000 + 6,000 + 250,000 + 100,000 = 856,000.
        crParameterDiscreteValue.Value = Convert.ToDecimal(txtAdmIDR.Text) + Convert.ToDecimal(txtMaterai.Text) + Convert.ToDecimal(txtNotaris.Text) + Convert.ToDecimal(txtAsuransi.Text)
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Jurnal_ID")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtJurnal_ID.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        crParameterFieldLocation = crParameterFieldDefinitions("Terbilang")

        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Bilangan is set by the caller before this method runs, so it must be computed from the
        ' same four fees.
        crParameterDiscreteValue.Value = Bilangan
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

    End Sub
    ''' <summary>
    ''' Reads the company name, address and phone from the System table into shared variables. If
    ''' several rows exist, the last one read wins. A read error sets all three to "-".
    ''' </summary>
    Sub GET_System()
        cmdSystem = New SqlClient.SqlCommand
        With cmdSystem
            .Connection = CONN.Open
            .CommandText = "SELECT (NamaPerusahaan),(Alamat),(Tlp),(Promo) FROM System"
        End With
        Reader = cmdSystem.ExecuteReader
        Try
            ' ExecuteReader runs outside the Try, so a query failure is not turned into the "-"
            ' fallback. Only errors while reading rows are.
            While Reader.Read
                Dalsatro = CStr(Reader.GetValue(0))
                Alamat = CStr(Reader.GetValue(1))
                Telpon = CStr(Reader.GetValue(2))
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
    ''' Only old-data accounts may carry an opening balance, so unchecking the flag also resets the
    ''' amount to 0 before it can be saved.
    ''' </summary>
    Private Sub Chk_Lama_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Lama.CheckedChanged
        If Chk_Lama.Checked Then
            txtSaldo_Awal.Enabled = True
        Else
            txtSaldo_Awal.Enabled = False
            txtSaldo_Awal.Text = CStr(0)
        End If
    End Sub

    ''' <summary>
    ''' The print options live in a context menu shown at the click point, and only a left click
    ''' opens it.
    ''' </summary>
    Private Sub btnPrint_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnPrint.MouseClick
        If e.Button = MouseButtons.Left Then
            ContextMenu.Show(btnPrint, e.Location)
        End If
    End Sub

    ''' <summary>
    ''' A form opened as "New" starts from FIRST_Load, with Posted cleared so the next loaded
    ''' account is judged editable only by Editing. Every opening ends with the sectors loaded and
    ''' the detail fields locked until an account number is looked up.
    ''' </summary>
    Private Sub KRK_Nasabah_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        If Status = "New" Then
            FIRST_Load()
            Posted = False
        End If
        SELECT_Sektor()
        Disable_Content()
    End Sub

    ''' <summary>
    ''' Enter on a blank account number does nothing. Otherwise the lookup decides between a new
    ''' account and an edit.
    ''' </summary>
    Private Sub txtNo_Rek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then Exit Sub
            CEK_Rekening()
        End If
    End Sub

    ''' <summary>
    ''' Saves the account row, then replaces its opening transaction and writes a log entry. INSERT
    ''' or UPDATE is chosen from the button caption, not from Status.
    ''' </summary>
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' Old-data accounts need explicit confirmation, because their administration fees are not
        ' journaled. Answering No leaves everything unsaved.
        If Chk_Lama.Checked And Status = "New" Then
            Msg = CInt(MsgBox("'Data Lama' Tercentang. Administrasi Rekening Koran Ini Tidak Akan Dijurnal. Lanjutkan?", MsgBoxStyle.Critical + vbYesNo + vbQuestion))
            If Msg = vbNo Then Exit Sub
        End If
        ' Only a new account that is not old data gets the "Auto" journal ID. Edited accounts keep
        ' their stored one.
        If Chk_Lama.Checked = False Then
            If Status = "New" Then
                GET_NUM_JURNAL()
            End If
        End If
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.Clear()
            ' The amount conversions below run before the Try. Every amount box must therefore
            ' already hold a number, or the exception escapes this handler.
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
            .Parameters.AddWithValue("@Nama", txtNama.Text)
            .Parameters.AddWithValue("@Suku_Bunga", Convert.ToDecimal(txtBunga.Text))
            .Parameters.AddWithValue("@Bunga_Giro", Convert.ToDecimal(txtBunga_Giro.Text))
            .Parameters.AddWithValue("@Tgl_Buka", dtTanggalBuka.Value.Date)
            .Parameters.AddWithValue("@JW", txtJW.Text)
            .Parameters.AddWithValue("@JT", dtJT.Value.Date)
            .Parameters.AddWithValue("@Limit", Convert.ToDecimal(txtLimit.Text))
            .Parameters.AddWithValue("@Adm", Convert.ToDecimal(txtAdmIDR.Text))
            .Parameters.AddWithValue("@Materai", Convert.ToDecimal(txtMaterai.Text))
            .Parameters.AddWithValue("@Saldo_Awal", Convert.ToDecimal(txtSaldo_Awal.Text))
            .Parameters.AddWithValue("@Jaminan", txtJaminan.Text)
            .Parameters.AddWithValue("@No_PK", txtPK.Text)
            ' Both flags are passed as CheckState values, so Checked is stored as 1 and Unchecked
            ' as 0.
            .Parameters.AddWithValue("@Data_Lama", Chk_Lama.CheckState)
            .Parameters.AddWithValue("@Aktif", chkAktif.CheckState)
            .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
            .Parameters.AddWithValue("@Notaris", Convert.ToDecimal(txtNotaris.Text))
            .Parameters.AddWithValue("@Asuransi", Convert.ToDecimal(txtAsuransi.Text))
            .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)
            .Parameters.AddWithValue("@Sektor", cboSektor.Text)
            If btnSimpan.Text = "Simpan" Then
                ' No column list is given, so the 21 values must follow the table's own column
                ' order exactly.
                .CommandText = "INSERT INTO KRK_Nasabah " & _
                               "VALUES" & _
                               "(@No_Rek,@No_ID,@Nama,@Suku_Bunga,@Bunga_Giro,@Tgl_Buka,@JW,@JT,@Limit,@Adm,@Materai,@Saldo_Awal,@Jaminan,@No_PK,@Data_Lama,@Aktif,@Jurnal_ID,@Notaris,@Asuransi,@Kas_ID,@Sektor)"
                Tindakan = "Insert"
            ElseIf btnSimpan.Text = "Update" Then
                ' The update changes neither No_Rek, which identifies the row, nor Kas_ID, so the
                ' cash account set at creation stays fixed.
                .CommandText = "UPDATE KRK_Nasabah " & _
                               "SET No_ID=@No_ID,Nama=@Nama,Suku_Bunga=@Suku_Bunga,Bunga_Giro=@Bunga_Giro,Tgl_Buka=@Tgl_Buka,JW=@JW,JT=@JT," & _
                               "Limit=@Limit,Adm=@Adm,Materai=@Materai," & _
                               "Saldo_Awal=@Saldo_Awal,Jaminan=@Jaminan,No_PK=@No_PK," & _
                               "Data_Lama=@Data_Lama,Aktif=@Aktif,Jurnal_ID=@Jurnal_ID,Notaris=@Notaris, Asuransi=@Asuransi,Sektor=@Sektor WHERE No_Rek=@No_Rek"
                Tindakan = "Edit"
            End If
            Try
                .ExecuteNonQuery()
                ' The opening transaction is written on its own command after the account row,
                ' so an error while saving the account row leaves the ledger untouched.
                ' Deleting and then reinserting keeps exactly one opening transaction (Kode_Trx
                ' 1000) per account, carrying the edited opening balance and date.
                If btnSimpan.Text = "Update" Then DEL_Transaksi()
                INS_Transaksi()
                LOG(Tindakan, "Nasabah Kredit RC", txtNo_Rek.Text, CDbl(txtLimit.Text), "Ubah atau tambah nasabah")
                ' After a successful save the form switches to edit mode, so saving again updates
                ' this same row instead of inserting a duplicate.
                Status = "Edit"
                btnSimpan.Text = "Update"
                MsgBox("Data tersimpan", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Error On Saving " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Cancel throws away the current entry, clears the account number first so FIRST_Load starts
    ''' clean, and locks the details again.
    ''' </summary>
    Private Sub btnBatal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        txtNo_Rek.Text = ""
        FIRST_Load()
        Disable_Content()
    End Sub

    Private Sub btnTutup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the customer search list in "KRK" mode as a child of the same MDI parent.
    ''' </summary>
    Private Sub btnCari_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCari.Click
        With Nasabah_List
            .Status_Form = "KRK"
            .MdiParent = Me.MdiParent
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Opens the customer entry form in new mode, tagged as called from "KRK", with rdo1
    ''' preselected.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        With Nasabah
            .Status = "New"
            .Status_Form = "KRK"
            .MdiParent = Me.MdiParent
            .rdo1.Checked = True
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Enter with no ID, or F5 at any time, opens the search list. Enter with an ID looks the
    ''' customer up directly.
    ''' </summary>
    Private Sub txtNo_ID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_ID.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_ID.Text = "" Then
                btnCari.PerformClick()
            Else
                CEK_Nasabah()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' A blank rate becomes 0. New accounts then get the default current-account rate before focus
    ''' moves on.
    ''' </summary>
    Private Sub txtBunga_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBunga.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtBunga.Text = "" Then txtBunga.Text = CStr(0)
            If Status = "New" Then txtBunga_Giro.Text = My.Settings.KRK_Bunga_Giro
            txtBunga_Giro.Select()
        End If
    End Sub

    ''' <summary>
    ''' A blank current-account rate stops the chain here. For new accounts the opening date is
    ''' reset to today.
    ''' </summary>
    Private Sub txtBunga_Giro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBunga_Giro.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtBunga_Giro.Text = "" Then Exit Sub
            If Status = "New" Then dtTanggalBuka.Text = CStr(Date.Today.Date)
            dtTanggalBuka.Select()
        End If
    End Sub

    ''' <summary>
    ''' New accounts default to a 12-month term. Edited accounts keep the stored term.
    ''' </summary>
    Private Sub dtTanggalBuka_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtTanggalBuka.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Status = "New" Then txtJW.Text = CStr(12)
            txtJW.Select()
        End If
    End Sub

    ''' <summary>
    ''' A blank term counts as 0 months, so the due date then equals the opening date.
    ''' </summary>
    Private Sub txtJW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJW.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtJW.Text = "" Then txtJW.Text = CStr(0)
            Hitung_JT()
            txtLimit.Select()
        End If
    End Sub

    ''' <summary>
    ''' A blank or zero limit stops the chain, so the admin step normally starts with a non-zero
    ''' limit. The limit is then shown with thousand separators, for example "10,000,000".
    ''' </summary>
    Private Sub txtLimit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLimit.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtLimit.Text = "" OrElse CDbl(txtLimit.Text) = 0 Then Exit Sub
            txtLimit.Text = Format(CDec(txtLimit.Text), "###,##0")
            txtAdm.Select()
        End If
    End Sub

    ''' <summary>
    ''' Turns the admin percentage into an amount, rounded up to the next multiple of the Pembulatan
    ''' setting. A blank percentage only shows a warning.
    ''' </summary>
    Private Sub txtAdm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAdm.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtAdm.Text <> "" Then
                Dim Temp As Double
                Dim Adm As Double
                Dim AdmIDR As Double
                Temp = CDbl(txtLimit.Text)
                Adm = CDbl(txtAdm.Text)
                ' For example, a limit of 9,999,000 at 1.25% is 124,987.5. With Pembulatan 1000
                ' this gives Ceiling(124.9875) = 125, so 125,000.
                AdmIDR = (Math.Ceiling(Temp * (Adm / 100) / My.Settings.Pembulatan)) * My.Settings.Pembulatan
                txtAdmIDR.Text = Format(CDec(AdmIDR), "###,##0")
                txtMaterai.Select()
            Else
                MsgBox("Masukkan Persentase Administrasi", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only digits, the decimal point and Backspace are accepted. Any other key is replaced with a
    ''' null character, so commas cannot be typed even though the formatted values contain them.
    ''' </summary>
    Private Sub txtAdm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAdm.KeyPress
        If InStr("0123456789." + Chr(8), CStr(e.KeyChar)) = 0 Then e.KeyChar = vbNullChar
    End Sub

    ''' <summary>
    ''' A blank stamp duty becomes 0 and focus stays put, so a second Enter is needed to format it
    ''' and move on to the notary fee.
    ''' </summary>
    Private Sub txtMaterai_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaterai.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim Temp As Double
            If txtMaterai.Text = "" Then
                txtMaterai.Text = CStr(0)
                Temp = CDbl(txtMaterai.Text)
            Else
                Temp = CDbl(txtMaterai.Text)
                txtMaterai.Text = Format(CDec(Temp), "###,##0")
                txtNotaris.Select()
            End If
        End If
    End Sub

    Private Sub txtMaterai_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMaterai.KeyPress
        If InStr("0123456789." + Chr(8), CStr(e.KeyChar)) = 0 Then e.KeyChar = vbNullChar
    End Sub

    ''' <summary>
    ''' The collateral description is free text with no default, and Enter just moves on.
    ''' </summary>
    Private Sub txtJaminan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJaminan.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPK.Select()
        End If
    End Sub

    ''' <summary>
    ''' Focus goes to the opening balance only when that box is editable (old data). Otherwise it
    ''' goes straight to the save button.
    ''' </summary>
    Private Sub txtPK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPK.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtSaldo_Awal.Enabled = True Then
                txtSaldo_Awal.Select()
            Else
                btnSimpan.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A blank opening balance becomes 0, so the decimal conversion in btnSimpan_Click succeeds.
    ''' </summary>
    Private Sub txtSaldo_Awal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSaldo_Awal.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtSaldo_Awal.Text = "" Then txtSaldo_Awal.Text = CStr(0)
            btnSimpan.Select()
        End If
    End Sub

    ''' <summary>
    ''' A blank notary fee becomes 0 before formatting, so CDec always gets a number here.
    ''' </summary>
    Private Sub txtNotaris_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNotaris.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNotaris.Text = "" Then
                txtNotaris.Text = CStr(0)
            End If
            txtNotaris.Text = Format(CDec(txtNotaris.Text), "###,##0")
            txtAsuransi.Select()
        End If
    End Sub

    ''' <summary>
    ''' Like the notary fee. After insurance the chain continues with collateral.
    ''' </summary>
    Private Sub txtAsuransi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAsuransi.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtAsuransi.Text = "" Then
                txtAsuransi.Text = CStr(0)
            End If
            txtAsuransi.Text = Format(CDec(txtAsuransi.Text), "###,##0")
            txtJaminan.Select()
        End If
    End Sub

    ''' <summary>
    ''' Prints a cash receipt for the opening fees. The order matters: the amount in words and the
    ''' company data come first, then the report is loaded, its parameters are set, the database
    ''' login is applied, and one copy is printed.
    ''' </summary>
    Private Sub BuktiKasMasukToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuktiKasMasukToolStripMenuItem.Click
        ' The four fees are summed, converted to a whole number and written out in words with "
        ' Rupiah" added. GET_PARAMETER later passes this text to the report.
        Bilangan = Fungsi.Terbilang(Convert.ToInt64(Convert.ToDecimal(txtAdmIDR.Text) + Convert.ToDecimal(txtMaterai.Text) + Convert.ToDecimal(txtNotaris.Text) + Convert.ToDecimal(txtAsuransi.Text))) & " Rupiah"
        GET_System()
        ' The previous report is closed before the new file is loaded into the same shared cryRpt
        ' object.
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\KRK\rptKRK_Kas_Masuk.rpt")
        GET_PARAMETER()
        CrDBLogin()
        CR.ReportSource = cryRpt
        cryRpt.PrintToPrinter(1, False, 1, 0)
    End Sub

    ''' <summary>
    ''' Opens the credit administration lookup, tagged with source "KRK".
    ''' </summary>
    Private Sub btnCariAdm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCariAdm.Click
        With Administrasi_Kredit
            .MdiParent = MDI_Parent
            .Source = "KRK"
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' ReportType has no leading dot, so it is a shared variable rather than a member of
    ''' Report_Adm. It must be set before the report form is shown. Each of the letter menu items
    ''' below follows the same pattern with its own report name.
    ''' </summary>
    Private Sub SuratPerjanjianPinjamanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuratPerjanjianPinjamanToolStripMenuItem.Click
        With Report_Adm
            ReportType = "Perjanjian KRK"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SuratPerjanjianPenyerahanJaminanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuratPerjanjianPenyerahanJaminanToolStripMenuItem.Click
        With Report_Adm
            ReportType = "Perjanjian Jaminan KRK"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Starts another account only after the current one has been saved or loaded, that is, when
    ''' the caption reads "Update". Unlike btnBatal_Click, it does not call Disable_Content.
    ''' </summary>
    Private Sub btnNewRek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewRek.Click
        If btnSimpan.Text = "Simpan" Then
            Exit Sub
        Else
            txtNo_Rek.Text = ""
            FIRST_Load()
        End If
    End Sub

    ''' <summary>
    ''' Layout options are offered in a second context menu, shown at the click point on a left
    ''' click.
    ''' </summary>
    Private Sub btnLayout_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnLayout.MouseClick
        If e.Button = MouseButtons.Left Then
            ContextLayout.Show(btnLayout, e.Location)
        End If
    End Sub

    ''' <summary>
    ''' Sets Sumber to the receivable note report file under the startup folder, then hands it to
    ''' Edit_layout.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Sumber = Application.StartupPath & "\Report\rptPB_Nota_Piutang.rpt"
        Edit_layout()
    End Sub

    Private Sub SuratPengakuanHutangToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuratPengakuanHutangToolStripMenuItem.Click
        With Report_Adm
            ReportType = "Pengakuan Hutang KRK"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SuratKuasaMenjualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuratKuasaMenjualToolStripMenuItem.Click
        With Report_Adm
            ReportType = "Kuasa Menjual KRK"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SuratPersetujuanDanKuasaMenjualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuratPersetujuanDanKuasaMenjualToolStripMenuItem.Click
        With Report_Adm
            ReportType = "Surat Persetujuan dan Kuasa Menjual KRK"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SuratJaminanKuasaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuratJaminanKuasaToolStripMenuItem.Click
        With Report_Adm
            ReportType = "Surat Jaminan / Kuasa KRK"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SyaratSyaratFEOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyaratSyaratFEOToolStripMenuItem.Click
        With Report_Adm
            ReportType = "FEO KRK"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub BuktiPenyerahanBarangJaminanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuktiPenyerahanBarangJaminanToolStripMenuItem.Click
        With Report_Adm
            ReportType = "Bukti Serah Terima Jaminan KRK"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SuratLainLainToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuratLainLainToolStripMenuItem.Click
        With Report_Adm
            ReportType = "Lain-Lain KRK"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
End Class
