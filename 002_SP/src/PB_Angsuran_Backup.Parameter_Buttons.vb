' Backs the loan installment payment form: it handles the account-number and keyboard flow, shows
' the transaction grid and pays or cancels a transaction. It also fills the receipt report.
' Entering an account runs No_Rek_Entered, which loads the customer and the grid. Pressing Enter
' in txtJumlah computes the amount, checks the balance and builds the amount-in-words text in
' Bilangan. Print and save then call Simpan, and each can first convert an annuity credit when
' Ubah_Anuitas is set. Form-level state is shared across handlers: Status "New" marks a pending
' header that DELETE_Piutang_B_Head removes on cancel or close, and Posted blocks printing.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Reflection

Partial Public Class PB_Angsuran_Backup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets each named parameter of cryRpt from company data, the user name, form fields and
    ''' form-level values. cryRpt must already be loaded with the receipt report, as btnPrint_Click
    ''' does, because the parameter names are looked up in that report's definitions.
    ''' </summary>
    Public Sub GET_PARAMETER()
        ' The definitions come from whatever report cryRpt holds now, so this line must run after
        ' cryRpt.Load and before CrDBLogin and the printer call.
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        ' GET_System has to run first, because the next three parameters read Dalsatro, Alamat and
        ' Telpon, which it sets.
        GET_System()
        ' Every block below follows the same steps: look up the field by its exact name in the
        ' .rpt, take its CurrentValues, add one new discrete value and apply it. A parameter added
        ' to the report needs the same block with the same spelling.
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

        crParameterFieldLocation = crParameterFieldDefinitions("UserName")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Username is a form-level value, not a control, so the report shows whoever is set there
        ' when printing starts.
        crParameterDiscreteValue.Value = Username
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
        ' The report receives the textbox text as a string, with no numeric conversion here.
        crParameterDiscreteValue.Value = txtPinjaman.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Saldo_Lalu")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Saldo_Lalu takes txtSisa while Saldo below takes txtSisa2; the two balances come from
        ' different boxes and must not be swapped.
        crParameterDiscreteValue.Value = txtSisa.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("No_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtNo_Trx.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Tgl_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' This is the only form field passed as the picker's DateTime value rather than as text,
        ' so the report parameter has to accept a date.
        crParameterDiscreteValue.Value = dtTanggal.Value
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Tgl_Angsuran")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtTgl_Angsuran.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Pokok")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtPokok.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Bunga")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtBunga.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Denda")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtDenda.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Jumlah")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtJumlah.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Saldo")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtSisa2.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Sumber_Dana")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' The comparison is exact and case-sensitive: only "Cash" prints "Cash". Any other text,
        ' including an empty combo, takes the savings branch. For example, "Tabungan" with
        ' txtTBS_Rek "00001234" gives "Tabungan No.Rek 00001234".
        If cboCaraBayar.Text = "Cash" Then
            crParameterDiscreteValue.Value = "Cash"
        Else
            crParameterDiscreteValue.Value = "Tabungan No.Rek " & txtTBS_Rek.Text
        End If
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Jurnal_ID")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtJurnal_ID.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)


        crParameterFieldLocation = crParameterFieldDefinitions("Count_Bunga")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Count_Bunga and Count_Denda are set elsewhere in the class and are passed as they stand
        ' at print time.
        crParameterDiscreteValue.Value = Count_Bunga
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Count_Denda")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Count_Denda
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Terbilang")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Bilangan is only set when Enter is pressed in txtJumlah. If that step was skipped, the
        ' receipt shows whatever words Bilangan held before.
        crParameterDiscreteValue.Value = Bilangan
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

    End Sub
    ''' <summary>
    ''' Reads company name, address and phone from the System table into the form-level Dalsatro,
    ''' Alamat and Telpon that GET_PARAMETER passes to the report.
    ''' </summary>
    Public Sub GET_System()
        cmdSystem = New SqlCommand
        With cmdSystem
            .Connection = CONN.Open
            .CommandText = "SELECT (NamaPerusahaan),(Alamat),(Tlp),(Promo) FROM System"
        End With
        ' ExecuteReader runs before the Try, so only errors raised while reading rows reach the
        ' fallback below.
        Reader = cmdSystem.ExecuteReader
        Try
            ' Each row overwrites the three values, so with several rows the last one wins. With
            ' no rows, the previous values stay unchanged.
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
    ''' Enter on an empty box opens the customer search, as F5 always does. Otherwise the number is
    ''' optionally zero-padded and the account is loaded.
    ''' </summary>
    Private Sub txtNo_Rek_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                btnCari.PerformClick()
            Else
                If My.Settings.AutoNum = True Then
                    ' With AutoNum on, short numbers are left-padded to eight digits, e.g. "123"
                    ' becomes "00000123". Numbers already eight or more characters long are
                    ' unchanged.
                    txtNo_Rek.Text = txtNo_Rek.Text.ToString.PadLeft(8, "0"c)
                End If
                No_Rek_Entered()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' The order matters: CEK_Nasabah must fill txtNama first, and an empty name stops everything
    ''' after it. Only then are the installment limit, the header data and the grid loaded.
    ''' </summary>
    Sub No_Rek_Entered()
        CEK_Nasabah()
        If txtNama.Text = "" Then Exit Sub
        CEK_Max_Angsuran()
        SELECT_Piutang_B_Head()
        DG_Piutang_B_Head()
        FORMAT_DG()
        ' Only the two Harian types get the paid-off check and the daily interest calculation.
        ' Every other type just moves focus to the installment number.
        If txtJenis.Text = "Harian" Or txtJenis.Text = "Harian Menetap" Then
            ' txtSisa must already hold a number here or Convert.ToDecimal throws. A balance of 0
            ' or below shows the paid-off message and skips the interest calculation.
            If Convert.ToDecimal(txtSisa.Text) <= 0 Then
                MsgBox("Kredit Sudah Lunas.", MsgBoxStyle.Information)
                Exit Sub
            End If
            Hitung_Bunga_Harian()
        Else
            'Ada efek saat pilih txtNo_Rek melalui F5 yang mengakibatkan UbahKredit tidak jalan pada Anuitas.
            txtNo_Angsuran.Select()
        End If
    End Sub

    ''' <summary>
    ''' Closing while Status is "New" removes the header for the unsaved transaction, the same as
    ''' btnBatal_Click does.
    ''' </summary>
    Private Sub Piutang_B_Angsuran_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Status = "New" Then
            DELETE_Piutang_B_Head()
        End If
    End Sub

    Private Sub Piutang_B_Angsuran_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        BackColor = My.Settings.FormColour
        ' FIRST_LOAD runs only for a new transaction; other statuses open with the current field
        ' values.
        If Status = "New" Then
            FIRST_LOAD()
        End If
        txtNo_Rek.Select()
    End Sub

    ''' <summary>
    ''' Enter confirms the date and disables the picker. Because any later date change renumbers the
    ''' transaction, locking it stops further renumbering.
    ''' </summary>
    Private Sub dtTanggal_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtTanggal.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtTanggal.Enabled = False
            txtNo_Rek.Select()
        End If
    End Sub

    ''' <summary>
    ''' A new date first deletes the pending header under the current number, then re-runs the three
    ''' numbering routines. The empty-number check skips the delete when no number has been assigned
    ''' yet.
    ''' </summary>
    Private Sub dtTanggal_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtTanggal.ValueChanged
        If txtNo_Trx.Text <> "" Then
            DELETE_Piutang_B_Head()
        End If
        GET_NUM()
        INS_NUM()
        GET_NUM_JURNAL()
    End Sub
    ''' <summary>
    ''' Both branches call GET_NO_Angsuran, HITUNG_Tanggal and Cek_Angsuran. Only the empty-box
    ''' branch copies Nomor_Angsuran into the textbox, so a typed number is kept.
    ''' </summary>
    Private Sub txtNo_Angsuran_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Angsuran.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Angsuran.Text = "" Then
                GET_NO_Angsuran()
                txtNo_Angsuran.Text = Nomor_Angsuran
                HITUNG_Tanggal()
                Cek_Angsuran()
            Else
                GET_NO_Angsuran()
                HITUNG_Tanggal()
                Cek_Angsuran()
            End If
        End If
    End Sub
    Private Sub txtJumlah_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJumlah.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' For Anuitas credit, any amount that differs from txtMinimum2 needs confirmation. For
            ' example, 450000 against a set 500000 prompts; No leaves without any calculation, and
            ' Yes sets Ubah_Anuitas for print and save.
            If txtJenis.Text = "Anuitas" Then
                If Convert.ToDecimal(txtJumlah.Text) <> Convert.ToDecimal(txtMinimum2.Text) Then
                    Msg = MsgBox("Pembayaran Angsuran Kredit Anuitas yang Tidak Sesuai dengan Angsuran yang Telah Ditetapkan Akan Merusak Seluruh Perhitungan Anuitas. Lanjutkan?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical)
                    If Msg = vbNo Then Exit Sub
                    Ubah_Anuitas = True
                End If
            End If
            txtKeterangan.Text = Jumlah_Angsuran & " X Angsuran"
            If Status = "New" Then
                ' HITUNG_Pokok runs only for new transactions. An existing one keeps its split.
                HITUNG_Pokok()
            End If
            If cboCaraBayar.Text <> "Cash" Then
                ' Non-cash payments check the savings balance. Cash skips the check here, though
                ' changing the combo checks it regardless.
                Cek_Saldo()
            End If
            If txtJumlah.Text = "" Then Exit Sub
            ' The words for the amount plus " Rupiah" feed the report's Terbilang parameter.
            ' Interest and penalty fields are then locked so they no longer change after this
            ' point.
            Bilangan = Terbilang(Convert.ToDecimal(txtJumlah.Text)) & " Rupiah"
            txtBunga.Enabled = False
            txtDenda.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Order: refuse if posted, optionally convert the credit type, load and fill the receipt,
    ''' print it, then save and reset. An exception while printing leaves Simpan unreached.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Posted = True Then
            MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Ubah_Anuitas = True Then
            Msg = MsgBox("Jumlah Kredit Tidak Sesuai dengan Perhitungan Anuitas. Ubah Kredit dari Menurun Anuitas Menjadi Menurun?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical)
            If Msg = vbNo Then Exit Sub
            ' If this update fails, a message is shown and nothing is printed or saved.
            Try
                Dim cmd As New SqlCommand
                With cmd
                    .Connection = CONN.Open
                    ' Sets Jenis to 1 for this account only after the user agrees. Unlike
                    ' btnSimpan_Click, no log entry is written for the change here.
                    .CommandText = "UPDATE Piutang_B_Nasabah SET Jenis=1 WHERE No_Rek=@No_Rek"
                    .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                    .ExecuteNonQuery()
                End With
            Catch ex As Exception
                MsgBox(MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
                Exit Sub
            End Try
        End If
        ReportType = "Nota Piutang"
        GET_System()
        ' ReportType is assigned just above, so the single case always runs.
        Select Case ReportType
            Case "Nota Piutang"
                cryRpt.Close()
                ' Close releases the previously loaded report before the receipt file is loaded
                ' from the Report folder beside the executable.
                cryRpt.Load(Application.StartupPath + "\Report\rptPB_Nota_Piutang.rpt")
                GET_PARAMETER()
                ' Database login is applied after the parameters and before the report is handed
                ' to the viewer and printed.
                CrDBLogin()
                CR.ReportSource = cryRpt
                ' Prints one uncollated copy to the report's default printer, with no preview.
                cryRpt.PrintToPrinter(1, False, 1, 0)
        End Select
        Simpan()
        Status = "New"
        Posted = False
        CLEAR_Text()
        txtNo_Rek.Select()
    End Sub

    ''' <summary>
    ''' Save path: optional credit-type conversion with a log entry, then Simpan, a transaction SMS
    ''' and an insert log, then reset for the next entry.
    ''' </summary>
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        If Ubah_Anuitas = True Then
            Msg = MsgBox("Jumlah Kredit Tidak Sesuai dengan Perhitungan Anuitas. Ubah Kredit dari Menurun Anuitas Menjadi Menurun?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical)
            If Msg = vbNo Then Exit Sub
            Try
                Dim cmd As New SqlCommand
                With cmd
                    .Connection = CONN.Open
                    .CommandText = "UPDATE Piutang_B_Nasabah SET Jenis=1 WHERE No_Rek=@No_Rek"
                    .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                    .ExecuteNonQuery()
                End With
                LOG("Edit", "Kredit", txtNo_Rek.Text, 0, "Pembayaran tidak sesuai,Kredit berubah dari Anuitas menjadi Menurun")
            Catch ex As Exception
                MsgBox(MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
                Exit Sub
            End Try
        End If
        Simpan()
        cmdNUM = txtPhone.Text
        ' Builds the message from the F_PB_Trx template: "#" becomes a carriage return, and each
        ' bracketed token is replaced by the current value. Amounts use grouped thousands, e.g.
        ' 1500000 becomes 1,500,000 under an English culture. Both CDec calls need numeric text.
        cmdSMS = F_PB_Trx.Replace("#", vbCr).Replace("(Now)", Now).Replace("(NoRek)", txtNo_Rek.Text).Replace("(Nama)", txtNama.Text).Replace("(Jumlah)", Format(CDec(txtJumlah.Text), "###,##0")).Replace("(Sisa)", Format(CDec(txtSisa2.Text), "###,##0")).Replace("(No_Trx)", txtNo_Trx.Text).Replace("(User_ID)", User_ID)
        SMS(cmdNUM, cmdSMS, TelegramID)
        LOG("Insert", "Penerimaan Kredit", txtNo_Rek.Text, txtJumlah.Text, "")
        Status = "New"
        Posted = False
        CLEAR_Text()
        txtNo_Angsuran.Enabled = True
        txtNo_Rek.Select()
    End Sub

    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        If Status = "New" Then
            DELETE_Piutang_B_Head()
        End If
        ' Cancel, save and print all finish by resetting Status and Posted and clearing the
        ' fields, so the form is ready for a new account.
        Status = "New"
        Posted = False
        CLEAR_Text()
        txtNo_Angsuran.Enabled = True
        txtNo_Rek.Select()
    End Sub

    ''' <summary>
    ''' Any edit to the amount turns off save and print, so neither button can act on an amount
    ''' entered after they were last enabled.
    ''' </summary>
    Private Sub txtJumlah_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJumlah.TextChanged
        btnSimpan.Enabled = False
        btnPrint.Enabled = False
    End Sub
    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        ' Opens the customer list in "Angsuran" mode. It becomes an MDI child unless Mode is
        ' "Basic".
        With PB_Nasabah_List
            .Status_Form = "Angsuran"
            If Mode <> "Basic" Then
                If Mode <> "Basic" Then
                    .MdiParent = MDI_Parent
                End If
            End If
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub txtBunga_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBunga.KeyDown
        If e.KeyCode = Keys.Enter Then
            HITUNG_MANUAL()
        End If
    End Sub
    ''' <summary>
    ''' An emptied box is reset to "0" so later numeric conversions of interest get a number. The
    ''' reset fires this handler once more, and that call stops because the text is no longer empty.
    ''' </summary>
    Private Sub txtBunga_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBunga.TextChanged
        If txtBunga.Text = "" Then
            txtBunga.Text = 0
        End If
    End Sub
    Private Sub txtDenda_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDenda.KeyDown
        If e.KeyCode = Keys.Enter Then
            HITUNG_MANUAL()
        End If
    End Sub
    Private Sub txtDenda_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDenda.TextChanged
        If txtDenda.Text = "" Then
            txtDenda.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Each change of payment method re-checks the balance, including a switch to Cash.
    ''' </summary>
    Private Sub cboCaraBayar_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCaraBayar.SelectedIndexChanged
        Cek_Saldo()
    End Sub

    Private Sub btnPrintReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintReport.Click
        ' Opens the per-customer installment report for the current account and runs its own
        ' CEK_Nasabah after showing it.
        With PB_Angsuran_Per_Nasabah
            .txtNo_Rek.Text = txtNo_Rek.Text
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .CEK_Nasabah()
        End With
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    Private Sub btnLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLayout.Click
        ' Layout editing opens the same .rpt file that btnPrint_Click prints, so layout changes
        ' affect the receipt directly.
        Sumber = Application.StartupPath + "\Report\rptPB_Nota_Piutang.rpt"
        Edit_layout()
    End Sub

    ''' <summary>
    ''' Writes the edited row's Pokok, Bunga, Denda and Jumlah back to Piutang_B_Header, matched by
    ''' the transaction number in column 0.
    ''' </summary>
    Private Sub DG_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellEndEdit
        Try
            Dim cmd As New SqlCommand
            Dim No_Trx As String = DG.Item(0, DG.CurrentRow.Index).Value
            ' Cell values are converted implicitly to Double. An empty or non-numeric cell throws,
            ' and the catch below shows the method name with the error.
            Dim Pokok As Double = DG.Item("Pokok", DG.CurrentRow.Index).Value
            Dim Bunga As Double = DG.Item("Bunga", DG.CurrentRow.Index).Value
            Dim Denda As Double = DG.Item("Denda", DG.CurrentRow.Index).Value
            Dim Jumlah As Double = DG.Item("Jumlah", DG.CurrentRow.Index).Value
            With cmd
                .Connection = CONN.Open
                .CommandText = "UPDATE Piutang_B_Header SET Pokok=@Pokok,Bunga=@Bunga,Denda=@Denda,Jumlah=@Jumlah WHERE No_Trx=@No_Trx"
                .Parameters.AddWithValue("@Pokok", Pokok)
                .Parameters.AddWithValue("@Bunga", Bunga)
                .Parameters.AddWithValue("@Denda", Denda)
                .Parameters.AddWithValue("@Jumlah", Jumlah)
                .Parameters.AddWithValue("@No_Trx", No_Trx)
                .ExecuteNonQuery()
            End With
        Catch ex As Exception
            MsgBox(MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
