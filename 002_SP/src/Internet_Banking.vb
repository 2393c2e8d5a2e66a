Imports System.Data.SqlClient
''' <summary>
''' Maintains a bank customer's internet-banking credentials. A customer ID is looked up in
''' TBLNasabah, the stored password and PIN are shown, and new ones can be saved or wiped, or the
''' account unblocked. CEK_Nasabah loads the row into the text boxes and enables the save and reset
''' buttons. The KeyDown handlers then move focus from password to confirmation to PIN to
''' confirmation to the save button, checking each box when Enter is pressed. btnSimpan_Click
''' repeats all the checks before writing encrypted values, then resets the form through btnBatal.
''' Reset and unblock first open the Authorize form with a Source label, and Reset_Pass and
''' Buka_Blokir run the updates keyed by the ID in txtNo_ID.
''' </summary>
Public Class Internet_Banking
    ''' <summary>
    ''' Puts the form in its starting state, with only the ID box live and focused; save and reset
    ''' stay disabled until CEK_Nasabah finds a customer.
    ''' </summary>
    Sub FIRST_LOAD()
        txtNo_ID.Enabled = True
        txtNo_ID.Select()
        btnSimpan.Text = "Simpan"
        btnSimpan.Enabled = False
        btnReset.Enabled = False
    End Sub

    ''' <summary>
    ''' Empties every field and re-enables the credential boxes that CEK_Nasabah locks when a
    ''' customer already has a password or PIN; FIRST_LOAD is called after it to restore the button
    ''' state.
    ''' </summary>
    Sub CLEAR_TEXT()
        txtNo_ID.Text = ""
        txtNama.Text = ""
        txtIdentitas.Text = ""
        txtAlamat.Text = ""
        txtPhone.Text = ""
        txtPassword.Text = ""
        txtPassword2.Text = ""
        txtPIN.Text = ""
        txtPIN2.Text = ""
        txtPassword.Enabled = True
        txtPassword2.Enabled = True
        txtPIN.Enabled = True
        txtPIN2.Enabled = True
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Status_Form is set to this form's name before the customer list is shown inside the same
        ' MDI parent as this form.
        With Nasabah_List
            .Status_Form = "Internet Banking"
            .MdiParent = Me.MdiParent
            .Show()
            .Focus()
        End With
    End Sub
    Sub CEK_Nasabah()
        Try
            Dim dt As New DataTable
            ' Single quotes in the ID are doubled so an ID such as O'Neil stays inside the SQL
            ' string literal.
            DTCreate("SELECT * FROM TBLNasabah WHERE No_ID='" & txtNo_ID.Text.Replace("'", "''") & "'", dt)
            ' With no matching row the loop body never runs, so save and reset stay disabled; with
            ' several rows the last one's values remain in the boxes.
            For Each dr As DataRow In dt.Rows
                txtIdentitas.Text = dr("No_Identitas")
                txtNama.Text = dr("Nama_Nasabah")
                txtAlamat.Text = dr("Alamat")
                txtPhone.Text = dr("Telephone")
                ' A NULL Password column means none is set yet (Reset_Pass writes NULL), so the
                ' boxes stay editable; a stored value is decrypted into both boxes and locked.
                If Not dr.IsNull("Password") Then
                    txtPassword.Text = Decrypt(dr("Password"))
                    txtPassword2.Text = Decrypt(dr("Password"))
                    txtPassword.Enabled = False
                    txtPassword2.Enabled = False
                End If
                If Not dr.IsNull("PIN") Then
                    txtPIN.Text = Decrypt(dr("PIN"))
                    txtPIN2.Text = Decrypt(dr("PIN"))
                    txtPIN.Enabled = False
                    txtPIN2.Enabled = False
                End If
                btnSimpan.Enabled = True
                btnReset.Enabled = True
            Next
            ' The ID is locked even when no row matched; an exception from a row field skips this
            ' line, leaving the ID editable.
            txtNo_ID.Enabled = False
        Catch ex As Exception
            MsgBox("Error Read Nasabah " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        Dim KeyCode As Integer = e.KeyCode
        If KeyCode = Keys.Enter Then
            If txtPassword.Text = "" Then
                MsgBox("Masukkan Password", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' Only the length is checked here, so 7 characters is rejected while 8 passes and
            ' moves focus to the confirmation box.
            If txtPassword.TextLength < 8 Then
                MsgBox("Password Minimal 8 Digit Angka", MsgBoxStyle.Information)
                Exit Sub
            End If
            txtPassword2.Select()
        End If
    End Sub
    Private Sub txtPassword2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword2.KeyDown
        Dim KeyCode As Integer = e.KeyCode
        If KeyCode = Keys.Enter Then
            If txtPassword2.Text = "" Then
                MsgBox("Masukkan Ulang Password Konfirmasi", MsgBoxStyle.Information)
                Exit Sub
            End If
            If txtPassword2.Text <> txtPassword.Text Then
                MsgBox("Password dan Password Konfirmasi Tidak Sama", MsgBoxStyle.Information)
                Exit Sub
            End If
            txtPIN.Select()
        End If
    End Sub
    Private Sub txtPIN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPIN.KeyDown
        Dim KeyCode As Integer = e.KeyCode
        If KeyCode = Keys.Enter Then
            If txtPIN.Text = "" Then
                MsgBox("Masukkan PIN", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' The PIN must be exactly 6 characters; the KeyPress handler below limits typed
            ' characters to digits.
            If txtPIN.TextLength <> 6 Then
                MsgBox("PIN Harus 6 Digit Angka", MsgBoxStyle.Information)
                Exit Sub
            End If
            txtPIN2.Select()
        End If
    End Sub
    Private Sub txtPIN2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPIN2.KeyDown
        Dim KeyCode As Integer = e.KeyCode
        If KeyCode = Keys.Enter Then
            If txtPIN2.Text = "" Then
                MsgBox("Masukkan Ulang PIN Konfirmasi", MsgBoxStyle.Information)
                Exit Sub
            End If
            If txtPIN2.Text <> txtPIN.Text Then
                MsgBox("PIN dan PIN Konfirmasi Tidak Sama", MsgBoxStyle.Information)
                Exit Sub
            End If
            btnSimpan.Select()
        End If
    End Sub
    Private Sub PIN_Kypress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPIN2.KeyPress, txtPIN.KeyPress
        ' InStr returns 0 when the typed character is not a digit. Asc 8 is Backspace, which is
        ' let through so mistakes can be erased, and any other key is blanked out.
        If InStr("0123456789", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ""
        End If
    End Sub
    Private Sub txtPhone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPhone.KeyPress
        ' Same filter as the PIN boxes, with the plus sign also allowed.
        If InStr("+0123456789", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ""
        End If
    End Sub
    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ' The shared Autorizhed flag is cleared before the Authorize form opens, and Source
        ' carries the name of the action being requested.
        Autorizhed = False
        With Authorize
            .Source = "Reset Password"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnUnblock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnblock.Click
        Autorizhed = False
        With Authorize
            .Source = "Buka Blokir"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
    Sub Reset_Pass()
        Try
            Dim sqlcmd As New SqlCommand
            With sqlcmd
                .Connection = CONN.Open
                ' Setting Password and PIN to NULL is what makes CEK_Nasabah leave the boxes
                ' editable on the next lookup; the failed-login count is cleared and the block
                ' lifted in the same statement.
                .CommandText = "UPDATE TBLNasabah SET Password=NULL,PIN=NULL,InvalidLogin=NULL,Blocked=0 WHERE No_ID=@No_ID"
                .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
                .ExecuteNonQuery()
            End With
            MsgBox("Reset Sukses", MsgBoxStyle.Information)
            txtPassword.Text = ""
            txtPassword2.Text = ""
            txtPassword.Enabled = True
            txtPassword2.Enabled = True
            txtPIN.Text = ""
            txtPIN2.Text = ""
            txtPIN.Enabled = True
            txtPIN2.Enabled = True
            ' The boxes are emptied and unlocked here so a new password can be typed right away
            ' without reloading the customer.
            txtPassword.Select()
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    Sub Buka_Blokir()
        Try
            Dim sqlcmd As New SqlCommand
            With sqlcmd
                .Connection = CONN.Open
                ' Unlike Reset_Pass, this keeps the stored password and PIN and only zeroes the
                ' failed-login count and the block flag.
                .CommandText = "UPDATE TBLNasabah SET InvalidLogin=0, Blocked=0 WHERE No_ID=@No_ID"
                .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
                .ExecuteNonQuery()
            End With
            MsgBox("Buka Blokir Sukses", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        CLEAR_TEXT()
        FIRST_LOAD()
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' Repeats the KeyDown checks because the user can click Save without pressing Enter
        ' through each box; the first failing check shows its message and stops.
        If txtPassword.Text = "" Then
            MsgBox("Masukkan Password", MsgBoxStyle.Information)
            Exit Sub
        End If
        If txtPassword2.Text = "" Then
            MsgBox("Masukkan Password", MsgBoxStyle.Information)
            Exit Sub
        End If
        If txtPIN.Text = "" Then
            MsgBox("Masukkan PIN Transaksi ", MsgBoxStyle.Information)
            Exit Sub
        End If
        If txtPIN2.Text = "" Then
            MsgBox("Masukkan PIN Transaksi ", MsgBoxStyle.Information)
            Exit Sub
        End If
        If txtPIN.TextLength <> 6 Then
            MsgBox("PIN Transaksi Harus 6 Digit Angka", MsgBoxStyle.Information)
            Exit Sub
        End If
        If txtPIN2.Text <> txtPIN.Text Then
            MsgBox("PIN dan PIN Konfirmasi Tidak Sama", MsgBoxStyle.Information)
            Exit Sub
        End If
        If txtPassword.TextLength < 8 Then
            MsgBox("Password Minimal 8 Karakter", MsgBoxStyle.Information)
            Exit Sub
        End If
        If txtPassword.Text = txtPIN.Text Then
            MsgBox("Password dan PIN Transaksi Tidak Boleh Sama", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The password confirmation match is tested last, and a mismatch reaches the Else branch
        ' below instead of an early exit.
        If txtPassword.Text = txtPassword2.Text Then
            Try
                Dim sqlcmd As New SqlCommand
                With sqlcmd
                    .Connection = CONN.Open
                    .CommandText = "UPDATE TBLNasabah SET Password=@Password,PIN=@PIN WHERE No_ID=@No_ID"
                    ' Both values pass through Encrypt before storage, matching the Decrypt calls
                    ' in CEK_Nasabah.
                    .Parameters.AddWithValue("@Password", Encrypt(txtPassword.Text))
                    .Parameters.AddWithValue("@PIN", Encrypt(txtPIN.Text))
                    .Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
                    .ExecuteNonQuery()
                End With
                MsgBox("Sukses", MsgBoxStyle.Information)
                ' Clicking Batal clears the fields and returns to the ID prompt for the next
                ' customer.
                btnBatal.PerformClick()
            Catch ex As Exception
                MsgBox("ERROR " & ex.Message, MsgBoxStyle.Critical)
            End Try
        Else
            MsgBox("Password tidak sama", MsgBoxStyle.Critical)
        End If

    End Sub


End Class
