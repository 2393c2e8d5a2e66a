''' <summary>
''' A Windows form that changes the interest rate (Suku_Bunga) of a deposit account. The user types
''' an account number and presses Enter. CEK_Rekening loads the account from TBJ_Nasabah_Q and fills
''' txtNo_ID, and CEK_Nasabah then uses that ID to fill the customer details, so the two must run in
''' that order. After a rate is typed and confirmed with Enter, Save runs SIMPAN, which updates
''' TBJ_Nasabah and sets Simpan_OK. btnSimpan_Click checks that flag before it logs the change and
''' clears the form. Both lookups and the update share the CONN connection and the Reader.
''' </summary>
Public Class TBJ_Perubahan_Bunga
    Public Status As String
    Private Saldo_Lalu, Nominal, Saldo As Double
    Private TBJ_NoTrx As String
    ''' <summary>
    ''' Set to False at the start of SIMPAN and to True only after the UPDATE succeeds.
    ''' btnSimpan_Click reads it to decide whether to log and clear.
    ''' </summary>
    Private Simpan_OK As Boolean

    Public Sub FIRST_LOAD()
        btnSimpan.Text = "Save"
        txtNo_Rek.Select()
    End Sub

    ''' <summary>
    ''' Looks up the customer by txtNo_ID.Text, which CEK_Rekening has just filled. If no row
    ''' matches, the fields keep their previous values and no message is shown.
    ''' </summary>
    Public Sub CEK_Nasabah()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM TBLNasabah WHERE No_ID=@No_ID"
            .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
            Try
                Reader = cmd.ExecuteReader
                If Reader.Read Then
                    txtNo_Identitas.Text = Reader.Item("No_Identitas").ToString()
                    txtNama.Text = Reader.Item("Nama_Nasabah").ToString()
                    txtAlamat.Text = Reader.Item("Alamat").ToString()
                    txtKota.Text = Reader.Item("Kota").ToString()
                    txtProv.Text = Reader.Item("Provinsi").ToString()
                    txtPekerjaan.Text = Reader.Item("Pekerjaan").ToString()
                    txtPhone.Text = Reader.Item("Telephone").ToString()
                    txtTempat_L.Text = Reader.Item("TempatLahir").ToString()
                    ' A null birth date becomes an empty string. Any other value is converted to
                    ' text implicitly.
                    txtTanggal_L.Text = If(IsDBNull(Reader.Item("TanggalLahir")), "", Reader.Item("TanggalLahir"))
                    txtAgama.Text = Reader.Item("Agama").ToString()
                    txtSex.Text = Reader.Item("Sex").ToString()
                End If
                CONN.Close()
                '------------------------------------------------------------
            Catch ex As Exception
                CONN.Close()
                MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)

            End Try
        End With
    End Sub
    ''' <summary>
    ''' When a row matches, this fills the account fields, locks the account box so the loaded
    ''' account can't change during the edit, and moves focus to the rate field.
    ''' </summary>
    Public Sub CEK_Rekening()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "Select * From TBJ_Nasabah_Q Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            Try
                Reader = cmd.ExecuteReader
                If Reader.Read Then
                    txtNo_ID.Text = Reader.Item("No_ID")
                    ' At least two decimals are kept, so 5.5 shows as "5.50" and 1234.5 as
                    ' "1,234.50", with separators taken from the current culture.
                    txtBunga.Text = Format(CDec(Reader.Item("Suku_Bunga")), "###,##0.#0")
                    dtTanggalBuka.Value = Reader.Item("Tgl_Simpan")
                    txtJW2.Text = Reader.Item("JW")
                    dtJT_New.Value = Reader.Item("JT")
                    ' The deposit amount is shown without decimals, so 10000000 becomes
                    ' "10,000,000".
                    txtSimpanan.Text = Format(CDec(Reader.Item("Simpanan")), "###,##0")
                    txtTBS_Rek.Text = Reader.Item("TBS_Rek")
                    txtNo_Rek.Enabled = False
                    txtBunga.Select()
                Else
                    MsgBox("Nasabah tidak ditemukan. Masukkan kembali ID Nasabah, atau tekan F5 untuk mencari.", vbExclamation)
                End If
                CONN.Close()
                '------------------------------------------------------------
            Catch ex As Exception
                MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' If the rate text can't be converted, the exception is raised inside the Try and reported,
    ''' and Simpan_OK stays False. The connection is closed in Finally on both paths.
    ''' </summary>
    Public Sub SIMPAN()
        Dim cmd As New SqlClient.SqlCommand
        Simpan_OK = False
        Try
        With cmd
            .Connection = CONN.Open
            'UPDATE TBJ_Nasabah
            .CommandText = "UPDATE TBJ_Nasabah SET Suku_Bunga=@Suku_Bunga WHERE No_Rek=@No_Rek"
            ' The KeyPress filter only limits which characters can be typed. Text such as "1.2.3"
            ' or "5-" still fails conversion here.
            .Parameters.AddWithValue("@Suku_Bunga", Convert.ToDecimal(txtBunga.Text))
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        End With
            cmd.ExecuteNonQuery()
            Simpan_OK = True
            ' On success this re-enables the account box and resets the Save caption, ready for
            ' the next account.
            Call Enable_Content()
            Call FIRST_LOAD()
        Catch ex As Exception
            MsgBox("ERROR ON UPDATE TBJ_Nasabah " & ex.Message, MsgBoxStyle.Critical)
        Finally
            CONN.Close()
        End Try
    End Sub

    Public Sub CLEAR_Text()
        txtJurnal_ID.Text = ""
        txtNo_Rek.Text = ""
        txtNo_ID.Text = ""
        txtNo_Identitas.Text = ""
        txtNama.Text = ""
        txtAlamat.Text = ""
        txtKota.Text = ""
        txtProv.Text = ""
        txtPekerjaan.Text = ""
        txtPhone.Text = ""
        txtTempat_L.Text = ""
        txtTanggal_L.Text = ""
        txtTBS_Rek.Text = ""
        txtAgama.Text = ""
        txtSex.Text = ""
        txtBunga.Text = ""
        dtTanggalBuka.Value = Date.Today.Date
        txtJW2.Text = ""
        ' The integer 0 is converted implicitly, so the box shows "0" rather than being left
        ' empty.
        txtSimpanan.Text = 0
    End Sub

    Public Sub Disable_Content()
        txtNo_Rek.Enabled = False
    End Sub

    Public Sub Enable_Content()
        txtNo_Rek.Enabled = True
    End Sub

    ''' <summary>
    ''' Enter on an empty box opens the search list. When AutoNum is on, the number is left-padded
    ''' to eight digits before lookup, so "123" becomes "00000123".
    ''' </summary>
    Private Sub txtNo_Rek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                btnCari.PerformClick()
            Else
                If My.Settings.AutoNum = True Then
                    txtNo_Rek.Text = txtNo_Rek.Text.ToString.PadLeft(8, "0")
                End If
                Call CEK_Rekening()
                ' This must run after CEK_Rekening, because it depends on the ID that CEK_Rekening
                ' writes into txtNo_ID.
                Call CEK_Nasabah()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub

    Private Sub TBJ_Perpanjang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        Call FIRST_LOAD()
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        Call SIMPAN()
        ' If the save failed, the form keeps its contents so the user can correct the rate and try
        ' again.
        If Not Simpan_OK Then Exit Sub
        ' The account number and deposit amount are logged here, before CLEAR_Text wipes them.
        Call LOG("Edit", "Perubahan Bunga Deposito", txtNo_Rek.Text, txtSimpanan.Text, "")
        Call CLEAR_Text()
        btnSimpan.Enabled = False
        btnBatal.Enabled = False
        txtNo_Rek.Select()
        Status = "New"
    End Sub

    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        Call CLEAR_Text()
        Call Enable_Content()
        btnSimpan.Enabled = False
        btnBatal.Enabled = False
        Status = "New"
        ' Cancel also resets the Posted flag along with the form state.
        Posted = False
    End Sub

    ''' <summary>
    ''' Status_Form tells the list which form opened it. Outside Basic mode the list is shown as an
    ''' MDI child.
    ''' </summary>
    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        With TBJ_Nasabah_List
            .Status_Form = "From Perubahan Bunga"
            If Mode = "Basic" Then
            Else
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save and Cancel become usable only after a non-empty rate is confirmed with Enter.
    ''' </summary>
    Private Sub txtBunga_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBunga.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtBunga.Text = "" Then
                Exit Sub
            Else
                btnSimpan.Enabled = True
                btnBatal.Enabled = True
                btnSimpan.Focus()
            End If
        End If
    End Sub

    Private Sub txtBunga_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBunga.KeyPress
        ' Only digits, the dot, the minus sign and backspace (code 8) are accepted. Any other key
        ' is replaced with Chr(0), so it is not typed.
        If InStr("0123456789.-", e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then
            e.KeyChar = Chr(0)
        End If
    End Sub
End Class
