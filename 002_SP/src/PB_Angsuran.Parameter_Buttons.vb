' Fills the Crystal Reports instalment receipt and drives the instalment-payment form, from
' account lookup to save or print. The flow runs from the account number (No_Rek_Entered), to the
' instalment number (GET_NO_Angsuran, HITUNG_Tanggal, Cek_Angsuran), to the amount
' (Jumlah_Entered), and ends in btnSimpan or btnPrint, which call Simpan and then clear the form.
' Handlers share the class state Status, Posted, Ubah_Anuitas and Simpan_Gagal, plus the
' connection CONN and the report object cryRpt. While Status is "New", cancelling, closing the
' form or changing the date removes the pending header through DELETE_Piutang_B_Head.
' GET_PARAMETER needs cryRpt already loaded with the receipt layout.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class PB_Angsuran
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every parameter uses the same four steps: look up the field by name, take its CurrentValues,
    ''' add one discrete value and apply it. The names must match the parameters defined in
    ''' rptPB_Nota_Piutang.rpt. Most values are passed as the text of the textboxes, so the report
    ''' gets them formatted as they appear on screen (for example "1,250,000").
    ''' </summary>
    Public Sub GET_PARAMETER()
        'Get Parameters
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        ' Dalsatro, Alamat and Telpon come from GET_System, so it has to run before those three
        ' parameters are set.
        GET_System()
        crParameterFieldLocation = crParameterFieldDefinitions("Dalsatro")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Dalsatro
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("UserName")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Username
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("No_Rek")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        crParameterDiscreteValue.Value = txtNo_Rek.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Nama")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        crParameterDiscreteValue.Value = txtNama.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Jumlah_Pinjaman")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        crParameterDiscreteValue.Value = txtPinjaman.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Saldo_Lalu")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        crParameterDiscreteValue.Value = txtSisa.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("No_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        crParameterDiscreteValue.Value = txtNo_Trx.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Tgl_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        ' Tgl_Trx is the only form value passed as a DateTime taken from the picker rather than as
        ' textbox text.
        crParameterDiscreteValue.Value = dtTanggal.Value
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Tgl_Angsuran")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        crParameterDiscreteValue.Value = txtTgl_Angsuran.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Pokok")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        crParameterDiscreteValue.Value = txtPokok.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Bunga")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        crParameterDiscreteValue.Value = txtBunga.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Denda")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        crParameterDiscreteValue.Value = txtDenda.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Jumlah")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        crParameterDiscreteValue.Value = txtJumlah.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Saldo")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        crParameterDiscreteValue.Value = txtSisa2.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Sumber_Dana")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        ' Any payment method other than exactly "Cash" is treated as paid from savings. For
        ' example, savings account 00001234 gives "Tabungan No.Rek 00001234".
        If cboCaraBayar.Text <> "Cash" Then
            crParameterDiscreteValue.Value = "Tabungan No.Rek " & txtTBS_Rek.Text & ""
        Else
            crParameterDiscreteValue.Value = "Cash"
        End If
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Jurnal_ID")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        crParameterDiscreteValue.Value = txtJurnal_ID.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Count_Bunga")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        ' Count_Bunga, Count_Denda and Bilangan are class fields, so the report shows whatever
        ' they hold at print time.
        crParameterDiscreteValue.Value = Count_Bunga
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Count_Denda")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Count_Denda
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Terbilang")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Bilangan
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub
    ''' <summary>
    ''' Loads the company name, address and phone from the System table into class fields that
    ''' GET_PARAMETER passes to the report. If the table has several rows, the last row read wins.
    ''' If it has none, the fields keep their previous values.
    ''' </summary>
    Public Sub GET_System()
        cmdSystem = New SqlClient.SqlCommand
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
            ' The "-" placeholders apply only when an error occurs while rows are being read, so
            ' the receipt still prints with dashes.
            Dalsatro = "-"
            Alamat = "-"
            Telpon = "-"
            CONN.Close()
        End Try
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Enter on an empty account number opens the customer search instead of looking anything up.
    ''' F5 opens the search at any time.
    ''' </summary>
    Private Sub txtNo_Rek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                btnCari.PerformClick()
                Exit Sub
            End If
            If My.Settings.AutoNum = True Then
                ' With AutoNum on, a short number is zero-padded to 8 characters, for example
                ' "1234" becomes "00001234", so it matches stored account numbers.
                txtNo_Rek.Text = txtNo_Rek.Text.ToString.PadLeft(8, "0"c)
            End If
            No_Rek_Entered()
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' CEK_Nasabah fills txtNama, and an empty name is the only signal that no customer was found,
    ''' so nothing else loads. The loan is then checked and its headers are loaded and shown in the
    ''' grid before the branch on loan type reads txtJenis and txtSisa.
    ''' </summary>
    Public Sub No_Rek_Entered()
        CEK_Nasabah()
        If txtNama.Text = "" Then
            Exit Sub
        End If
        CEK_Max_Angsuran()
        SELECT_Piutang_B_Head()
        DG_Piutang_B_Head()
        FORMAT_DG()
        ' Daily loans ("Harian" or "Harian Menetap") skip the instalment-number step. A remaining
        ' balance of zero or less only shows the paid-off message; otherwise the daily interest is
        ' computed at once. Convert.ToDecimal throws if txtSisa is empty.
        If txtJenis.Text = "Harian" Or txtJenis.Text = "Harian Menetap" Then
            If Convert.ToDecimal(txtSisa.Text) <= 0 Then
                MsgBox("Kredit Sudah Lunas.", MsgBoxStyle.Information)
            Else
                Hitung_Bunga_Harian()
            End If
        Else
            txtNo_Angsuran.Select()
        End If
    End Sub

    ''' <summary>
    ''' A header created for a "New" transaction is removed when the form closes, so abandoned
    ''' numbers do not stay in Piutang_B_Header.
    ''' </summary>
    Private Sub Piutang_B_Angsuran_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Status = "New" Then
            DELETE_Piutang_B_Head()
        End If
    End Sub
    ''' <summary>
    ''' FIRST_LOAD runs only for a new transaction, and focus always starts on the account number.
    ''' </summary>
    Private Sub Piutang_B_Angsuran_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        BackColor = My.Settings.FormColour
        If Status = "New" Then
            FIRST_LOAD()
        End If

        txtNo_Rek.Select()
    End Sub

    ''' <summary>
    ''' Confirming the date disables the picker, which stops later ValueChanged events from
    ''' discarding the header and fetching a new number.
    ''' </summary>
    Private Sub dtTanggal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtTanggal.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtTanggal.Enabled = False
            txtNo_Rek.Select()
        End If
    End Sub
    ''' <summary>
    ''' Any date change discards the header stored under the current transaction number, then
    ''' fetches and inserts a new transaction number and fetches a journal number. The delete must
    ''' come first, while txtNo_Trx still holds the old number.
    ''' </summary>
    Private Sub dtTanggal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtTanggal.ValueChanged
        If txtNo_Trx.Text <> "" Then
            DELETE_Piutang_B_Head()
        End If
        GET_NUM()
        INS_NUM()
        GET_NUM_JURNAL()
    End Sub

    ''' <summary>
    ''' An empty field is filled with Nomor_Angsuran after GET_NO_Angsuran runs. A typed number is
    ''' kept, but GET_NO_Angsuran, the due-date calculation and the instalment check still run. Save
    ''' is re-enabled, and an amount already present is recomputed against the new instalment.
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
            btnSimpan.Enabled = True
            If txtJumlah.Text <> "" Then
                Jumlah_Entered()
            End If
        End If
    End Sub
    Private Sub txtJumlah_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJumlah.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtJumlah.Text = "" Then
                ' An empty amount defaults to txtMinimum2, the same value the lblTagihan link
                ' uses.
                txtJumlah.Text = txtMinimum2.Text
            End If
            Jumlah_Entered()
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        ' A posted (closed) transaction can't be reprinted or saved from here.
        If Posted = True Then
            MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Answering Yes sets the loan's Jenis to 1 before printing. If that update fails, the
        ' message is shown and nothing is printed or saved.
        If Ubah_Anuitas = True Then
            Msg = MsgBox("Jumlah Kredit Tidak Sesuai dengan Perhitungan Anuitas. Ubah Kredit dari Menurun Anuitas Menjadi Menurun?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo)
            If Msg = vbNo Then
                Exit Sub
            Else
                Try
                    Dim cmdNas As New SqlClient.SqlCommand
                    With cmdNas
                        .Connection = CONN.Open
                        .CommandText = "UPDATE Piutang_B_Nasabah SET Jenis=1 WHERE No_Rek=@No_Rek"
                        .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                        .ExecuteNonQuery()
                    End With
                Catch ex As Exception
                    MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
                    Exit Sub
                End Try
            End If
        End If

        ' GET_System runs here and runs again inside GET_PARAMETER, so the company details are
        ' read twice per print.
        ReportType = "Nota Piutang"
        GET_System()

        Select Case ReportType
            Case "Nota Piutang"
                ' Closing the report first releases any previously loaded document before the
                ' layout is reloaded from disk.
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Nota_Piutang.rpt")
                GET_PARAMETER()
                ' The database login is applied after the parameters are set and before the report
                ' is attached to the viewer CR and printed as one copy.
                Call Fungsi.CrDBLogin()
                CR.ReportSource = cryRpt
                cryRpt.PrintToPrinter(1, False, 1, 0)
            Case Else

        End Select
        ' The receipt is printed before Simpan runs, and this path neither checks Simpan_Gagal nor
        ' sends an SMS or writes a log. Unlike btnSimpan, the anuitas change above is also not
        ' logged.
        Simpan()
        Status = "New"
        Posted = False
        CLEAR_Text()
        txtNo_Rek.Select()
    End Sub

    ''' <summary>
    ''' Same anuitas-to-menurun confirmation as btnPrint, but a successful change here is also
    ''' written to the log.
    ''' </summary>
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        If Ubah_Anuitas = True Then
            Msg = MsgBox("Jumlah Kredit Tidak Sesuai dengan Perhitungan Anuitas. Ubah Kredit dari Menurun Anuitas Menjadi Menurun?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo)
            If Msg = vbNo Then
                Exit Sub
            Else
                Try
                    Dim cmdNas As New SqlClient.SqlCommand
                    With cmdNas
                        .Connection = CONN.Open
                        .CommandText = "UPDATE Piutang_B_Nasabah SET Jenis=1 WHERE No_Rek=@No_Rek"
                        .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                        .ExecuteNonQuery()
                    End With
                    Fungsi.LOG("Edit", "Kredit", txtNo_Rek.Text, 0, "Pembayaran tidak sesuai,Kredit berubah dari Anuitas menjadi Menurun")
                Catch ex As Exception
                    MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
                    Exit Sub
                End Try
            End If
        End If

        Simpan()
        ' The message template F_PB_Trx uses "#" for line breaks and bracketed placeholders.
        ' Amounts are formatted "###,##0", so 1250000 becomes "1,250,000". CDec throws if
        ' txtJumlah or txtSisa2 is empty. The message is built after Simpan but before CLEAR_Text,
        ' while the fields still hold the saved values.
        cmdNUM = txtPhone.Text
        cmdSMS = F_PB_Trx.Replace("#", vbCr).Replace("(Now)", Now).Replace("(NoRek)", txtNo_Rek.Text).Replace("(Nama)", txtNama.Text).Replace("(Jumlah)", Format(CDec(txtJumlah.Text), "###,##0")).Replace("(Sisa)", Format(CDec(txtSisa2.Text), "###,##0")).Replace("(No_Trx)", txtNo_Trx.Text).Replace("(User_ID)", User_ID)
        ' A failed save sends no message and writes no log. The form is still cleared, so a second
        ' save does not repeat the auto-debit steps that ran before the failure.
        If Not Simpan_Gagal Then Call Fungsi.SMS(cmdNUM, cmdSMS, TelegramID)
        If Not Simpan_Gagal Then Fungsi.LOG("Insert", "Penerimaan Kredit", txtNo_Rek.Text, txtJumlah.Text, "")
        Status = "New"
        Posted = False
        CLEAR_Text()
        txtNo_Angsuran.Enabled = True
        txtNo_Rek.Select()
    End Sub

    ''' <summary>
    ''' Cancelling removes the pending header only for a new transaction, then resets the state that
    ''' btnSimpan and btnPrint also reset.
    ''' </summary>
    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        If Status = "New" Then
            DELETE_Piutang_B_Head()
        End If
        Status = "New"
        Posted = False
        CLEAR_Text()
        txtNo_Angsuran.Enabled = True
        txtNo_Rek.Select()
    End Sub

    ''' <summary>
    ''' Any edit to the amount disables Save and Print, so a payment can't be stored with an amount
    ''' that has not been confirmed again.
    ''' </summary>
    Private Sub txtJumlah_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJumlah.TextChanged
        btnSimpan.Enabled = False
        btnPrint.Enabled = False
    End Sub

    ''' <summary>
    ''' Opens the customer list in "Angsuran" mode, as an MDI child unless the application runs in
    ''' "Basic" mode.
    ''' </summary>
    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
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
    ''' <summary>
    ''' Pressing Enter after editing interest re-runs the manual calculation with the new value.
    ''' </summary>
    Private Sub txtBunga_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBunga.KeyDown
        If e.KeyCode = Keys.Enter Then
            HITUNG_MANUAL()
        End If
    End Sub
    ''' <summary>
    ''' An empty field is reset to 0 so later numeric conversions never see an empty string. Setting
    ''' Text fires this handler once more, and it stops because the field is no longer empty.
    ''' </summary>
    Private Sub txtBunga_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBunga.TextChanged
        If txtBunga.Text = "" Then
            txtBunga.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Pressing Enter after editing the fine re-runs the manual calculation.
    ''' </summary>
    Private Sub txtDenda_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDenda.KeyDown
        If e.KeyCode = Keys.Enter Then
            HITUNG_MANUAL()
        End If
    End Sub
    ''' <summary>
    ''' Same empty-to-0 rule as the interest field.
    ''' </summary>
    Private Sub txtDenda_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDenda.TextChanged
        If txtDenda.Text = "" Then
            txtDenda.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Changing the payment method re-runs Cek_Saldo.
    ''' </summary>
    Private Sub cboCaraBayar_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCaraBayar.SelectedIndexChanged
        Cek_Saldo()
    End Sub

    ''' <summary>
    ''' CEK_Nasabah is called after the per-customer report form is shown, with the account number
    ''' already copied into its field.
    ''' </summary>
    Private Sub btnPrintReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintReport.Click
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
    ''' <summary>
    ''' Opens the same .rpt file that btnPrint loads, so layout edits apply to the next printed
    ''' receipt.
    ''' </summary>
    Private Sub btnLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLayout.Click
        Fungsi.Sumber = Application.StartupPath & "\Report\rptPB_Nota_Piutang.rpt"
        Fungsi.Edit_layout()
    End Sub

    ''' <summary>
    ''' Writes the edited grid row back to Piutang_B_Header, keyed by the transaction number in the
    ''' first column. Jumlah is stored as shown in the grid, not recomputed from Pokok, Bunga and
    ''' Denda. An empty or non-numeric cell fails the Double conversion and only shows the error
    ''' message.
    ''' </summary>
    Private Sub DG_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellEndEdit
        Try
            Dim cmdDetail As New SqlClient.SqlCommand
            Dim No_Trx As String = DG(0, DG.CurrentRow.Index).Value
            Dim Pokok As Double = DG("Pokok", DG.CurrentRow.Index).Value
            Dim Bunga As Double = DG("Bunga", DG.CurrentRow.Index).Value
            Dim Denda As Double = DG("Denda", DG.CurrentRow.Index).Value
            Dim Jumlah As Double = DG("Jumlah", DG.CurrentRow.Index).Value
            With cmdDetail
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
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the amount with the minimum payment, which disables Save and Print until Enter
    ''' confirms it.
    ''' </summary>
    Private Sub lblMinimum_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblMinimum.LinkClicked
        txtJumlah.Text = txtMinimum.Text
        txtJumlah.Select()
    End Sub
    ''' <summary>
    ''' Fills the amount with the billed amount (txtMinimum2).
    ''' </summary>
    Private Sub lblTagihan_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblTagihan.LinkClicked
        txtJumlah.Text = txtMinimum2.Text
        txtJumlah.Select()
    End Sub

    ''' <summary>
    ''' The payoff amount is the remaining balance plus the minimum. For example, Sisa 900000 and
    ''' Minimum 50000 give "950,000".
    ''' </summary>
    Private Sub lblPelunasan_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblPelunasan.LinkClicked
        txtJumlah.Text = Format(CDec(Sisa + Minimum), "###,##0")
        txtJumlah.Select()
    End Sub
    ''' <summary>
    ''' Changing the instalment number disables Save until Enter re-runs the instalment check.
    ''' </summary>
    Private Sub txtNo_Angsuran_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNo_Angsuran.TextChanged
        btnSimpan.Enabled = False
    End Sub

End Class
