Imports System.Data.SqlClient

''' <summary>
''' Term-savings (CALDATRO) account form. CALDATRO_Nasabah_List opens it with Status "New", or
''' writes the account number into txtNo_Rek for an edit. Find_Kolektor (Status "CALDATRO") and
''' TBS_Nasabah_List ("From CALDATRO") hand back the collector and the linked savings account.
''' </summary>
Public Class CALDATRO_Nasabah
    Public Status As String

    ''' <summary>
    ''' FIRST_Load puts the form back at the account-number step. It clears the details, turns Save
    ''' and Cancel off and sets the button text to "Simpan", which UPDATE_CALDATRO_Nasabah reads to
    ''' choose INSERT. It then reopens txtNo_Rek. Callers run Disable_Content next to lock the
    ''' detail fields.
    ''' </summary>
    Sub FIRST_Load()
        CLEAR_Text()
        btnSimpan.Enabled = False
        btnBatal.Enabled = False
        btnSimpan.Text = "Simpan"
        ' CLEAR_Text never touches txtNo_Rek, so only this call can change it here; with any other
        ' Status the number typed or passed in stays.
        If Status = "New" Then GET_NUM()
        txtNo_Rek.Enabled = True
        txtNo_Rek.Select()
    End Sub

    ''' <summary>
    ''' Same numbering as TBS_Nasabah: "00000041" gives "00000042"; no rows give "00000001".
    ''' </summary>
    Sub GET_NUM()
        Try
            ' When the table has no rows, MAX returns DBNull, and the counter stays at 1.
            Dim SQLCmd As New SqlCommand("SELECT MAX([No_Rek]) AS MaxID FROM CALDATRO_Nasabah", CONN.Open)
            Dim val As Object = SQLCmd.ExecuteScalar
            Dim intnumeric As Integer = 1
            ' The first character is dropped and any dots are stripped before CInt. Text that is
            ' still not numeric throws into the Catch.
            If Not val Is DBNull.Value Then intnumeric = CInt(CStr(val).Remove(0, 1).Replace(".", "")) + 1
            ' PadLeft only widens, so a counter past eight digits comes out longer rather than
            ' cut.
            txtNo_Rek.Text = intnumeric.ToString.PadLeft(8, "0")
            CONN.Close()
        Catch ex As Exception
            ' Failure shows no message. The connection is closed and focus goes back to txtNo_Rek,
            ' so the user types the number by hand.
            CONN.Close()
            txtNo_Rek.Select()
        End Try
    End Sub

    ''' <summary>
    ''' Both display and value are the Jenis text, so cboJenis.Text is what gets saved and what
    ''' CEK_Tabel looks up.
    ''' </summary>
    Sub SELECT_Jenis()
        Dim cmd As New SqlCommand("Select Jenis From CALDATRO_Jenis Order By Jenis", CONN.Open)
        Try
            Dim dt As New DataTable
            dt.Load(cmd.ExecuteReader)
            With cboJenis
                .DataSource = dt
                .DisplayMember = "Jenis"
                .ValueMember = "Jenis"
            End With
        Catch ex As Exception
            MsgBox("Error Getting CALDATRO_Jenis " & ex.Message, MsgBoxStyle.Critical)
        End Try
        ' The close sits after the Try, so it runs whether the load succeeded or not.
        CONN.Close()
    End Sub

    Sub Disable_Content()
        ' txtNama, dtJT, txtNamaKolektor and txtDiterima are not in this list, so this method
        ' leaves their enabled state as it was.
        For Each c As Control In New Control() {txtNo_ID, cboJenis, dtTgl_Buka, txtJW, txtPremi, txtBunga, txtPenalti, txtSaldo_Awal, txtKolektor, btnCariKolektor, txtTBS_Rek, btnCariTBS, Chk_Lama, chkAktif}
            c.Enabled = False
        Next
        btnSimpan.Enabled = False
    End Sub

    ''' <summary>
    ''' The opening balance is open only for a "Data Lama" account while Data_Awal is not
    ''' "Locked"; a new account starts from 0.
    ''' </summary>
    Sub Enable_Content()
        ' Chk_Lama and txtSaldo_Awal are left out of the loop because their state follows the
        ' Data_Awal rule below.
        For Each c As Control In New Control() {txtNo_ID, cboJenis, dtTgl_Buka, txtJW, txtPremi, txtBunga, txtPenalti, txtKolektor, btnCariKolektor, txtTBS_Rek, btnCariTBS, chkAktif}
            c.Enabled = True
        Next
        If My.Settings.Data_Awal = "Locked" Then
            ' Unchecking here raises Chk_Lama_CheckedChanged, which also resets the opening
            ' balance text to 0.
            Chk_Lama.Checked = False
            Chk_Lama.Enabled = False
        Else
            Chk_Lama.Enabled = True
        End If
        ' This covers the case where Chk_Lama kept its value, because CheckedChanged does not fire
        ' then.
        txtSaldo_Awal.Enabled = Chk_Lama.Checked
    End Sub

    ''' <summary>
    ''' txtJW starts empty, so CEK_Textbox fails until a term is typed; the money fields start at 0
    ''' and already pass IsNumeric. chkAktif starts checked, so a new account is saved as active.
    ''' </summary>
    Sub CLEAR_Text()
        txtNo_ID.Text = ""
        txtNama.Text = ""
        dtTgl_Buka.Value = Date.Today.Date
        txtJW.Text = ""
        dtJT.Value = Date.Today.Date
        txtPremi.Text = 0
        txtBunga.Text = 0
        txtPenalti.Text = 0
        txtSaldo_Awal.Text = 0
        txtKolektor.Text = ""
        txtNamaKolektor.Text = ""
        txtTBS_Rek.Text = ""
        txtDiterima.Text = ""
        Chk_Lama.Checked = False
        chkAktif.Checked = True
    End Sub

    ''' <summary>
    ''' Loads the account typed in txtNo_Rek; an unknown number prepares a new account under it.
    ''' </summary>
    Sub CEK_Rekening()
        Dim SQLCmd As New SqlCommand
        Dim Found As Boolean = False
        With SQLCmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .CommandText = "SELECT * FROM CALDATRO_Nasabah WHERE No_Rek=@No_Rek"
        End With
        Try
            Reader = SQLCmd.ExecuteReader
            If Reader.Read Then
                Found = True
                ' Status "Edit" only reaches LOG. Whether the save runs INSERT or UPDATE is
                ' decided by btnSimpan.Text, set below.
                Status = "Edit"
                ' Appending "" turns a DBNull into empty text. Tgl_Buka, JW, JT, Data_Lama and
                ' Aktif are assigned without it, so a null in any of them throws into the Catch.
                txtNo_ID.Text = Reader("No_ID") & ""
                cboJenis.Text = Reader("Jenis") & ""
                ' Setting the opening date and the term each raises HITUNG_JT, which recomputes
                ' dtJT from whatever the two controls hold at that moment.
                dtTgl_Buka.Value = Reader("Tgl_Buka")
                txtJW.Text = Reader("JW")
                ' The stored maturity is written after the term, so it overrides the value
                ' HITUNG_JT just computed.
                dtJT.Value = Reader("JT")
                txtPremi.Text = Format(Reader("Premi"), "###,##0")
                txtBunga.Text = Format(Reader("Suku_Bunga"), "###,##0.##")
                txtPenalti.Text = Format(Reader("Penalti"), "###,##0")
                txtSaldo_Awal.Text = Format(Reader("Saldo_Awal"), "###,##0")
                txtKolektor.Text = Reader("Kolektor") & ""
                txtTBS_Rek.Text = Reader("TBS_Rek") & ""
                ' CheckedChanged fires only if the value actually changes. When it fires, it
                ' enables or disables txtSaldo_Awal, and an uncheck replaces the balance loaded
                ' above with 0.
                Chk_Lama.Checked = Reader("Data_Lama")
                chkAktif.Checked = Reader("Aktif")
                ' CALDATRO_Nasabah_List's CEK_Posted rule: old data is closed once Data_Awal is
                ' "Locked".
                Posted = Chk_Lama.Checked And My.Settings.Data_Awal = "Locked"
            End If
            ' This close runs only on success; the Catch closes the connection on failure.
            CONN.Close()
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
        ' An error while reading leaves Found False, so the number is handled as a new account.
        If Found Then
            CEK_Nasabah()
            ' An empty collector code is skipped, because CEK_Kolektor would report it as not
            ' found.
            If txtKolektor.Text <> "" Then CEK_Kolektor()
            btnSimpan.Text = "Update"
            ' Save is enabled directly on this path, because an edit does not have to pass
            ' CEK_Textbox first.
            If Posted = False And Editing = True Then
                Enable_Content()
                btnSimpan.Enabled = True
            Else
                Disable_Content()
            End If
        Else
            ' An unknown number keeps the text the user typed as the new account number. Posted is
            ' cleared so btnSimpan_Click does not refuse the save.
            Status = "New"
            Posted = False
            btnSimpan.Text = "Simpan"
            Enable_Content()
            txtNo_ID.Select()
        End If
        ' The number stays locked from here on. Only Cancel or a successful save reopens it,
        ' through FIRST_Load.
        txtNo_Rek.Enabled = False
        btnBatal.Enabled = True
    End Sub

    ''' <summary>
    ''' Errors are ignored. When no row matches, txtNama keeps its previous text, and CEK_Textbox
    ''' only needs that text to be non-empty.
    ''' </summary>
    Sub CEK_Nasabah()
        Dim SQLCmd As New SqlCommand
        With SQLCmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
            .CommandText = "Select Nama_Nasabah From TBLNasabah Where No_ID=@No_ID"
        End With
        Try
            Reader = SQLCmd.ExecuteReader
            If Reader.Read Then
                ' GetValue(0) is Nama_Nasabah, the only column selected.
                txtNama.Text = Reader.GetValue(0)
                ' The recipient on the certificate defaults to the account holder.
                If txtDiterima.Text = "" Then txtDiterima.Text = txtNama.Text
                cboJenis.Select()
            Else
                MsgBox("Nasabah tidak ditemukan. Masukkan kembali ID Nasabah.", MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' This looks up the collector's name by code. A miss clears the name so a stale one cannot
    ''' remain. A hit moves focus to txtTBS_Rek, whose Enter key runs CEK_Textbox.
    ''' </summary>
    Sub CEK_Kolektor()
        Dim SQLCmd As New SqlCommand
        With SQLCmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@Kolektor", txtKolektor.Text)
            .CommandText = "Select Nama From TBS_Kolektor Where ID_Kolektor=@Kolektor"
        End With
        Try
            Reader = SQLCmd.ExecuteReader
            If Reader.Read Then
                txtNamaKolektor.Text = Reader("Nama")
                txtTBS_Rek.Select()
            Else
                txtNamaKolektor.Text = ""
                MsgBox("Kolektor Tidak Ditemukan", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' The rate for a premium comes from CALDATRO_Tabel for the chosen type, when a row exists.
    ''' </summary>
    Sub CEK_Tabel()
        Dim SQLCmd As New SqlCommand
        With SQLCmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@Jenis", cboJenis.Text)
            ' This conversion is outside the Try, so txtPremi_KeyDown checks IsNumeric before
            ' calling. CEK_Tabel also runs before the premium is reformatted.
            .Parameters.AddWithValue("@Premi", Convert.ToDecimal(txtPremi.Text))
            .CommandText = "Select Bunga From CALDATRO_Tabel Where Jenis=@Jenis And Premi=@Premi"
        End With
        Try
            Reader = SQLCmd.ExecuteReader
            ' When no row matches, txtBunga keeps whatever the user typed.
            If Reader.Read Then txtBunga.Text = Format(Reader("Bunga"), "###,##0.##")
        Catch ex As Exception
        End Try
        CONN.Close()
    End Sub

    Sub HITUNG_JT()
        ' AddMonths keeps the day when possible and otherwise uses the month's last day: 31
        ' January plus 1 month gives 28 or 29 February. A non-numeric term leaves dtJT as it is.
        If IsNumeric(txtJW.Text) Then dtJT.Value = dtTgl_Buka.Value.Date.AddMonths(CInt(txtJW.Text))
    End Sub

    Sub CEK_Textbox()
        ' The customer name must be filled, so CEK_Nasabah must have found the ID. The collector
        ' and the linked savings account are not required.
        If txtNo_ID.Text <> "" And txtNama.Text <> "" And cboJenis.Text <> "" And IsNumeric(txtJW.Text) And IsNumeric(txtPremi.Text) And IsNumeric(txtBunga.Text) And IsNumeric(txtPenalti.Text) And IsNumeric(txtSaldo_Awal.Text) Then
            ' The maturity is recomputed so it matches the final term and opening date before
            ' saving.
            HITUNG_JT()
            btnSimpan.Enabled = True
            btnBatal.Enabled = True
            btnSimpan.Focus()
        Else
            MsgBox("Data belum Lengkap.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Both statements use the same parameter set; the UPDATE never changes No_Rek. A conversion
    ''' error throws to btnSimpan_Click, whose Catch closes the connection opened here.
    ''' </summary>
    Sub UPDATE_CALDATRO_Nasabah()
        Dim SQLCmd As New SqlCommand
        With SQLCmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
            .Parameters.AddWithValue("@Jenis", cboJenis.Text)
            .Parameters.AddWithValue("@Suku_Bunga", Convert.ToDecimal(txtBunga.Text))
            .Parameters.AddWithValue("@Tgl_Buka", dtTgl_Buka.Value.Date)
            .Parameters.AddWithValue("@JW", CInt(txtJW.Text))
            .Parameters.AddWithValue("@JT", dtJT.Value.Date)
            .Parameters.AddWithValue("@Premi", Convert.ToDecimal(txtPremi.Text))
            .Parameters.AddWithValue("@Penalti", Convert.ToDecimal(txtPenalti.Text))
            ' The opening balance is stored only for old data. Otherwise 0 is written whatever
            ' txtSaldo_Awal shows, and Jurnal_ID is the literal "Data Lama" or "000" to match.
            .Parameters.AddWithValue("@Saldo_Awal", If(Chk_Lama.Checked, Convert.ToDecimal(txtSaldo_Awal.Text), 0))
            .Parameters.AddWithValue("@Jurnal_ID", If(Chk_Lama.Checked, "Data Lama", "000"))
            .Parameters.AddWithValue("@Data_Lama", Chk_Lama.Checked)
            .Parameters.AddWithValue("@Aktif", chkAktif.Checked)
            .Parameters.AddWithValue("@Kolektor", txtKolektor.Text)
            ' Kas_ID always comes from the DefaultKas setting, on update as well as insert.
            .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)
            .Parameters.AddWithValue("@TBS_Rek", txtTBS_Rek.Text)
            If btnSimpan.Text = "Simpan" Then
                .CommandText = "INSERT INTO CALDATRO_Nasabah (No_Rek,No_ID,Jenis,Suku_Bunga,Tgl_Buka,JW,JT,Premi,Penalti,Saldo_Awal,Jurnal_ID,Data_Lama,Aktif,Kolektor,Kas_ID,TBS_Rek) VALUES(@No_Rek,@No_ID,@Jenis,@Suku_Bunga,@Tgl_Buka,@JW,@JT,@Premi,@Penalti,@Saldo_Awal,@Jurnal_ID,@Data_Lama,@Aktif,@Kolektor,@Kas_ID,@TBS_Rek)"
            Else
                .CommandText = "UPDATE CALDATRO_Nasabah SET No_ID=@No_ID,Jenis=@Jenis,Suku_Bunga=@Suku_Bunga,Tgl_Buka=@Tgl_Buka,JW=@JW,JT=@JT,Premi=@Premi,Penalti=@Penalti,Saldo_Awal=@Saldo_Awal,Jurnal_ID=@Jurnal_ID,Data_Lama=@Data_Lama,Aktif=@Aktif,Kolektor=@Kolektor,Kas_ID=@Kas_ID,TBS_Rek=@TBS_Rek WHERE No_Rek=@No_Rek"
            End If
        End With
        SQLCmd.ExecuteNonQuery()
        CONN.Close()
    End Sub

    Private Sub CALDATRO_Nasabah_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' The type list is loaded first, so cboJenis can take a value when CEK_Rekening runs.
        SELECT_Jenis()
        ' The list fills txtNo_Rek before Show for an edit; FIRST_Load leaves it as it is.
        Dim No_Rek As String = txtNo_Rek.Text
        FIRST_Load()
        Disable_Content()
        ' An empty number means the form was opened for a new entry; if GET_NUM proposed one, the
        ' user confirms it with Enter.
        If No_Rek <> "" Then
            txtNo_Rek.Text = No_Rek
            CEK_Rekening()
        End If
    End Sub

    Private Sub txtNo_Rek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        ' With an empty number, Enter does nothing.
        If e.KeyCode = Keys.Enter And txtNo_Rek.Text <> "" Then CEK_Rekening()
    End Sub

    Private Sub txtNo_ID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_ID.KeyDown
        If e.KeyCode = Keys.Enter And txtNo_ID.Text <> "" Then CEK_Nasabah()
    End Sub

    ''' <summary>
    ''' One handler serves both events, so the maturity follows a change to either the term or the
    ''' opening date.
    ''' </summary>
    Private Sub txtJW_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJW.TextChanged, dtTgl_Buka.ValueChanged
        HITUNG_JT()
    End Sub

    Private Sub txtJW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJW.KeyDown
        If e.KeyCode = Keys.Enter Then txtPremi.Select()
    End Sub

    Private Sub txtPremi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPremi.KeyDown
        ' With a non-numeric premium, Enter leaves focus where it is.
        If e.KeyCode = Keys.Enter And IsNumeric(txtPremi.Text) Then
            CEK_Tabel()
            txtPremi.Text = Format(CDec(txtPremi.Text), "###,##0")
            txtBunga.Select()
        End If
    End Sub

    Private Sub txtBunga_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBunga.KeyDown
        If e.KeyCode = Keys.Enter Then txtPenalti.Select()
    End Sub

    Private Sub txtPenalti_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPenalti.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The opening balance is skipped when it is disabled, so Enter order does not stall on
            ' a locked box.
            If txtSaldo_Awal.Enabled Then txtSaldo_Awal.Select() Else txtKolektor.Select()
        End If
    End Sub

    Private Sub txtSaldo_Awal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSaldo_Awal.KeyDown
        If e.KeyCode = Keys.Enter Then txtKolektor.Select()
    End Sub

    Private Sub txtKolektor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKolektor.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty code opens the collector search instead of looking one up.
            If txtKolektor.Text = "" Then btnCariKolektor.PerformClick() Else CEK_Kolektor()
        End If
    End Sub

    Private Sub txtTBS_Rek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTBS_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then CEK_Textbox()
    End Sub

    Private Sub Chk_Lama_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Lama.CheckedChanged
        ' The box stays locked while Chk_Lama itself is disabled, as happens when CEK_Rekening
        ' loads old data into a locked form.
        txtSaldo_Awal.Enabled = Chk_Lama.Checked And Chk_Lama.Enabled
        If Not Chk_Lama.Checked Then txtSaldo_Awal.Text = 0
    End Sub

    Private Sub btnCariKolektor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCariKolektor.Click
        With Find_Kolektor
            .Status = "CALDATRO"
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .txtCari.Select()
        End With
    End Sub

    Private Sub btnCariTBS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCariTBS.Click
        With TBS_Nasabah_List
            .Status_Form = "From CALDATRO"
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' Posted blocks both inserts and updates.
        If Posted = True Then
            MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Try
            UPDATE_CALDATRO_Nasabah()
            ' LOG receives Status ("New" or "Edit") before the next line resets it.
            LOG(Status, "Nasabah Tabungan Berjangka", txtNo_Rek.Text, CDbl(txtSaldo_Awal.Text), "")
            ' Status goes back to "New" first, so FIRST_Load proposes the following number.
            Status = "New"
            FIRST_Load()
            Disable_Content()
            MsgBox("Data Tersimpan", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        ' Cancel throws away all input and proposes a fresh number.
        Status = "New"
        FIRST_Load()
        Disable_Content()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The menu opens just below the button.
        mnuPrint.Show(btnPrint, 0, btnPrint.Height)
    End Sub

    ''' <summary>
    ''' Reports_General reads txtNo_Rek, and txtDiterima for the certificate.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIlustrasi.Click, mnuDetail.Click, mnuSertifikat.Click
        ' One handler serves all three items; ReportType is the value Reports_General is opened
        ' with.
        If sender Is mnuIlustrasi Then
            ReportType = "CALDATRO Ilustrasi"
        ElseIf sender Is mnuDetail Then
            ReportType = "CALDATRO Nasabah Detail"
        Else
            ReportType = "CALDATRO Sertifikat"
        End If
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class
