' Loads and saves the settings screen. On Load, FIRST_LOAD calls SELECT_Settings. SELECT_Settings
' first copies the My_Setting row into My.Settings and some text boxes, then fills the other
' controls from My.Settings and the SMS port from the System table. btnSave_Click runs the same
' path in reverse: controls go into My.Settings, a subset of those keys plus the text boxes that
' are never copied into My.Settings go into My_Setting, the port goes into System, and
' My.Settings.Save persists the local keys. The picker buttons only change controls, FormColor or
' the live background layout, so nothing they choose is stored until Save is pressed.
Partial Public Class Settings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called from Settings_Load. The form colour is applied here because SELECT_Settings only
    ''' fills controls and My.Settings.
    ''' </summary>
    Sub FIRST_LOAD()
        btnSave.Text = "Simpan"
        SELECT_Settings()
        Me.BackColor = My.Settings.FormColour
    End Sub

    ''' <summary>
    ''' Order matters here. The database loop runs first and overwrites My.Settings keys such as
    ''' Send_SMS, PB_Perhitungan_Denda and Pembulatan. The controls are filled from My.Settings only
    ''' afterwards, so for those keys the My_Setting values win over the locally stored ones.
    ''' </summary>
    Sub SELECT_Settings()
        txtBackImage.Text = My.Settings.BckImage

        Dim Data As New DataTable
        ' The loop below reads the rows of the DataTable handed to DTCreate with this query. With
        ' no rows the loop is skipped, My.Settings keeps its local values, and Save still runs.
        ' With several rows each one overwrites the previous, so the last row decides.
        DTCreate("SELECT * FROM My_Setting", Data)
        ' A DBNull or unconvertible column throws on its assignment. The rest of that row and the
        ' Save call are then skipped and the message is shown. The code after End Try still fills
        ' the boxes from whatever My.Settings holds at that point.
        Try
            For Each dr As DataRow In Data.Rows
                My.Settings.PB_Denda = dr.Item("PB_Denda")
                My.Settings.TBS_Saldo_Minimum = dr.Item("TBS_Saldo_Minimum")
                My.Settings.PB_Perhitungan_Denda = dr.Item("PB_Perhitungan_Denda")
                My.Settings.Toleransi = dr.Item("Toleransi")
                My.Settings.TBS_Saldo_Minimum_Bunga = dr.Item("TBS_Saldo_Minimum_Bunga")
                My.Settings.Pembulatan = dr.Item("Pembulatan")
                My.Settings.CALDATROPerhitunganBunga = dr.Item("CALDATROPerhitunganBunga")
                My.Settings.CALDATROPembulatan = dr.Item("CALDATROPembulatan")
                My.Settings.Send_SMS = dr.Item("SMS")

                My.Settings.TBS_Splited = dr.Item("TBS_Splited")
                My.Settings.TBS_SMS_Min = dr.Item("TBS_SMS_Min")

                '****************************
                txtTBS_Pajak_Min.Text = Format(CDec(dr.Item("TBS_Pajak_Min")), "###,##0")
                ' The tax and authorisation values in this block are only shown in text boxes and
                ' are not copied into My.Settings. btnSave_Click reads them straight from the
                ' boxes with CDec.
                txtTBS_Pajak.Text = Format(CDec(dr.Item("TBS_Pajak")), "###,##0.#0")
                txtTBJ_Pajak.Text = Format(CDec(dr.Item("TBJ_Pajak")), "###,##0.#0")
                txtTBS_Splited.Text = dr.Item("TBS_Splited")
                '****************************
                My.Settings.TBS_Splited = dr.Item("TBS_Splited")
                '****************************
                txtPB_Otorisasi.Text = Format(CDec(dr.Item("PB_Otorisasi")), "###,##0.#0")
                txtKRK_Otorisasi.Text = Format(CDec(dr.Item("KRK_Otorisasi")), "###,##0.#0")
                txtTBS_Otorisasi.Text = Format(CDec(dr.Item("TBS_Otorisasi")), "###,##0.#0")
                txtTBJ_Otorisasi.Text = Format(CDec(dr.Item("TBJ_Otorisasi")), "###,##0.#0")
                txtCALDATRO_Otorisasi.Text = Format(CDec(dr.Item("CALDATRO_Otorisasi")), "###,##0.#0")
                ' "###,##0" groups thousands with no decimals, so 1500000 shows as 1,500,000 under
                ' a culture that groups with commas. The separator follows the current culture,
                ' and CDec in btnSave_Click parses it back under that same culture.
                txtTBJ_Pajak_Min.Text = Format(CDec(dr.Item("TBJ_Pajak_Min")), "###,##0")
                '----------
                My.Settings.MoPulUser = dr.Item("MoPulUser")
                ' These go into My.Settings only; their text boxes are filled further down from
                ' My.Settings, after this loop.
                My.Settings.MoPulKey = dr.Item("MoPulKey")
                My.Settings.PostpaidUpselling = dr.Item("PostpaidUpselling")
                My.Settings.PLNUpselling = dr.Item("PLNUpselling")
                My.Settings.PulsaUpselling = dr.Item("PulsaUpselling")
                '----------------------
                My.Settings.BPD_VA = dr.Item("BPD_VA")
                ' The BPD values are stored first and the boxes then read back from My.Settings.
                ' Each box therefore shows the value after conversion to the setting's type.
                My.Settings.BPD_HashKey = dr.Item("BPD_HashKey")
                My.Settings.BPD_ByAntarRek = dr.Item("BPD_ByAntarRek")
                My.Settings.BPD_ByAntarBank = dr.Item("BPD_ByAntarBank")
                My.Settings.BPD_TransferLimit = dr.Item("BPD_TransferLimit")

                txtBPD_VA.Text = My.Settings.BPD_VA
                txtBPD_HashKey.Text = My.Settings.BPD_HashKey
                txtBPD_ByAntarRek.Text = My.Settings.BPD_ByAntarRek
                txtBPD_ByAntarBank.Text = My.Settings.BPD_ByAntarBank
                txtBPD_TransferLimit.Text = My.Settings.BPD_TransferLimit

            Next
            ' Reached only if every row converted without an exception.
            My.Settings.Save()
        Catch ex As Exception
            MsgBox("ERROR Read My_Setting " & ex.Message, MsgBoxStyle.Critical)
        End Try

        With cboMode
            .Items.Clear()
            .Items.Add("Advance")
            .Items.Add("Basic")
            .Text = My.Settings.Mode
        End With

        ' Setting .Text to one of the listed items selects it and raises SelectedIndexChanged, so
        ' loading already applies the stored layout to MDI_Parent.
        With cboLayout
            .Items.Clear()
            .Items.Add("Stretch")
            .Items.Add("Center")
            .Items.Add("Tile")
            .Text = My.Settings.Layout
        End With

        With cboDataAwal
            .Items.Clear()
            .Items.Add("On Progress")
            .Items.Add("Locked")
            .Text = My.Settings.Data_Awal
        End With

        With cboAngsur
            .Items.Clear()
            .Items.Add("Angsuran")
            .Items.Add("Bunga")
            .Items.Add("Pinjaman")
            .Items.Add("Sisa")
            .Items.Add("Harian Calvarix")
            ' Pre-selected from PB_Perhitungan_Denda, which the loop has just taken from
            ' My_Setting; btnSave_Click writes the choice back to the same key.
            .Text = My.Settings.PB_Perhitungan_Denda
        End With

        With cboESC_Command
            .Items.Clear()
            .Items.Add("IBM")
            .Items.Add("Epson")
            .Text = My.Settings.ESC_Command
        End With

        txtAlamat.Text = My.Settings.Alamat
        txtKota.Text = My.Settings.Kota
        txtProvinsi.Text = My.Settings.Provinsi
        txtPekerjaan.Text = My.Settings.Pekerjaan
        txtAgama.Text = My.Settings.Agama
        chkPrint.Checked = My.Settings.Auto_Print
        txtBackup.Text = My.Settings.Backup

        ' Send_SMS here is the value just read from the SMS column. If this changes the check
        ' state, chkSMS_CheckedChanged runs and enables or disables the SMS template button and
        ' the SMS minimum box to match.
        chkSMS.Checked = My.Settings.Send_SMS
        txtTBS_Bunga.Text = My.Settings.TBS_Bunga

        ' TBS_Suku_Bunga, TBS_Splited and TBS_Min_Bunga are form members that are only assigned
        ' here, copied from the settings just loaded.
        TBS_Suku_Bunga = My.Settings.TBS_Bunga
        '****************************
        TBS_Splited = My.Settings.TBS_Splited
        '****************************
        txtTBS_Min_Bunga.Text = Format(CDec(My.Settings.TBS_Saldo_Minimum_Bunga), "###,##0")

        TBS_Min_Bunga = My.Settings.TBS_Saldo_Minimum_Bunga
        txtTBS_Min_Saldo.Text = Format(CDec(My.Settings.TBS_Saldo_Minimum), "###,##0")
        txtTbs_Administrasi.Text = Format(CDec(My.Settings.TBS_Administrasi), "###,##0")
        txtPBDenda.Text = Format(CDec(My.Settings.PB_Denda), "###,##0.#0")
        ' Toleransi is shown unformatted and saved back as plain text, unlike the CDec-parsed
        ' amounts around it.
        txtPBToleransi.Text = My.Settings.Toleransi
        txtPBBM.Text = Format(CDec(My.Settings.PB_BM), "###,##0.#0")
        txtPBBT.Text = Format(CDec(My.Settings.PB_BT), "###,##0.#0")
        txtTBJBunga.Text = Format(CDec(My.Settings.TBJ_Bunga), "###,##0.#0")
        chkAutoNum.Checked = My.Settings.AutoNum
        txtKodeCabang.Text = My.Settings.KodeCabang
        txtIDKomputer.Text = My.Settings.IDKomputer
        chkPusat.Checked = My.Settings.Pusat
        chkAutoUpdate.Checked = My.Settings.AutoUpdate
        txtKRK_Bunga.Text = Format(CDec(My.Settings.KRK_Bunga), "###,##0.#0")
        txtKRK_Bunga_Giro.Text = Format(CDec(My.Settings.KRK_Bunga_Giro), "###,##0.#0")
        txtKRK_Pajak.Text = Format(CDec(My.Settings.KRK_Pajak_Giro), "###,##0.#0")
        txtKRK_Adm.Text = Format(CDec(My.Settings.KRK_Adm), "###,##0")


        'Port SMS
        Dim cmd As New SqlClient.SqlCommand
        ' CONN.Open supplies the connection, and the first row of System gives the port. An
        ' exception, or a System table with no rows, leaves txtSMS_Port as it was and shows no
        ' message.
        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT Port_SMS From System"
            Try
                Reader = cmd.ExecuteReader
                If Reader.Read Then txtSMS_Port.Text = Reader.Item("Port_SMS")
            Catch ex As Exception
            End Try
        End With

        ' The stored Pembulatan, taken from My_Setting above, selects one of these entries.
        ' btnSave_Click saves whatever text the box holds, listed or not.
        With cboPembulatan
            .Items.Clear()
            .Items.Add("1")
            .Items.Add("10")
            .Items.Add("50")
            .Items.Add("100")
            .Items.Add("500")
            .Items.Add("1000")
            .Items.Add("5000")
            .Items.Add("10000")
            .Text = My.Settings.Pembulatan
        End With
        With cboCALDATROPerhitunganBunga
            .Items.Clear()
            .Items.Add("Bulanan")
            .Items.Add("Tahunan")
            .Text = My.Settings.CALDATROPerhitunganBunga
        End With
        chkCALDATROPembulatan.Checked = My.Settings.CALDATROPembulatan

        ' This must run before the two printer boxes get their stored names, so those names can
        ' match an item. It appends without clearing, so a second SELECT_Settings call on the same
        ' form would list every printer twice.
        PopulateInstalledPrintersCombo()

        cboPrinterPassbook.Text = My.Settings.Printer_Passbook

        txtTBSBaris.Text = My.Settings.TBS_Baris
        txtCALDATROBaris.Text = My.Settings.CALDATRO_Baris
        txtPBBaris.Text = My.Settings.PB_Baris

        chkBankSampah.Checked = My.Settings.Bank_Sampah

        ' Formatted from the setting directly, without CDec; btnSave_Click parses the grouped text
        ' back into TBS_SMS_Min with CDec.
        txtTBS_SMS_Min.Text = Format(My.Settings.TBS_SMS_Min, "###,##0")

        chkXMPP_Auth.Checked = My.Settings.XMPP_Auth
        txtJID_Sender.Text = My.Settings.JID_Sender
        txtJID_Password.Text = My.Settings.JID_Password
        txtJID_Reciever.Text = My.Settings.JID_Reciever

        chkPPOB_DevMode.Checked = My.Settings.PPOB_DevMode
        txtMoPulUser.Text = My.Settings.MoPulUser
        txtMoPulKey.Text = My.Settings.MoPulKey

        txtPostpaidUpselling.Text = My.Settings.PostpaidUpselling
        txtPLNUpselling.Text = My.Settings.PLNUpselling
        txtPulsaUpselling.Text = My.Settings.PulsaUpselling

        ' Set after the printer list is built, so the stored name can match an installed printer
        ' or "No Printer".
        cboPrinterPPOB.Text = My.Settings.PrinterPPOB
        txtPrinterPPOB_CPL.Text = My.Settings.PrinterPPOB_CPL
        chkAutoStart.Checked = My.Settings.PPOBAutostart
        chkAutoCut.Checked = My.Settings.PPOBAutoCut

    End Sub
    ''' <summary>
    ''' Fills both printer boxes with one list: every installed printer in the order the system
    ''' reports them, then "No Printer" last. With no printers installed, Count - 1 is -1, the loop
    ''' runs zero times, and only "No Printer" is added.
    ''' </summary>
    Private Sub PopulateInstalledPrintersCombo()
        Dim i As Integer
        Dim printer_name As String

        ' Add list of installed printers.
        For i = 0 To Printing.PrinterSettings.InstalledPrinters.Count - 1
            printer_name = Printing.PrinterSettings.InstalledPrinters.Item(i)
            cboPrinterPassbook.Items.Add(printer_name)
            cboPrinterPPOB.Items.Add(printer_name)
        Next i

        cboPrinterPassbook.Items.Add("No Printer")
        cboPrinterPPOB.Items.Add("No Printer")
    End Sub
