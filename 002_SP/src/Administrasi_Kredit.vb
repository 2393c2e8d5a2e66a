Imports System.Data.SqlClient

''' <summary>
''' Register of credit applications (Administrasi_Kredit). Report_Adm prints the application and
''' the "...2" contract documents for txtNo_Reg. Opened from PB_Nasabah (Source "Realisasi") or
''' KRK_Nasabah (Source "KRK"), a picked registration is handed to that form, which then closes
''' this one; from the menu (no Source) a picked row is loaded for editing.
''' </summary>
Public Class Administrasi_Kredit
    ''' <summary>
    ''' Set by the opening form before it shows this one, because the Load handler reads it. PILIH
    ''' compares it with "Realisasi" and "KRK". Any other value, Nothing included, keeps the form in
    ''' edit-only use with btnPilih disabled.
    ''' </summary>
    Public Source As String

    ''' <summary>
    ''' Registration number: yyMMdd of today plus a three-digit daily counter, "241231001" first.
    ''' </summary>
    Sub GET_NUM()
        ' The LIKE prefix keeps MAX to today's numbers only. Within one day every number is yyMMdd
        ' plus three zero-padded digits, so string order matches counter order and MAX returns the
        ' latest one.
        Dim cmd As New SqlCommand("SELECT MAX([No_Reg]) FROM Administrasi_Kredit WHERE No_Reg LIKE @Prefix", CONN.Open)
        cmd.Parameters.AddWithValue("@Prefix", Format(Date.Today, "yyMMdd") & "%")
        Try
            Dim val As Object = cmd.ExecuteScalar
            Dim No_Urut As Integer = 1
            ' With no registration yet today, MAX returns DBNull and the counter starts at 1.
            ' Otherwise the six date characters are removed and the rest is incremented, e.g.
            ' "241231007" → "007" → 7 → 8.
            If Not val Is DBNull.Value Then No_Urut = CInt(CStr(val).Remove(0, 6)) + 1
            ' The counter is padded to three digits, e.g. 8 → "008", giving "241231008".
            txtNo_Reg.Text = Format(Date.Today, "yyMMdd") & No_Urut.ToString.PadLeft(3, "0")
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        ' Closed after the Try, so the connection is released whether the lookup succeeded or the
        ' error was shown.
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Each row's first column becomes one item of cbo. Errors are swallowed, so a failing query
    ''' just leaves the list empty.
    ''' </summary>
    Sub SELECT_Combo(ByVal cbo As ComboBox, ByVal SQL As String)
        Dim cmd As New SqlCommand(SQL, CONN.Open)
        Try
            ' Cleared first so that calling this again does not duplicate the items.
            cbo.Items.Clear()
            ' Reader is a shared field, assigned here rather than declared locally.
            Reader = cmd.ExecuteReader
            While Reader.Read
                cbo.Items.Add(Reader.GetValue(0))
            End While
        Catch ex As Exception
        End Try
        CONN.Close()
    End Sub

    Sub SELECT_Register()
        ' A registration whose No_ID has no customer gets a null Nama_Nasabah, so it is listed
        ' only when its No_Reg matches. An empty txtCari gives the pattern '%%', which matches
        ' every No_Reg. Descending No_Reg puts the newest dates first.
        Dim cmd As New SqlCommand("SELECT A.No_Reg, A.Tanggal, A.No_ID, N.Nama_Nasabah, A.Pinjaman, A.Bunga, A.JW, A.Realisasi " & _
                                  "FROM Administrasi_Kredit A LEFT OUTER JOIN TBLNasabah N ON A.No_ID = N.No_ID " & _
                                  "WHERE N.Nama_Nasabah Like '%' + @Nama + '%' OR A.No_Reg Like '%' + @Nama + '%' ORDER BY A.No_Reg DESC", CONN.Open)
        cmd.Parameters.AddWithValue("@Nama", txtCari.Text)
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
            DG.DataSource = dt
            ' The columns are generated from dt, so they can only be styled after DataSource is
            ' set. They are found by name, so "Pinjaman" and "Nama_Nasabah" must stay in the
            ' SELECT list, or the error goes to the message box.
            DG.Columns("Pinjaman").DefaultCellStyle.Format = "###,##0"
            DG.Columns("Pinjaman").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DG.Columns("Nama_Nasabah").Width = 200
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        CONN.Close()
    End Sub

    Sub CLEAR_Text()
        For Each t As TextBox In New TextBox() {txtNo_ID, txtNama, txtJaminan}
            t.Text = ""
        Next
        ' These amount fields are reset to "0" rather than empty, so Convert.ToDecimal in
        ' UPDATE_Register gets a number for fields the user never touches.
        For Each t As TextBox In New TextBox() {txtPinjaman, txtBunga, txtJW, txtAdm, txtMaterai, txtTab_Wajib, txtNotaris, txtAsuransi}
            t.Text = 0
        Next
        dtTanggal.Value = Date.Today.Date
        dtRealisasi.Value = Date.Today.Date
        ' Defaults are set as Text, so they show even when the loaded lists are empty.
        cboSektor.Text = "PERDAGANGAN"
        cboAlokasi.Text = "MODAL KERJA"
        ' btnSimpan.Text doubles as the mode flag. "Simpan" makes UPDATE_Register insert and
        ' btnSimpan_Click log "New". "Update" makes them update and log "Edit".
        btnSimpan.Text = "Simpan"
        ' A fresh number is drawn on every clear, so after a save or cancel the next registration
        ' number is already in place. It is not stored until Simpan.
        GET_NUM()
        txtNo_ID.Select()
    End Sub

    ''' <summary>
    ''' Loads the registration in txtNo_Reg. Returns False when there is none.
    ''' </summary>
    Function CEK_Register() As Boolean
        ' SELECT * is read by column name below, so column order in the table does not matter.
        Dim cmd As New SqlCommand("SELECT * FROM Administrasi_Kredit WHERE No_Reg=@No_Reg", CONN.Open)
        cmd.Parameters.AddWithValue("@No_Reg", txtNo_Reg.Text)
        ' The function name serves as its result. It stays False when no row is found or the read
        ' fails before the row is confirmed.
        CEK_Register = False
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                CEK_Register = True
                dtTanggal.Value = Reader("Tanggal")
                ' Appending "" turns a DBNull No_ID into an empty string. The other columns are
                ' assigned directly, so a null there throws and is reported by the Catch.
                txtNo_ID.Text = Reader("No_ID") & ""
                txtPinjaman.Text = Format(Reader("Pinjaman"), "###,##0")
                ' Bunga keeps up to two decimals while the other amounts show whole numbers, e.g.
                ' 1.5 shows "1.5" and 2 shows "2".
                txtBunga.Text = Format(Reader("Bunga"), "###,##0.##")
                txtJW.Text = Reader("JW")
                txtAdm.Text = Format(Reader("Adm"), "###,##0")
                txtMaterai.Text = Format(Reader("Materai"), "###,##0")
                txtTab_Wajib.Text = Format(Reader("Tab_Wajib"), "###,##0")
                txtNotaris.Text = Format(Reader("Notaris"), "###,##0")
                txtAsuransi.Text = Format(Reader("Asuransi"), "###,##0")
                dtRealisasi.Value = Reader("Realisasi")
                cboSektor.Text = Reader("Sektor")
                cboAlokasi.Text = Reader("Alokasi")
                txtJaminan.Text = Reader("Jaminan") & ""
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        ' Closed before CEK_Nasabah, which opens its own command on CONN.Open.
        CONN.Close()
        ' Only a hit looks up the customer name and switches the button to "Update". On a miss the
        ' fields keep their previous contents, and the caller decides the mode.
        If CEK_Register Then
            CEK_Nasabah()
            btnSimpan.Text = "Update"
        End If
    End Function

    Sub CEK_Nasabah()
        Dim cmd As New SqlCommand("Select Nama_Nasabah From TBLNasabah Where No_ID=@No_ID", CONN.Open)
        cmd.Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                ' On a hit focus moves on to the loan amount. On a miss only the warning is shown,
                ' and txtNama is left as it was.
                txtNama.Text = Reader.GetValue(0)
                txtPinjaman.Select()
            Else
                MsgBox("Nasabah tidak ditemukan. Masukkan kembali ID Nasabah.", MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
        End Try
        CONN.Close()
    End Sub

    Sub UPDATE_Register()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Reg", txtNo_Reg.Text)
            .Parameters.AddWithValue("@Tanggal", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
            ' Convert.ToDecimal accepts the grouped text that Amount_KeyDown and CEK_Register
            ' produce, e.g. "1,500,000". Non-numeric text throws before anything is written and is
            ' caught in btnSimpan_Click, which also closes CONN.
            .Parameters.AddWithValue("@Pinjaman", Convert.ToDecimal(txtPinjaman.Text))
            .Parameters.AddWithValue("@Bunga", Convert.ToDecimal(txtBunga.Text))
            ' CInt rounds a fractional term to a whole number.
            .Parameters.AddWithValue("@JW", CInt(txtJW.Text))
            .Parameters.AddWithValue("@Adm", Convert.ToDecimal(txtAdm.Text))
            .Parameters.AddWithValue("@Materai", Convert.ToDecimal(txtMaterai.Text))
            .Parameters.AddWithValue("@Tab_Wajib", Convert.ToDecimal(txtTab_Wajib.Text))
            .Parameters.AddWithValue("@Notaris", Convert.ToDecimal(txtNotaris.Text))
            .Parameters.AddWithValue("@Asuransi", Convert.ToDecimal(txtAsuransi.Text))
            .Parameters.AddWithValue("@Realisasi", dtRealisasi.Value.Date)
            .Parameters.AddWithValue("@Sektor", cboSektor.Text)
            .Parameters.AddWithValue("@Alokasi", cboAlokasi.Text)
            .Parameters.AddWithValue("@Jaminan", txtJaminan.Text)
            If btnSimpan.Text = "Simpan" Then
                .CommandText = "INSERT INTO Administrasi_Kredit (No_Reg,Tanggal,No_ID,Pinjaman,Bunga,JW,Adm,Materai,Tab_Wajib,Notaris,Asuransi,Realisasi,Sektor,Alokasi,Jaminan) VALUES(@No_Reg,@Tanggal,@No_ID,@Pinjaman,@Bunga,@JW,@Adm,@Materai,@Tab_Wajib,@Notaris,@Asuransi,@Realisasi,@Sektor,@Alokasi,@Jaminan)"
            Else
                .CommandText = "UPDATE Administrasi_Kredit SET Tanggal=@Tanggal,No_ID=@No_ID,Pinjaman=@Pinjaman,Bunga=@Bunga,JW=@JW,Adm=@Adm,Materai=@Materai,Tab_Wajib=@Tab_Wajib,Notaris=@Notaris,Asuransi=@Asuransi,Realisasi=@Realisasi,Sektor=@Sektor,Alokasi=@Alokasi,Jaminan=@Jaminan WHERE No_Reg=@No_Reg"
            End If
            .ExecuteNonQuery()
        End With
        ' Reached only when the statement succeeded. On an exception the caller closes the
        ' connection.
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Hands the current registration to the form named by Source and closes; without a Source it
    ''' only loads the row here.
    ''' </summary>
    Sub PILIH()
        If DG.RowCount < 1 Or DG.CurrentRow Is Nothing Then Exit Sub
        ' Column 0 is No_Reg because of the column order in SELECT_Register.
        txtNo_Reg.Text = DG.Item(0, DG.CurrentRow.Index).Value
        ' The record is reloaded into this form first. If it is gone, nothing is handed over.
        If Not CEK_Register() Then Exit Sub
        ' The target's own CEK_Nasabah fills its customer name. Amounts are passed as the
        ' formatted text shown here, e.g. "1,500,000".
        If Source = "Realisasi" Then
            With PB_Nasabah
                .txtNo_ID.Text = txtNo_ID.Text
                .CEK_Nasabah()
                .txtPinjaman.Text = txtPinjaman.Text
                .txtBunga.Text = txtBunga.Text
                .txtJW.Text = txtJW.Text
                .txtJaminan.Text = txtJaminan.Text
                .txtRealisasi.Value = dtRealisasi.Value
            End With
            Me.Close()
        ElseIf Source = "KRK" Then
            With KRK_Nasabah
                .txtNo_ID.Text = txtNo_ID.Text
                .CEK_Nasabah()
                ' KRK_Nasabah receives the loan amount as its limit and gets no realisation date.
                .txtLimit.Text = txtPinjaman.Text
                .txtBunga.Text = txtBunga.Text
                .txtJW.Text = txtJW.Text
                .txtJaminan.Text = txtJaminan.Text
            End With
            Me.Close()
        End If
    End Sub

    Private Sub Administrasi_Kredit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' Combos are filled before CLEAR_Text, which sets their default text and draws the first
        ' registration number.
        SELECT_Combo(cboSektor, "Select Sektor From Piutang_B_Sektor")
        SELECT_Combo(cboAlokasi, "Select Alokasi From Piutang_B_Alokasi")
        CLEAR_Text()
        SELECT_Register()
        ' Picking is offered only when a target form is named.
        btnPilih.Enabled = (Source = "Realisasi" Or Source = "KRK")
    End Sub

    Private Sub txtNo_Reg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Reg.KeyDown
        ' An unknown number switches back to "Simpan", so a manually typed new number is inserted.
        ' The fields keep whatever they held.
        If e.KeyCode = Keys.Enter And txtNo_Reg.Text <> "" Then
            If Not CEK_Register() Then btnSimpan.Text = "Simpan"
            txtNo_ID.Select()
        End If
    End Sub

    Private Sub txtNo_ID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_ID.KeyDown
        If e.KeyCode = Keys.Enter And txtNo_ID.Text <> "" Then CEK_Nasabah()
    End Sub

    ''' <summary>
    ''' Enter moves down the amount fields and regroups the number typed.
    ''' </summary>
    Private Sub Amount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPinjaman.KeyDown, txtBunga.KeyDown, txtJW.KeyDown, txtAdm.KeyDown, txtMaterai.KeyDown, txtTab_Wajib.KeyDown, txtNotaris.KeyDown, txtAsuransi.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim t As TextBox = sender
            ' An empty amount becomes 0 so that it passes the numeric checks and conversions.
            If t.Text = "" Then t.Text = 0
            ' All fields except txtBunga are regrouped and rounded to whole numbers, e.g.
            ' "1500000.6" → "1,500,001". Bunga keeps its decimals.
            If t IsNot txtBunga And IsNumeric(t.Text) Then t.Text = Format(CDec(t.Text), "###,##0")
            ' Moves to the next tab stop forward, wrapping at the end.
            Me.SelectNextControl(t, True, True, False, True)
        End If
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' IsNumeric accepts grouped text such as "1,500,000". The other amounts depend on the
        ' zeros set by CLEAR_Text.
        If txtNo_Reg.Text = "" Or txtNama.Text = "" Or Not IsNumeric(txtPinjaman.Text) Or Not IsNumeric(txtJW.Text) Then
            MsgBox("Data belum Lengkap.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Try
            UPDATE_Register()
            ' The LOG action is read from the button text before CLEAR_Text resets it to "Simpan",
            ' so this order must stay.
            LOG(If(btnSimpan.Text = "Simpan", "New", "Edit"), "Administrasi Kredit", txtNo_Reg.Text, CDbl(txtPinjaman.Text), "")
            MsgBox("Data Tersimpan", MsgBoxStyle.Information)
            ' Refresh first, then clear, which also draws the next registration number.
            SELECT_Register()
            CLEAR_Text()
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
            ' Closes the connection that UPDATE_Register leaves open when it throws.
            CONN.Close()
        End Try
    End Sub

    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        CLEAR_Text()
    End Sub

    Private Sub btnPilih_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPilih.Click
        PILIH()
    End Sub

    Private Sub DG_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        PILIH()
    End Sub

    ''' <summary>
    ''' Del removes the current registration after confirmation, when editing is allowed.
    ''' </summary>
    Private Sub DG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        If DG.RowCount < 1 Or DG.CurrentRow Is Nothing Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            PILIH()
        ElseIf e.KeyCode = Keys.Delete Then
            ' Editing is a shared flag. When it is False, deletion is refused.
            If Editing = False Then
                MsgBox("Anda Tidak Dapat Melakukan Perubahan Terhadap Data Ini. ", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' No_Reg and, below, Pinjaman are read from the current row before SELECT_Register
            ' rebinds the grid.
            Dim No_Reg As String = DG.Item(0, DG.CurrentRow.Index).Value
            Msg = MsgBox("Apakah Anda Yakin Akan Menghapus Registrasi Nomor " & No_Reg & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirm")
            If Msg = vbYes Then
                Dim cmd As New SqlCommand("DELETE FROM Administrasi_Kredit WHERE No_Reg=@No_Reg", CONN.Open)
                cmd.Parameters.AddWithValue("@No_Reg", No_Reg)
                cmd.ExecuteNonQuery()
                CONN.Close()
                LOG("Delete", "Administrasi Kredit", No_Reg, CDbl(DG.Item("Pinjaman", DG.CurrentRow.Index).Value), "")
                SELECT_Register()
                CLEAR_Text()
            End If
        End If
    End Sub

    Private Sub txtCari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCari.KeyDown
        ' Enter in the search box does the same as Refresh.
        If e.KeyCode = Keys.Enter Then btnRefresh.PerformClick()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        SELECT_Register()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The menu drops down just below the button.
        mnuPrint.Show(btnPrint, 0, btnPrint.Height)
    End Sub

    ''' <summary>
    ''' Report_Adm reads txtNo_Reg for the application and the "...2" documents, and its own No_ID
    ''' for "Data Nasabah".
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDataNasabah.Click, mnuPermohonan.Click, mnuPerjanjian.Click, mnuPerjanjianJaminan.Click, mnuPengakuanHutang.Click, mnuKuasaMenjual.Click, mnuPersetujuan.Click, mnuJaminanKuasa.Click, mnuFEO.Click, mnuSerahTerima.Click, mnuLain.Click
        ' Nothing is printed until a registration number is present.
        If txtNo_Reg.Text = "" Then Exit Sub
        If sender Is mnuDataNasabah Then
            ReportType = "Data Nasabah"
        ElseIf sender Is mnuPermohonan Then
            ReportType = "Permohonan Kredit"
        Else
            ' The contract documents of a registration are the "...2" cases, named after the item.
            ReportType = sender.Text & "2"
        End If
        With Report_Adm
            ' No_ID is set before Show. This form always makes the report an MDI child, whatever
            ' Mode is.
            .No_ID = txtNo_ID.Text
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class
