' Keeps rows of the BS_Nasabah table, one per account number (No_Rek), each linked to a customer
' ID whose name comes from TBLNasabah, and prints an opening-balance receipt through Crystal
' Reports. Typing a number in txtNo_Rek and pressing Enter runs CEK_Rekening, which either loads
' the stored row and switches the form to "Edit" or treats the number as new. Status and the save
' button's caption carry the mode between calls. UPDATE_BS_Nasabah inserts when the caption is
' "Simpan" and updates when it is "Update", and Cancel deletes by number only while Status is
' "New". After a save or a cancel, CLEAR_Text and FIRST_Load reset the form, and FIRST_Load
' proposes the number after the current maximum. All queries share CONN and Reader, so a reader
' must be closed before another query reuses it.
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms
Imports System.Math

Public Class BS_Nasabah

    ''' <summary>
    ''' Holds "New" or "Edit". FIRST_Load, Enable_Content and btnBatal_Click branch on it. It starts
    ''' as Nothing, so unless it is set before the form loads, the first load generates no number.
    ''' </summary>
    Public Status As String
    Private Jurnaling As Boolean

    Public Sub FIRST_Load()
        CLEAR_Text()
        Me.btnSimpan.Enabled = False
        Me.btnBatal.Enabled = False
        Me.btnSimpan.Text = "Simpan"
        Me.chkAktif.CheckState = CheckState.Checked
        ' Only in "New" mode is txtNo_Rek refilled with a generated number. In "Edit" the last
        ' number stays in the box.
        If Status = "New" Then
            GET_NUM()
        End If
        Me.txtNo_Rek.Enabled = True
        Me.txtNo_Rek.Select()
    End Sub

    ''' <summary>
    ''' Builds the next account number as eight-digit, zero-padded text from the largest stored
    ''' No_Rek.
    ''' </summary>
    Public Sub GET_NUM()
        Try
            Dim intBilangan As Integer
            Dim strNomor As String
            Dim strLen3 As Integer
            Dim Angka_Nol As String
            Dim cmd As New SqlCommand("SELECT MAX([No_Rek]) AS MaxID FROM BS_Nasabah", CONN.Open)
            Dim MaxID As Object = cmd.ExecuteScalar
            ' An empty table gives no maximum, so numbering starts at "00000001".
            If MaxID Is DBNull.Value Then
                intBilangan = 1
                strNomor = "0000000" & intBilangan.ToString
            ElseIf MaxID = 0 Then
                intBilangan = 1
                strNomor = "0000000" & intBilangan.ToString
            Else
                strNomor = CStr(MaxID)
                ' Remove(0, 0) leaves the text unchanged. Assigning it to an Integer drops the
                ' leading zeros, so "00000042" becomes 42.
                intBilangan = strNomor.Remove(0, 0)
                intBilangan = intBilangan + 1
                strNomor = intBilangan.ToString
                'Mencari panjang bilangan 
                strLen3 = strNomor.Length
                'Mencari angka nol 
                If strLen3 = 1 Then
                    Angka_Nol = "0000000"
                ElseIf strLen3 = 2 Then
                    Angka_Nol = "000000"
                ElseIf strLen3 = 3 Then
                    Angka_Nol = "00000"
                ElseIf strLen3 = 4 Then
                    Angka_Nol = "0000"
                ElseIf strLen3 = 5 Then
                    Angka_Nol = "000"
                ElseIf strLen3 = 6 Then
                    Angka_Nol = "00"
                ElseIf strLen3 = 7 Then
                    Angka_Nol = "0"
                ElseIf strLen3 = 8 Then
                    Angka_Nol = ""
                End If
                strNomor = strNomor.Insert(0, Angka_Nol)
            End If
            txtNo_Rek.Text = strNomor
            CONN.Close()
        Catch ex As Exception
            ' On any failure txtNo_Rek keeps whatever text it had and only receives focus.
            txtNo_Rek.Select()
        End Try
    End Sub

    ''' <summary>
    ''' Locks the customer, rate, tax, deduction and balance fields, the search and new buttons and
    ''' the active box. It turns btnSimpan on, so a loaded record can still be saved back as it
    ''' stands.
    ''' </summary>
    Public Sub Disable_Content()
        Me.txtNo_ID.Enabled = False
        Me.txtBunga.Enabled = False
        Me.txtPajak.Enabled = False
        Me.txtPotongan.Enabled = False
        Me.txtSaldo_Awal.Enabled = False
        Me.btnCari.Enabled = False
        Me.btnNew.Enabled = False
        Me.btnSimpan.Enabled = True
        Me.chkAktif.Enabled = False
    End Sub

    Public Sub Enable_Content()
        Me.txtNo_ID.Enabled = True
        Me.txtBunga.Enabled = True
        Me.txtPajak.Enabled = True
        Me.txtPotongan.Enabled = True

        ' The opening balance is editable only while My.Settings.Data_Awal is "On Progress", in
        ' either mode, and "Locked" disables it. Any other Status or setting value leaves the
        ' field's enabled state as it was.
        If Status = "New" And My.Settings.Data_Awal = "On Progress" Then
            Me.txtSaldo_Awal.Enabled = True
        ElseIf Status = "New" And My.Settings.Data_Awal = "Locked" Then
            Me.txtSaldo_Awal.Enabled = False
        ElseIf Status = "Edit" And My.Settings.Data_Awal = "Locked" Then
            Me.txtSaldo_Awal.Enabled = False
        ElseIf Status = "Edit" And My.Settings.Data_Awal = "On Progress" Then
            Me.txtSaldo_Awal.Enabled = True
        End If

        Me.btnCari.Enabled = True
        Me.btnNew.Enabled = True
        Me.btnSimpan.Enabled = True
    End Sub

    ''' <summary>
    ''' The account number is not cleared, so Cancel and the next lookup still act on it. The
    ''' numeric fields get 0 instead of empty text, so the non-empty checks in CEK_Textbox pass and
    ''' Convert.ToDecimal in UPDATE_BS_Nasabah can parse the balance.
    ''' </summary>
    Public Sub CLEAR_Text()
        Me.txtNo_ID.Text = ""
        Me.txtNama.Text = ""
        Me.txtBunga.Text = ""
        Me.txtPajak.Text = 0
        Me.txtPotongan.Text = 0
        Me.txtSaldo_Awal.Text = 0
        Me.chkAktif.Checked = True
    End Sub

    ''' <summary>
    ''' Looks up the typed account number and puts the form into "Edit" or "New" depending on
    ''' whether a row exists.
    ''' </summary>
    Public Sub CEK_Rekening()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM BS_Nasabah WHERE No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", Me.txtNo_Rek.Text)

            Try
                Reader = cmd.ExecuteReader
                If Reader.Read = True Then
                    Me.txtNo_ID.Text = Reader.Item("No_ID")
                    Me.txtBunga.Text = Reader.Item("Suku_Bunga")
                    Me.txtSaldo_Awal.Text = Reader.Item("Saldo_Awal")
                    Me.chkAktif.Checked = Reader.Item("Aktif")
                    ' The shared Reader is closed here because CEK_Nasabah runs its own query and
                    ' reassigns Reader to fill in the customer name.
                    Reader.Close()
                    CEK_Nasabah()

                    Status = "Edit"
                    Me.btnSimpan.Text = "Update"
                    ' Posted and Editing are set outside this form. A posted record is always
                    ' locked, and an unposted one is editable only when Editing is True.
                    If Posted = True Then
                        Disable_Content()
                    Else
                        If Editing = True Then
                            Enable_Content()
                        Else
                            Disable_Content()
                        End If
                    End If
                Else
                    Reader.Close()
                    ' No stored row: the typed number is kept as a new account. The user chooses
                    ' whether the leftover fields are cleared, and Posted is reset to False.
                    Status = "New"
                    Msg = MsgBox("Kosongkan Data Isian?", vbYesNo)
                    If Msg = vbYes Then
                        CLEAR_Text()
                    End If
                    Posted = False
                    Me.txtNo_ID.Select()
                    Me.btnSimpan.Text = "Simpan"
                    Enable_Content()
                End If
            Catch ex As Exception
                MsgBox(System.Reflection.MethodInfo.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
                ' The number may still be a stored account, so it is not taken as new: Cancel
                ' deletes nothing.
                Status = "Edit"
                CLEAR_Text()
                Me.txtNo_ID.Select()
                Me.btnSimpan.Text = "Simpan"
            End Try
            ' Whatever the outcome, the number box locks and Cancel turns on. The number then
            ' cannot change until Cancel or a save runs FIRST_Load, which unlocks it.
            Me.txtNo_Rek.Enabled = False
            Me.btnBatal.Enabled = True
            CONN.Close()
        End With
    End Sub

    ''' <summary>
    ''' Fills txtNama from TBLNasabah by the typed ID and moves focus to the rate on a match. On no
    ''' match a message is shown and the name is left unchanged. Query errors are dropped without a
    ''' message.
    ''' </summary>
    Public Sub CEK_Nasabah()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "Select Nama_Nasabah From TBLNasabah Where No_ID=@No_ID"
            .Parameters.AddWithValue("@No_ID", Me.txtNo_ID.Text)
            Try
                Reader = cmd.ExecuteReader
                If Reader.Read = True Then
                    Me.txtNama.Text = Reader.GetValue(0)
                    Me.txtBunga.Select()
                Else
                    MsgBox("Nasabah tidak ditemukan. Masukkan kembali ID Nasabah, atau tekan F5 untuk mencari.", vbExclamation)
                End If
                Reader.Close()
            Catch

            End Try
            CONN.Close()
        End With

    End Sub
    Public Sub CEK_Textbox()
        ' Requires ID, name, rate, tax and deduction to be non-empty; the balance itself is not
        ' checked. The balance is then regrouped, so 1500000 becomes "1,500,000" with the current
        ' culture's separators. CDec raises an exception here for empty or non-numeric balance
        ' text.
        If Me.txtNo_ID.Text <> "" And Me.txtNama.Text <> "" And Me.txtBunga.Text <> "" And Me.txtPajak.Text <> "" And Me.txtPotongan.Text <> "" Then
            Me.txtSaldo_Awal.Text = Format(CDec(Me.txtSaldo_Awal.Text), "###,##0")

            Me.btnSimpan.Enabled = True
            Me.btnPrint.Enabled = True
            Me.btnBatal.Enabled = True
            Me.btnHapus.Enabled = True
            Me.btnSimpan.Focus()
        Else
            MsgBox("Data belum Lengkap.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Adds one BS_Transaksi row for the account. The account number is used as both transaction
    ''' and account number, with code 1002, today's date without time, and debit, credit and balance
    ''' all 0 whatever txtSaldo_Awal holds.
    ''' </summary>
    Public Sub INS_Transaksi()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", Me.txtNo_Rek.Text)
            .Parameters.AddWithValue("@No_Rek", Me.txtNo_Rek.Text)
            .Parameters.AddWithValue("@Tgl_Trx", Now.Date)
            .Parameters.AddWithValue("@Kode_Trx", 1002)
            .Parameters.AddWithValue("@Debet", 0)
            .Parameters.AddWithValue("@Kredit", 0)
            .Parameters.AddWithValue("@Saldo", 0)
            .Parameters.AddWithValue("@Keterangan", "Saldo Awal")
            .Parameters.AddWithValue("@Jurnal_ID", "00")
            .Parameters.AddWithValue("@User_ID", User_ID)
            .CommandText = "INSERT INTO BS_Transaksi (No_Trx,No_Rek,Tgl_Trx,Kode_Trx,Debet,Kredit,Saldo,Keterangan,Jurnal_ID,User_ID) VALUES(@No_Trx,@No_Rek,@Tgl_Trx,@Kode_Trx,@Debet,@Kredit,@Saldo,@Keterangan,@Jurnal_ID,@User_ID)"
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' Writes the form's fields to BS_Nasabah. The save button's caption chooses between INSERT and
    ''' UPDATE.
    ''' </summary>
    Public Sub UPDATE_BS_Nasabah()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Rek", Me.txtNo_Rek.Text)
            .Parameters.AddWithValue("@No_ID", Me.txtNo_ID.Text)
            ' Convert.ToDecimal raises an exception on empty or non-numeric text. btnSimpan_Click
            ' catches it and shows the message, leaving the fields as typed.
            .Parameters.AddWithValue("@Suku_Bunga", Convert.ToDecimal(Me.txtBunga.Text))
            .Parameters.AddWithValue("@Saldo_Awal", Convert.ToDecimal(Me.txtSaldo_Awal.Text))
            ' The CheckState enum is passed: Checked is 1 and Unchecked is 0.
            .Parameters.AddWithValue("@Aktif", Me.chkAktif.CheckState)
            If Me.btnSimpan.Text = "Simpan" Then
                ' This positional INSERT depends on the table's columns being in the order No_Rek,
                ' No_ID, Suku_Bunga, Saldo_Awal, Aktif.
                .CommandText = "INSERT INTO BS_Nasabah VALUES(@No_Rek,@No_ID,@Suku_Bunga,@Saldo_Awal,@Aktif)"
            ElseIf Me.btnSimpan.Text = "Update" Then
                .CommandText = "UPDATE BS_Nasabah SET No_Rek=@No_Rek,No_ID=@No_ID,Suku_Bunga=@Suku_Bunga,Saldo_Awal=@Saldo_Awal,Aktif=@Aktif WHERE No_Rek=@No_Rek"
            End If
            cmd.ExecuteNonQuery()
            CONN.Close()
        End With
    End Sub

    ''' <summary>
    ''' Removes the row whose No_Rek matches the box. If no such row exists, the statement affects
    ''' nothing.
    ''' </summary>
    Public Sub DELETE_BS_Nasabah()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "DELETE From BS_Nasabah WHERE No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", Me.txtNo_Rek.Text)
            cmd.ExecuteNonQuery()
            CONN.Close()
        End With
    End Sub

    Public Sub GET_PARAMETER()
        ' Requires cryRpt to be loaded with a report that has these parameter names, and Bilangan
        ' to be set already. Each block below looks up one parameter, adds a single discrete value
        ' and applies it.
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        GET_System()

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

        '*********Master Field Here*********
        crParameterFieldLocation = crParameterFieldDefinitions.Item("No_Rek")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Me.txtNo_Rek.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Nama")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Me.txtNama.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("No_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' The report's No_Trx parameter receives the text of txtJurnal_ID.
        crParameterDiscreteValue.Value = Me.txtJurnal_ID.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Tgl_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Now.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Jenis_Bayar")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = "Saldo Awal Tabungan"
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Jumlah")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Jumlah receives the balance exactly as displayed, including any grouping added by
        ' CEK_Textbox.
        crParameterDiscreteValue.Value = Me.txtSaldo_Awal.Text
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
    ''' Reads the company name, address and phone from the System table. With several rows the last
    ''' one wins; with none, the shared variables keep their earlier values. A read error sets all
    ''' three to "-".
    ''' </summary>
    Public Sub GET_System()
        cmdSystem = New SqlCommand
        With cmdSystem
            .Connection = CONN.Open
            .CommandText = "SELECT (NamaPerusahaan),(Alamat),(Tlp),(Promo) FROM System"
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

    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        ' Opens the shared customer list and sets its Status_Form to "BS".
        With Nasabah_List
            .Status_Form = "BS"
            .MdiParent = Me.MdiParent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' Opens the customer entry form in "New" mode with rdo1 selected, under this form's MDI
        ' parent.
        With Nasabah
            .Status = "New"
            .Status_Form = "BS"
            .MdiParent = Me.MdiParent
            .rdo1.Checked = True
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub txtNo_ID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_ID.KeyDown
        ' Enter on an empty ID, or F5 at any time, opens the search list. Enter with an ID looks
        ' up the name directly.
        If e.KeyCode = Keys.Enter Then
            If Me.txtNo_ID.Text = "" Then
                Me.btnCari.PerformClick()
            Else
                CEK_Nasabah()
            End If

        ElseIf e.KeyCode = Keys.F5 Then
            Me.btnCari.PerformClick()
        End If
    End Sub

    Private Sub BS_Nasabah_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        FIRST_Load()
        ' Disable_Content runs after FIRST_Load, so the save button that FIRST_Load turned off is
        ' on again once the form has loaded.
        Disable_Content()
    End Sub

    ''' <summary>
    ''' An empty rate becomes 0 when this field gains focus. A rate loaded by CEK_Rekening or typed
    ''' in is kept.
    ''' </summary>
    Private Sub txtBunga_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBunga.GotFocus
        If Me.txtBunga.Text = "" Then Me.txtBunga.Text = 0
        Me.txtBunga.Select()
    End Sub

    Private Sub txtBunga_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBunga.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' When the opening balance is locked, Enter skips the balance field and goes straight
            ' to the save button, matching the lock applied by Enable_Content.
            If My.Settings.Data_Awal = "Locked" Then
                btnSimpan.Focus()
            Else
                txtSaldo_Awal.Select()
            End If

        End If
    End Sub

    Private Sub txtSaldo_Awal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSaldo_Awal.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.btnSimpan.Focus()
        End If
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        Try
            UPDATE_BS_Nasabah()
            CLEAR_Text()
            ' Status becomes "New" before FIRST_Load, so the next number is proposed. After
            ' inserting "00000043" as the largest number, the box shows "00000044".
            Status = "New"
            FIRST_Load()
            Me.txtPajak.Text = 0
            Me.txtPotongan.Text = 0
            MsgBox("Data Tersimpan", MsgBoxStyle.Information)

        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        ' FIRST_Load runs before Status is set to "New". Cancelling an "Edit" therefore keeps the
        ' old number in the box and generates none, while cancelling a "New" deletes by number and
        ' generates a fresh one.
        If Status = "New" Then
            DELETE_BS_Nasabah()
        End If
        CLEAR_Text()
        FIRST_Load()
        Status = "New"
        Disable_Content()
    End Sub

    Private Sub btnPrint_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnPrint.MouseClick
        ' Only a left click opens the print menu, placed at the click point within btnPrint.
        If e.Button = MouseButtons.Left Then
            ContextMenu.Show(btnPrint, e.Location)
        End If
    End Sub

    Private Sub BuktiKasMasukToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuktiKasMasukToolStripMenuItem.Click
        ' Bilangan must be set before GET_PARAMETER passes it to the report. It holds the
        ' Fungsi.Terbilang text for the balance followed by " Rupiah", and the balance text must
        ' parse as a decimal.
        Bilangan = (Fungsi.Terbilang(Convert.ToDecimal(Convert.ToDecimal(Me.txtSaldo_Awal.Text))) & " " & "Rupiah")
        GET_System()
        ' The previous report is closed before the receipt layout is loaded, parameters are filled
        ' and one copy is sent to the printer.
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\rptBS_BKM.rpt")
        GET_PARAMETER()


        'Call Login Database
        Fungsi.CrDBLogin()

        CR.ReportSource = cryRpt
        cryRpt.PrintToPrinter(1, False, 1, 0)
    End Sub

    Private Sub DetailNasabahKartuDepositoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailNasabah.Click
        ' Sets the shared ReportType before showing Reports_General. That form is attached to
        ' MDI_Parent unless Mode is "Basic".
        ReportType = "BS Nasabah Detail"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub txtPotongan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPotongan.KeyDown
        ' Enter fills an empty balance with 0 and then moves focus to it.
        If e.KeyCode = Keys.Enter Then
            If Me.txtSaldo_Awal.Text = "" Then
                Me.txtSaldo_Awal.Text = 0
            End If
            Me.txtSaldo_Awal.Select()
        End If
    End Sub

    Private Sub btnCariKolektor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Shows Find_Kolektor with focus in its txtCari box. It is attached to MDI_Parent unless
        ' Mode is "Basic".
        With Find_Kolektor
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
            .txtCari.Select()
        End With
    End Sub

    Private Sub txtNo_Rek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter with an empty number does nothing. Otherwise it runs the account lookup.
            If Me.txtNo_Rek.Text = "" Then
                Exit Sub
            Else
                CEK_Rekening()
            End If

        End If
    End Sub

    Private Sub btnLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLayout.Click
        ' Points Sumber at the same receipt layout that BuktiKasMasukToolStripMenuItem_Click
        ' prints, then opens it through Edit_layout.
        Sumber = Application.StartupPath & "\Report\rptBS_BKM.rpt"
        Edit_layout()
    End Sub
End Class