#Region "Button"
    Private Sub btnTutup_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Writes every control back to where SELECT_Settings read it from: My.Settings, the My_Setting
    ''' row and the SMS port of System. The new background and layout are shown at once.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' While FormColor is empty because no colour has been picked, the stored FormColour is
            ' left unchanged.
            If Not FormColor.IsEmpty Then My.Settings.FormColour = FormColor
            My.Settings.BckImage = txtBackImage.Text
            My.Settings.Mode = cboMode.Text
            My.Settings.Layout = cboLayout.Text
            My.Settings.Data_Awal = cboDataAwal.Text
            My.Settings.PB_Perhitungan_Denda = cboAngsur.Text
            My.Settings.ESC_Command = cboESC_Command.Text
            My.Settings.Alamat = txtAlamat.Text
            My.Settings.Kota = txtKota.Text
            My.Settings.Provinsi = txtProvinsi.Text
            My.Settings.Pekerjaan = txtPekerjaan.Text
            My.Settings.Agama = txtAgama.Text
            My.Settings.Auto_Print = chkPrint.Checked
            My.Settings.Backup = txtBackup.Text
            My.Settings.Send_SMS = chkSMS.Checked
            ' Each CDec throws on empty or non-numeric text. The Catch then shows the error, but
            ' the keys assigned before that point already hold their new values in memory,
            ' unsaved. Grouped text such as 1,500,000 converts back to 1500000 under a culture
            ' that groups with commas.
            My.Settings.TBS_Bunga = CDec(txtTBS_Bunga.Text)
            My.Settings.TBS_Saldo_Minimum_Bunga = CDec(txtTBS_Min_Bunga.Text)
            My.Settings.TBS_Saldo_Minimum = CDec(txtTBS_Min_Saldo.Text)
            My.Settings.TBS_Administrasi = CDec(txtTbs_Administrasi.Text)
            My.Settings.PB_Denda = CDec(txtPBDenda.Text)
            My.Settings.Toleransi = txtPBToleransi.Text
            My.Settings.PB_BM = CDec(txtPBBM.Text)
            My.Settings.PB_BT = CDec(txtPBBT.Text)
            My.Settings.TBJ_Bunga = CDec(txtTBJBunga.Text)
            My.Settings.AutoNum = chkAutoNum.Checked
            My.Settings.KodeCabang = txtKodeCabang.Text
            My.Settings.IDKomputer = txtIDKomputer.Text
            My.Settings.Pusat = chkPusat.Checked
            My.Settings.AutoUpdate = chkAutoUpdate.Checked
            My.Settings.KRK_Bunga = CDec(txtKRK_Bunga.Text)
            My.Settings.KRK_Bunga_Giro = CDec(txtKRK_Bunga_Giro.Text)
            My.Settings.KRK_Pajak_Giro = CDec(txtKRK_Pajak.Text)
            My.Settings.KRK_Adm = CDec(txtKRK_Adm.Text)
            My.Settings.Pembulatan = cboPembulatan.Text
            My.Settings.CALDATROPerhitunganBunga = cboCALDATROPerhitunganBunga.Text
            My.Settings.CALDATROPembulatan = chkCALDATROPembulatan.Checked
            My.Settings.Printer_Passbook = cboPrinterPassbook.Text
            My.Settings.TBS_Baris = txtTBSBaris.Text
            My.Settings.CALDATRO_Baris = txtCALDATROBaris.Text
            My.Settings.PB_Baris = txtPBBaris.Text
            My.Settings.Bank_Sampah = chkBankSampah.Checked
            My.Settings.TBS_SMS_Min = CDec(txtTBS_SMS_Min.Text)
            ' TBS_Splited is taken from txtTBS_Splited, the box SELECT_Settings filled from
            ' My_Setting.
            My.Settings.TBS_Splited = CDec(txtTBS_Splited.Text)
            My.Settings.XMPP_Auth = chkXMPP_Auth.Checked
            My.Settings.JID_Sender = txtJID_Sender.Text
            My.Settings.JID_Password = txtJID_Password.Text
            My.Settings.JID_Reciever = txtJID_Reciever.Text
            My.Settings.PPOB_DevMode = chkPPOB_DevMode.Checked
            My.Settings.MoPulUser = txtMoPulUser.Text
            My.Settings.MoPulKey = txtMoPulKey.Text
            My.Settings.PostpaidUpselling = CDec(txtPostpaidUpselling.Text)
            My.Settings.PLNUpselling = CDec(txtPLNUpselling.Text)
            My.Settings.PulsaUpselling = CDec(txtPulsaUpselling.Text)
            My.Settings.PrinterPPOB = cboPrinterPPOB.Text
            My.Settings.PrinterPPOB_CPL = txtPrinterPPOB_CPL.Text
            My.Settings.PPOBAutostart = chkAutoStart.Checked
            My.Settings.PPOBAutoCut = chkAutoCut.Checked
            My.Settings.BPD_VA = txtBPD_VA.Text
            My.Settings.BPD_HashKey = txtBPD_HashKey.Text
            My.Settings.BPD_ByAntarRek = CDec(txtBPD_ByAntarRek.Text)
            My.Settings.BPD_ByAntarBank = CDec(txtBPD_ByAntarBank.Text)
            My.Settings.BPD_TransferLimit = CDec(txtBPD_TransferLimit.Text)

            Dim cmd As New SqlClient.SqlCommand
            With cmd
                ' The UPDATE has no WHERE clause, so every My_Setting row receives these values.
                ' SELECT_Settings, for its part, keeps the values of the last row it reads.
                .Connection = CONN.Open
                .CommandText = "UPDATE My_Setting SET PB_Denda=@PB_Denda, TBS_Saldo_Minimum=@TBS_Saldo_Minimum, PB_Perhitungan_Denda=@PB_Perhitungan_Denda, " & _
                    "Toleransi=@Toleransi, TBS_Saldo_Minimum_Bunga=@TBS_Saldo_Minimum_Bunga, Pembulatan=@Pembulatan, CALDATROPerhitunganBunga=@CALDATROPerhitunganBunga, " & _
                    "CALDATROPembulatan=@CALDATROPembulatan, SMS=@SMS, TBS_Splited=@TBS_Splited, TBS_SMS_Min=@TBS_SMS_Min, TBS_Pajak_Min=@TBS_Pajak_Min, " & _
                    "TBS_Pajak=@TBS_Pajak, TBJ_Pajak=@TBJ_Pajak, PB_Otorisasi=@PB_Otorisasi, KRK_Otorisasi=@KRK_Otorisasi, TBS_Otorisasi=@TBS_Otorisasi, " & _
                    "TBJ_Otorisasi=@TBJ_Otorisasi, CALDATRO_Otorisasi=@CALDATRO_Otorisasi, TBJ_Pajak_Min=@TBJ_Pajak_Min, MoPulUser=@MoPulUser, MoPulKey=@MoPulKey, " & _
                    "PostpaidUpselling=@PostpaidUpselling, PLNUpselling=@PLNUpselling, PulsaUpselling=@PulsaUpselling, BPD_VA=@BPD_VA, BPD_HashKey=@BPD_HashKey, " & _
                    "BPD_ByAntarRek=@BPD_ByAntarRek, BPD_ByAntarBank=@BPD_ByAntarBank, BPD_TransferLimit=@BPD_TransferLimit"
                ' Most parameters take the My.Settings values assigned just above, so the database
                ' and the local settings agree. AddWithValue infers each SQL type from the .NET
                ' value it is given.
                .Parameters.AddWithValue("@PB_Denda", My.Settings.PB_Denda)
                .Parameters.AddWithValue("@TBS_Saldo_Minimum", My.Settings.TBS_Saldo_Minimum)
                .Parameters.AddWithValue("@PB_Perhitungan_Denda", My.Settings.PB_Perhitungan_Denda)
                .Parameters.AddWithValue("@Toleransi", My.Settings.Toleransi)
                .Parameters.AddWithValue("@TBS_Saldo_Minimum_Bunga", My.Settings.TBS_Saldo_Minimum_Bunga)
                .Parameters.AddWithValue("@Pembulatan", My.Settings.Pembulatan)
                .Parameters.AddWithValue("@CALDATROPerhitunganBunga", My.Settings.CALDATROPerhitunganBunga)
                .Parameters.AddWithValue("@CALDATROPembulatan", My.Settings.CALDATROPembulatan)
                .Parameters.AddWithValue("@SMS", My.Settings.Send_SMS)
                .Parameters.AddWithValue("@TBS_Splited", My.Settings.TBS_Splited)
                .Parameters.AddWithValue("@TBS_SMS_Min", My.Settings.TBS_SMS_Min)
                ' These nine are never written to My.Settings here, so they come straight from
                ' their text boxes through CDec. Any of them failing aborts the UPDATE before it
                ' runs.
                .Parameters.AddWithValue("@TBS_Pajak_Min", CDec(txtTBS_Pajak_Min.Text))
                .Parameters.AddWithValue("@TBS_Pajak", CDec(txtTBS_Pajak.Text))
                .Parameters.AddWithValue("@TBJ_Pajak", CDec(txtTBJ_Pajak.Text))
                .Parameters.AddWithValue("@PB_Otorisasi", CDec(txtPB_Otorisasi.Text))
                .Parameters.AddWithValue("@KRK_Otorisasi", CDec(txtKRK_Otorisasi.Text))
                .Parameters.AddWithValue("@TBS_Otorisasi", CDec(txtTBS_Otorisasi.Text))
                .Parameters.AddWithValue("@TBJ_Otorisasi", CDec(txtTBJ_Otorisasi.Text))
                .Parameters.AddWithValue("@CALDATRO_Otorisasi", CDec(txtCALDATRO_Otorisasi.Text))
                .Parameters.AddWithValue("@TBJ_Pajak_Min", CDec(txtTBJ_Pajak_Min.Text))
                .Parameters.AddWithValue("@MoPulUser", My.Settings.MoPulUser)
                .Parameters.AddWithValue("@MoPulKey", My.Settings.MoPulKey)
                .Parameters.AddWithValue("@PostpaidUpselling", My.Settings.PostpaidUpselling)
                .Parameters.AddWithValue("@PLNUpselling", My.Settings.PLNUpselling)
                .Parameters.AddWithValue("@PulsaUpselling", My.Settings.PulsaUpselling)
                .Parameters.AddWithValue("@BPD_VA", My.Settings.BPD_VA)
                .Parameters.AddWithValue("@BPD_HashKey", My.Settings.BPD_HashKey)
                .Parameters.AddWithValue("@BPD_ByAntarRek", My.Settings.BPD_ByAntarRek)
                .Parameters.AddWithValue("@BPD_ByAntarBank", My.Settings.BPD_ByAntarBank)
                .Parameters.AddWithValue("@BPD_TransferLimit", My.Settings.BPD_TransferLimit)
                .ExecuteNonQuery()
                ' The parameters are cleared so the same command can be reused for the System
                ' update with only @Port_SMS, which is sent as the box's raw text. This statement
                ' also has no WHERE, so every System row gets the port.
                .Parameters.Clear()
                .CommandText = "UPDATE System SET Port_SMS=@Port_SMS"
                .Parameters.AddWithValue("@Port_SMS", txtSMS_Port.Text)
                .ExecuteNonQuery()
            End With
            ' My.Settings.Save follows both UPDATEs, so a database exception skips it and leaves
            ' the stored file as it was. The Catch closes CONN too.
            CONN.Close()
            My.Settings.Save()
            ' Runs after Save, once BckImage and Layout already hold the new values.
            MDI_Parent.Change_Image()
            MsgBox("Setting Tersimpan", MsgBoxStyle.Information)
        Catch ex As Exception
            CONN.Close()
            MsgBox("ERROR Save Setting " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Picks the form colour; it is kept by btnSave.
    ''' </summary>
    Private Sub btnColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColor.Click
        Dim Dialog As New ColorDialog
        ' The dialog opens on the current back colour; Cancel leaves both FormColor and the form
        ' unchanged.
        Dialog.Color = Me.BackColor
        If Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            FormColor = Dialog.Color
            Me.BackColor = FormColor
        End If
    End Sub

    ''' <summary>
    ''' Picks the backup folder.
    ''' </summary>
    Private Sub btnOpen2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen2.Click
        Dim Dialog As New FolderBrowserDialog
        ' The folder dialog starts at the current backup path; Cancel keeps it.
        Dialog.SelectedPath = txtBackup.Text
        If Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then txtBackup.Text = Dialog.SelectedPath
    End Sub

    ''' <summary>
    ''' Picks the background image of the main window.
    ''' </summary>
    Private Sub btnOpen3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen3.Click
        ' Only the text box changes here. The path reaches My.Settings.BckImage, and through
        ' Change_Image the main window, when btnSave_Click runs.
        OpenFileDialog.Filter = "Image Files|*.jpg;*.jpeg;*.png;*.bmp;*.gif|All Files|*.*"
        If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then txtBackImage.Text = OpenFileDialog.FileName
    End Sub

    ''' <summary>
    ''' Shows the chosen layout on the main window's background at once.
    ''' </summary>
    Private Sub cboLayout_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLayout.SelectedIndexChanged
        ' Any text other than Stretch or Center, including an empty box, gives Tile. Only the live
        ' window changes; My.Settings.Layout is written by btnSave_Click.
        Select Case cboLayout.Text
            Case "Stretch" : MDI_Parent.BackgroundImageLayout = ImageLayout.Stretch
            Case "Center" : MDI_Parent.BackgroundImageLayout = ImageLayout.Center
            Case Else : MDI_Parent.BackgroundImageLayout = ImageLayout.Tile
        End Select
    End Sub

    ''' <summary>
    ''' The SMS templates and the SMS minimum only matter while SMS receipts are sent.
    ''' </summary>
    Private Sub chkSMS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSMS.CheckedChanged
        ' Both controls follow the check state. This also runs during loading when SELECT_Settings
        ' sets chkSMS.Checked to a different value.
        btnFSMS.Enabled = chkSMS.Checked
        txtTBS_SMS_Min.Enabled = chkSMS.Checked
    End Sub

    ''' <summary>
    ''' Opens the SMS template editor.
    ''' </summary>
    Private Sub btnFSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFSMS.Click
        With F_SMS
            ' Mode is not read from cboMode. Unless it equals "Basic", the editor is made an MDI
            ' child of MDI_Parent before Show and Focus bring it forward.
            If Not Mode = "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Opens the tiered savings interest table.
    ''' </summary>
    Private Sub btnBungaBertingkat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBungaBertingkat.Click
        With TBS_BungaBertingkat
            ' Same rule as btnFSMS_Click: unless Mode equals "Basic", the table opens inside
            ' MDI_Parent.
            If Not Mode = "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
#End Region

#Region "Load"
    Private Sub Settings_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' All loading goes through FIRST_LOAD, so the controls show the database and My.Settings
        ' as they stand when the form loads.
        FIRST_LOAD()
    End Sub
#End Region

End Class
