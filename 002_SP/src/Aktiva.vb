' Runs a data-entry form for fixed assets stored in the Aktiva_Daftar table. On load it fills the
' asset-type list from Aktiva_Jenis and binds the cash-account list, then Enter moves the user
' through the fields in a fixed order. Entering a code runs CEK_Data, which either loads the
' existing record for editing or moves on to a new entry. Saving sends one statement that updates
' the row for that code or inserts it, and delete and cancel both call ClearText to reset the
' fields.
Imports System.Data.SqlClient
Public Class Aktiva
    ''' <summary>
    ''' Refills cboJenis from the first column of every Aktiva_Jenis row. With no rows it warns and
    ''' leaves nothing selected; otherwise it selects the first type. btnSimpan checks the same item
    ''' count before saving.
    ''' </summary>
    Public Sub PopulateJenis()
        Try
            cboJenis.Items.Clear()
            Dim dt As New DataTable
            DTCreate("Select * From Aktiva_Jenis", dt)
            For Each r As DataRow In dt.Rows
                With cboJenis
                    .Items.Add(r(0)) 'isi combobox dengan data                
                End With
            Next
            If cboJenis.Items.Count <= 0 Then
                MsgBox("Jenis Aktiva Kosong. Silahkan Atur Jenis Terlebih Dahulu", MsgBoxStyle.Exclamation)
                Exit Sub
            Else
                cboJenis.SelectedIndex = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' On Enter, moves focus to the next field in this order: type, code, name, price, date, life,
    ''' depreciation, cash account, then the save button. A text field that is empty keeps focus,
    ''' and any parse or arithmetic error is shown in a message box.
    ''' </summary>
    Private Sub Aktiva_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                If cboJenis.Focused = True Then
                    txtKode.Select()
                ElseIf txtKode.Focused = True Then
                    ' The lookup decides where focus goes next: to the save button for a known
                    ' code, or to the name field for a new one.
                    CEK_Data()
                ElseIf txtNama.Focused = True And txtNama.Text <> "" Then
                    txtHargaPerolehan.Select()
                ElseIf txtHargaPerolehan.Focused = True And txtHargaPerolehan.Text <> "" Then
                    txtHargaPerolehan.Text = FormatDecimal(txtHargaPerolehan.Text)
                    dtTanggalPerolehan.Select()
                ElseIf dtTanggalPerolehan.Focused = True Then
                    txtUmurEkonomis.Select()
                ElseIf txtUmurEkonomis.Focused = True And txtUmurEkonomis.Text <> "" Then
                    txtUmurEkonomis.Text = FormatDecimal(txtUmurEkonomis.Text)
                    Dim Bagi, UmurEkonomis As Decimal
                    Bagi = CDec(txtHargaPerolehan.Text)
                    UmurEkonomis = CDec(txtUmurEkonomis.Text)
                    ' Depreciation per period is the price divided by the economic life, rounded
                    ' to a whole number with Math.Round's default round-half-to-even rule. For
                    ' example, 10000000 over 5 gives 2000000, and 5 over 2 gives 2.5, which rounds
                    ' to 2. A life of zero raises a divide-by-zero error that the Catch reports.
                    Dim Hasil As Decimal = Math.Round((Bagi / UmurEkonomis))
                    txtPenyusutan.Text = FormatDecimal(CStr(Hasil))
                    txtPenyusutan.Select()
                ElseIf txtPenyusutan.Focused = True And txtPenyusutan.Text <> "" Then
                    txtPenyusutan.Text = FormatDecimal(txtPenyusutan.Text)
                    cboKas_ID.Select()
                ElseIf cboKas_ID.Focused = True Then
                    btnSimpan.Focus()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Fills the type list first, then binds the cash accounts (showing NamaAkun, storing KodeAkun)
    ''' and preselects MDI_Parent.Kas. It then starts a blank, active entry dated today.
    ''' </summary>
    Private Sub Find_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour

        Call PopulateJenis()

        With cboKas_ID
            .DataSource = dtAkunKas
            .DisplayMember = "NamaAkun"
            .ValueMember = "KodeAkun"
            .SelectedValue = MDI_Parent.Kas
        End With

        dtTanggalPerolehan.Text = CStr(Date.Today.Date)
        chkActive.Checked = True
        txtKode.Select()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Stops without saving when no asset type exists. Numeric fields are converted with
    ''' Convert.ToDecimal, so an empty or non-numeric field throws before anything is sent.
    ''' </summary>
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        Try
            If cboJenis.Items.Count <= 0 Then
                MsgBox("Jenis Aktiva Kosong. Silahkan Atur Jenis Terlebih Dahulu", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            Dim CMD As New SqlCommand
            With CMD
                .Connection = CONN.Open
                .Parameters.Clear()
                .Parameters.AddWithValue("@Kode", txtKode.Text)
                .Parameters.AddWithValue("@Jenis", cboJenis.Text)
                .Parameters.AddWithValue("@Nama", txtNama.Text)
                .Parameters.AddWithValue("@HargaPerolehan", Convert.ToDecimal(txtHargaPerolehan.Text))
                .Parameters.AddWithValue("@TanggalPerolehan", dtTanggalPerolehan.Value.Date)
                .Parameters.AddWithValue("@UmurEkonomis", Convert.ToDecimal(txtUmurEkonomis.Text))
                .Parameters.AddWithValue("@Penyusutan", Convert.ToDecimal(txtPenyusutan.Text))
                .Parameters.AddWithValue("@Active", chkActive.Checked)
                .Parameters.AddWithValue("@Kas_ID", cboKas_ID.SelectedValue)
                ' One batch updates the row whose Kode matches or, failing that, inserts a new
                ' one, so the same button both edits and creates. The INSERT has no column list,
                ' so its value order (Jenis before Kode) must match the table's column order.
                .CommandText = "IF EXISTS (SELECT * FROM Aktiva_Daftar WHERE Kode=@Kode) BEGIN" & _
                    " UPDATE Aktiva_Daftar" & _
                    " SET Jenis=@Jenis,Nama=@Nama,HargaPerolehan=@HargaPerolehan,TanggalPerolehan=@TanggalPerolehan,UmurEkonomis=@UmurEkonomis,Penyusutan=@Penyusutan,Active=@Active,Kas_ID=@Kas_ID" & _
                    " WHERE Kode=@Kode End Else" & _
                    " INSERT INTO Aktiva_Daftar VALUES(@Jenis,@Kode,@Nama,@HargaPerolehan,@TanggalPerolehan,@UmurEkonomis,@Penyusutan,@Active,@Kas_ID)"
                .ExecuteNonQuery()
            End With
            MsgBox("Sukses", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnHapus_Click(sender As System.Object, e As System.EventArgs) Handles btnHapus.Click
        Try
            ' Deletes the row with the current code only when the dialog returns Yes, then clears
            ' the form.
            Msg = MsgBox("Apakah Anda Yakin?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore)
            If Msg = MsgBoxResult.Yes Then
                Dim CMD As New SqlCommand
                With CMD
                    .Connection = CONN.Open
                    .Parameters.AddWithValue("@Kode", txtKode.Text)
                    .CommandText = "DELETE FROM Aktiva_Daftar WHERE Kode=@Kode"
                    .ExecuteNonQuery()
                End With
                MsgBox("Sukses", MsgBoxStyle.Information)
                ClearText()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the form to a blank new entry: today's date, marked active, and the first cash
    ''' account.
    ''' </summary>
    Private Sub ClearText()
        txtKode.Text = ""
        txtNama.Text = ""
        txtHargaPerolehan.Text = ""
        dtTanggalPerolehan.Text = CStr(Date.Today.Date)
        txtUmurEkonomis.Text = ""
        txtPenyusutan.Text = ""
        chkActive.Checked = True
        cboKas_ID.SelectedIndex = 0
    End Sub

    Private Sub btnBatal_Click(sender As System.Object, e As System.EventArgs) Handles btnBatal.Click
        Msg = MsgBox("Apakah Anda Yakin?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore)
        If Msg = MsgBoxResult.Yes Then
            ClearText()
        End If
    End Sub
    Public Sub CEK_Data()
        Dim dt As New DataTable
        ' Apostrophes in the code are doubled so the value stays inside the SQL string literal.
        DTCreate("SELECT * FROM Aktiva_Daftar WHERE Kode='" & Replace(txtKode.Text, "'", "''") & "'", dt)
        ' If several rows share the code, each one overwrites the fields and the last row is what
        ' stays shown.
        If dt.Rows.Count > 0 Then 'jika data tersedia
            For Each r As DataRow In dt.Rows
                cboJenis.Text = CStr(r("Jenis"))
                txtNama.Text = CStr(r("Nama"))
                txtHargaPerolehan.Text = FormatDecimal(CStr(r("HargaPerolehan")))
                dtTanggalPerolehan.Text = CStr(r("TanggalPerolehan"))
                txtUmurEkonomis.Text = CStr(r("UmurEkonomis"))
                txtPenyusutan.Text = FormatDecimal(CStr(r("Penyusutan")))
                chkActive.Checked = CBool(r("Active"))
                cboKas_ID.SelectedValue = r("Kas_ID")
            Next
            btnSimpan.Focus()
        Else
            txtNama.Select()
        End If
    End Sub

    ''' <summary>
    ''' Choosing a type sends focus back to the code field.
    ''' </summary>
    Private Sub cboJenis_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboJenis.SelectedIndexChanged
        txtKode.Select()
    End Sub
End Class
