' Drives the loan-realization entry form: it moves focus field by field on Enter, fills report
' parameters, saves through an approval gate, and prints cash slips. Enter handlers call the
' HITUNG_* helpers, which set module-level amounts such as Administrasi and Tabungan_Wajib and
' show them formatted in the matching text boxes. Saving is a two-pass flow: btnSimpan_Click goes
' to Otorisasi while Autorizhed is False, and Otorisasi clicks the button again once the loan may
' be saved. Each print handler copies amounts into shared fields, loads a report file into cryRpt
' and only then calls GET_PARAMETER, which reads both the report definition and those fields.
' Status ("New" or "Edit") and Posted decide whether a save, cancel or close may delete or change
' the customer record.
Imports System.Data.SqlClient

Partial Public Class PB_Nasabah
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each block below uses the same steps: find the report parameter by name, take its current
    ''' values, add one discrete value and apply the collection back. cryRpt must already hold a
    ''' loaded report that defines every name used here, because a missing name throws and stops the
    ''' remaining parameters.
    ''' </summary>
    Public Sub GET_PARAMETER()
        ' The named lookups below index into this collection, so it has to be re-read after every
        ' cryRpt.Load.
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields

        ' Dalsatro, Alamat and Telpon must be refreshed before the first three parameters read them.
        GET_System()
        ' Dalsatro, Alamat and Telpon are the company name, address and phone that GET_System read
        ' from the System table.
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
        ' The account number and customer name go to the report as the raw text of their boxes.
        crParameterDiscreteValue.Value = txtNo_Rek.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Nama")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtNama.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        ' Only this parameter is guarded, so a report without Alamat_Nasabah still gets all the
        ' others, and the empty Catch skips it silently.
        Try
            crParameterFieldLocation = crParameterFieldDefinitions("Alamat_Nasabah")
            crParameterValues = crParameterFieldLocation.CurrentValues
            crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            crParameterDiscreteValue.Value = txtAlamat.Text
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        Catch ex As Exception
        End Try


        ' Amounts are passed as the text currently shown, not as numbers, so the report receives
        ' whatever formatting the boxes hold.
        crParameterFieldLocation = crParameterFieldDefinitions("Jumlah_Pinjaman")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtPinjaman.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        ' No_Trx and Jurnal_ID (below) both carry txtJurnal_ID, so the report can print the
        ' journal number under either field.
        crParameterFieldLocation = crParameterFieldDefinitions("No_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtJurnal_ID.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Tgl_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' The time part is dropped, so the report gets only the realization date.
        crParameterDiscreteValue.Value = txtRealisasi.Value.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Adm")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' txtAdmIDR holds the amount formatted by txtAdm_KeyDown with "###,##0", for example
        ' 150000 shown as "150,000".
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

        crParameterFieldLocation = crParameterFieldDefinitions("Tab_Wajib")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtTab_WajibIDR.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Jumlah")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' The total uses the shared Administrasi, Materai and Tabungan_Wajib fields, which the
        ' caller sets, plus the notary and insurance boxes parsed here. Example: 150,000 + 6,000 +
        ' 100,000 + 50,000 + 25,000 = 331,000. An empty notary or insurance box makes
        ' Convert.ToDecimal throw before Jurnal_ID and Terbilang are set.
        crParameterDiscreteValue.Value = Administrasi + Materai + Tabungan_Wajib + Convert.ToDecimal(txtNotaris.Text) + Convert.ToDecimal(txtAsuransi.Text)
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
        ' Bilangan is the amount in words with " Rupiah", built by the print handler before this
        ' method runs.
        crParameterDiscreteValue.Value = Bilangan
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

    End Sub


    ''' <summary>
    ''' Loads the company header used on printed slips into the shared Dalsatro, Alamat and Telpon
    ''' fields.
    ''' </summary>
    Public Sub GET_System()
        cmdSystem = New SqlCommand
        With cmdSystem
            ' The command runs on the connection that CONN.Open supplies, and CONN is closed again
            ' at the end of this method.
            .Connection = CONN.Open
            .CommandText = "SELECT (NamaPerusahaan),(Alamat),(Tlp),(Promo) FROM System"
        End With

        ' ExecuteReader sits outside the Try, so a failing query goes back to the caller rather
        ' than to the "-" fallback.
        Reader = cmdSystem.ExecuteReader
        Try
            ' Every row overwrites the three fields, so with several rows the last one wins, and
            ' with no rows the earlier values stay.
            While Reader.Read
                Dalsatro = Reader.GetValue(0)
                Alamat = Reader.GetValue(1)
                Telpon = Reader.GetValue(2)
            End While
        Catch ex As Exception
            ' A read error puts "-" in all three fields, so the slip prints placeholders instead
            ' of stopping.
            Dalsatro = "-"
            Alamat = "-"
            Telpon = "-"
            CONN.Close()
        End Try
        CONN.Close()
    End Sub


    Private Sub txtNo_ID_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_ID.KeyDown
        ' Enter on an empty ID opens the customer search, while a filled ID is checked directly by
        ' CEK_Nasabah.
        If e.KeyCode = Keys.Enter Then
            If txtNo_ID.Text = "" Then
                btnCari.PerformClick()
            Else
                CEK_Nasabah()
            End If
        End If

        ' F5 opens the search whatever the box contains.
        If e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub

    Private Sub Piutang_B_Nasabah_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' A record that is still "New" was never saved, because a save switches Status to "Edit",
        ' so closing the form removes the customer row created for it.
        If Status = "New" Then
            If txtNo_Rek.Text <> "" Then
                DELETE_Nasabah()
            End If
        End If

        ' Illustration rows are cleared on every close, saved or not.
        DELETE_Ilustrasi()
    End Sub

    Private Sub Piutang_B_Nasabah_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour

        ' The cash-account combo shows NamaAkun but its SelectedValue is KodeAkun, which is why
        ' the default cash code from MDI_Parent.Kas can be assigned directly.
        With cboAkun
            .DataSource = dtAkunKas
            .DisplayMember = "NamaAkun"
            .ValueMember = "KodeAkun"
        End With
        If Status = "New" Then
            cboAkun.SelectedValue = MDI_Parent.Kas
            ' GET_NUM runs only for new entries, to prepare a fresh number.
            GET_NUM()
        End If


        SELECT_Jenis()
        SELECT_Sektor()
        SELECT_Alokasi()
        SELECT_Kelompok()

        Disable_Content()

        ' With the "Locked" setting, the legacy-data box is forced off and cannot be changed.
        ' Otherwise it starts checked and stays editable. Per the save prompt, a checked box means
        ' the realization is not journaled.
        If My.Settings.Data_Awal = "Locked" Then
            Chk_Lama.Checked = False
            Chk_Lama.Enabled = False
        Else
            Chk_Lama.Checked = True
            Chk_Lama.Enabled = True
        End If

        ' Starting unauthorized makes the first save click always pass through Otorisasi.
        Autorizhed = False
    End Sub


    Private Sub Otorisasi()
        ' A threshold of 0 turns approval off, so every loan is authorized at once.
        If My.Settings.PB_Otorisasi = 0 Then
            Autorizhed = True
        Else
            Autorizhed = False

            ' Example with a threshold of 10,000,000: a loan of 12,000,000 opens the Authorize
            ' window and leaves Autorizhed False, while 5,000,000 sets it True. An empty loan box
            ' makes Convert.ToDecimal throw here.
            If Convert.ToDecimal(txtPinjaman.Text) > My.Settings.PB_Otorisasi Then
                With Authorize
                    .Source = "PB"
                    .Transaksi = "Realisasi Kredit"
                    .Nasabah = txtNama.Text
                    .Nominal = txtPinjaman.Text
                    ' In "Basic" mode the approval window opens as a standalone form rather than
                    ' as an MDI child.
                    If Mode <> "Basic" Then .MdiParent = MDI_Parent
                    .Show()
                    .Focus()
                End With
            Else
                Autorizhed = True
            End If
        End If

        ' Clicking the button again re-enters btnSimpan_Click, which now takes the saving branch.
        ' When the approval window was opened instead, nothing is saved by this call.
        If Autorizhed = True Then
            btnSimpan.PerformClick()
        End If
    End Sub

    Private Sub txtBunga_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBunga.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty realization date is filled with today's date before focus moves to it.
            If txtRealisasi.Text = "" Then
                txtRealisasi.Text = Date.Today.Date
            End If
            txtRealisasi.Select()
        End If
    End Sub

    Private Sub txtBunga_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBunga.KeyPress
        ' InStr returns 0 when the typed character is not a digit or '.', and code 8 is Backspace.
        ' Any other key has its character blanked so the box keeps only numeric input. The later
        ' KeyPress handlers apply the same filter.
        If InStr("0123456789.", e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub cboJenis_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboJenis.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtBunga.Text = "" Then
                ' An empty interest rate defaults to the PB_BM setting for the "Menurun" type and
                ' to PB_BT for any other type.
                If cboJenis.Text = "Menurun" Then
                    txtBunga.Text = My.Settings.PB_BM
                Else
                    txtBunga.Text = My.Settings.PB_BT
                End If
            End If
            txtBunga.Select()
        End If
    End Sub

    Private Sub txtRealisasi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRealisasi.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtJW.Select()
        End If
    End Sub

    Private Sub txtJW_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJW.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The due date is computed from the term before moving on to the loan amount, and an
            ' empty term keeps focus here with a warning.
            If txtJW.Text <> "" Then
                HITUNG_JT()
                txtPinjaman.Select()
            Else
                MsgBox("Masukan Jangka Waktu", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub

    Private Sub txtJW_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJW.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub txtPinjaman_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPinjaman.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtPinjaman.Text <> "" Then
                ' Installments are recalculated each time Enter is pressed on a non-empty loan
                ' amount.
                HITUNG_Angsuran()
                txtAdm.Select()
            Else
                MsgBox("Masukkan Jumlah Pinjaman", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub

    Private Sub txtPinjaman_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPinjaman.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub txtAdm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAdm.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtAdm.Text <> "" Then
                ' HITUNG_Adm turns the percentage into Administrasi, which is shown rounded to
                ' whole units with group separators. For example, 150000.4 is shown as "150,000".
                HITUNG_Adm()
                txtAdmIDR.Text = Format(CDec(Administrasi), "###,##0")
                txtMaterai.Select()
            Else
                MsgBox("Masukkan Persentase Administrasi", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub

    Private Sub txtAdm_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAdm.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub txtTab_Wajib_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTab_Wajib.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtTab_Wajib.Text <> "" Then
                HITUNG_Tab_Wajib()
                ' Same as administration: the percentage becomes Tabungan_Wajib and the formatted
                ' amount goes to txtTab_WajibIDR.
                txtTab_WajibIDR.Text = Format(CDec(Tabungan_Wajib), "###,##0")
                txtJaminan.Select()
            Else
                MsgBox("Masukkan Persentase Tabungan Wajib", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub

    Private Sub txtTab_Wajib_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTab_Wajib.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' Opens the customer form in "New" mode, tagged "PB" so it knows it was called from here,
        ' under this form's MDI parent.
        With Nasabah
            .Status = "New"
            .Status_Form = "PB"
            .MdiParent = Me.MdiParent
            .rdo1.Checked = True
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnCari_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCari.Click
        ' The customer list is opened with Status_Form "Piutang", which tells it which caller to
        ' serve.
        With Nasabah_List
            .Status_Form = "Piutang"
            .MdiParent = Me.MdiParent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSimpan.Click
        ' The first pass only asks for approval. Saving happens on the re-click from Otorisasi,
        ' after Autorizhed has become True.
        If Autorizhed = False Then
            Otorisasi()
        Else
            ' The flag is reset before saving, so any later click must pass approval again,
            ' including after the user declines the prompt below.
            Autorizhed = False
            Try
                ' Posted marks a closed transaction, which can no longer be changed.
                If Posted = False Then
                    ' The confirmation appears only for a new record with the legacy box checked,
                    ' and answering No leaves everything unsaved.
                    If Chk_Lama.Checked = True And Status = "New" Then
                        Msg = MsgBox("'Data Lama' Tercentang. Realisasi Kredit Ini Tidak Akan Dijurnal. Lanjutkan?", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, Nothing)
                        If Msg = vbNo Then
                            Exit Sub
                        End If
                    End If

                    UPDATE_Piutang()

                    If Chk_Lama.Checked = False Then
                        ' After a journaled save, the shared amounts are refreshed from the
                        ' displayed rupiah boxes so later printing uses the saved figures.
                        Administrasi = Convert.ToDecimal(txtAdmIDR.Text)
                        Materai = Convert.ToDecimal(txtMaterai.Text)
                        Tabungan_Wajib = Convert.ToDecimal(txtTab_WajibIDR.Text)
                    End If

                    ' The log records Status before it changes, so the first save is logged as
                    ' "New" and later ones as "Edit".
                    LOG(Status, "Data Kredit", txtNo_Rek.Text, txtPinjaman.Text, "")

                    MsgBox("Data Tersimpan.", MsgBoxStyle.Information)
                    ' Once Status is "Edit", cancelling or closing no longer deletes the customer
                    ' record.
                    Status = "Edit"
                    btnSimpan.Text = "Update"

                    Autorizhed = False
                Else
                    MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Exclamation)
                End If

            Catch ex As Exception
                ' The message starts with the handler's name, so the user can see where the error
                ' came from.
                MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    Private Sub btnTutup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTutup.Click
        Close()
    End Sub

    Private Sub btnBatal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBatal.Click
        ' Cancelling a new, unsaved entry removes its customer row, then resets the form to a
        ' fresh "New" entry with a new number.
        If Status = "New" Then
            If txtNo_Rek.Text <> "" Then
                DELETE_Nasabah()
            End If
        End If

        txtNo_Rek.Text = ""
        txtJurnal_ID.Text = ""
        Posted = False
        GET_NUM()
        txtNo_Rek.Enabled = True
        txtNo_Rek.Select()
        CLEAR_Text()
        Status = "New"
        Disable_Content()
        btnSimpan.Text = "Simpan"
    End Sub

    Private Sub btnNewRek_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNewRek.Click
        ' CEK_Saved sets Saved. If it is False the user may delete the pending customer and start
        ' over, and answering No keeps the current entry as it is.
        CEK_Saved()
        If Saved = True Then
            BARU()
        Else
            Msg = MsgBox("Nasabah Belum Tersimpan. Apakah Anda Akan Menghapusnya?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Nothing)
            If Msg = vbYes Then
                If Status = "New" Then
                    If txtNo_Rek.Text <> "" Then
                        DELETE_Nasabah()
                    End If
                End If

                BARU()
            End If
        End If
        Autorizhed = False
    End Sub

    Private Sub btnPrint_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnPrint.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' A left click opens the print menu at the pointer position relative to the button.
            ContextMenu.Show(btnPrint, e.Location)
        End If
    End Sub

    Private Sub DetailNasabahKartuKreditToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailNasabahKartuKreditToolStripMenuItem.Click
        ' ReportType tells Reports_General which report to build.
        ReportType = "PB Nasabah Detail"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub BuktiKasKeluarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuktiKasKeluarToolStripMenuItem.Click
        ' The text boxes are converted implicitly into the shared numeric fields. Penerimaan is
        ' the net amount paid out, for example 5,000,000 - 150,000 - 100,000 = 4,750,000.
        Pinjaman = txtPinjaman.Text
        Administrasi = txtAdmIDR.Text
        Tabungan_Wajib = txtTab_WajibIDR.Text
        Penerimaan = Pinjaman - Administrasi - Tabungan_Wajib

        ' On the disbursement slip, the amount in words is the full loan amount.
        Bilangan = Terbilang(Pinjaman) & " Rupiah"

        GET_System()
        ' The previous report is closed before the new file is loaded from the Report folder under
        ' the program's startup path. Parameters must be set after Load, because GET_PARAMETER
        ' reads this report's definition.
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\rptPB_Kas_Keluar.rpt")

        GET_PARAMETER()
        CrDBLogin()

        CR.ReportSource = cryRpt
        ' Prints one copy straight to the printer, with no preview.
        cryRpt.PrintToPrinter(1, False, 1, 0)
    End Sub

    Private Sub IlustrasiPembayaranToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IlustrasiPembayaranToolStripMenuItem.Click
        ' Old illustration rows are deleted before inserting, so the report shows only the current
        ' schedule.
        DELETE_Ilustrasi()
        INSERT_Ilustrasi()
        ReportType = "PB Ilustrasi"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub BuktiKasMasukToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuktiKasMasukToolStripMenuItem.Click
        Pinjaman = txtPinjaman.Text
        Administrasi = txtAdmIDR.Text
        Materai = txtMaterai.Text
        Tabungan_Wajib = txtTab_WajibIDR.Text
        ' On this slip Materai is also subtracted from the net amount.
        Penerimaan = Pinjaman - Administrasi - Tabungan_Wajib - Materai

        ' The amount in words here is the total of fees received, the same sum GET_PARAMETER
        ' passes as Jumlah, for example 331,000 for the figures traced there.
        Bilangan = Terbilang(Administrasi + Tabungan_Wajib + Materai + Convert.ToDecimal(txtNotaris.Text) + Convert.ToDecimal(txtAsuransi.Text)) & " Rupiah"

        GET_System()
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\rptPB_Kas_Masuk.rpt")

        GET_PARAMETER()
        CrDBLogin()

        CR.ReportSource = cryRpt
        cryRpt.PrintToPrinter(1, False, 1, 0)
    End Sub

    Private Sub txtMaterai_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaterai.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty stamp-duty box becomes 0 but focus stays put, so a second Enter formats it
            ' and moves on to the notary box.
            If txtMaterai.Text = "" Then
                txtMaterai.Text = 0
                Materai = txtMaterai.Text
            Else
                Materai = txtMaterai.Text
                txtMaterai.Text = Format(CDec(Materai), "###,##0")
                txtNotaris.Select()
            End If

        End If
    End Sub

    Private Sub txtMaterai_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMaterai.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub txtJaminan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJaminan.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves from the collateral field to txtPK, and from there to the sector combo.
            txtPK.Select()
        End If
    End Sub

    Private Sub txtPK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPK.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboSektor.Select()
        End If
    End Sub

End Class
