Imports System.Data.SqlClient

''' <summary>
''' Extends one deposit by hand. It writes the same TBJ_Perpanjang upsert as the maturity batch in
''' TBJ_Nasabah_List: the months entered are added to the account's JW_Plus, and the maturity
''' shown is JT plus every extension so far.
''' </summary>
Public Class TBJ_Perpanjang
    ''' <summary>
    ''' Maturity including every earlier extension. It is the base that txtJW_Plus_TextChanged adds
    ''' the new months to.
    ''' </summary>
    Private JT As Date
    ''' <summary>
    ''' Months already added in TBJ_Perpanjang for this account, or 0 when it has never been
    ''' extended.
    ''' </summary>
    Private JW_Lalu As Integer

    Sub CEK_Rekening()
        ' Sisa>0 drops deposits already withdrawn. The left join with ISNULL gives an account that
        ' was never extended a JW_Plus of 0, so it still matches.
        Dim cmd As New SqlCommand("SELECT N.No_ID, N.JW, N.JT, ISNULL(P.JW_Plus,0) AS JW_Plus FROM TBJ_Nasabah_Q N LEFT OUTER JOIN TBJ_Perpanjang P ON N.No_Rek = P.No_Rek WHERE N.No_Rek=@No_Rek AND N.Sisa>0", CONN.Open)
        cmd.Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                txtNo_ID.Text = Reader("No_ID") & ""
                JW_Lalu = Reader("JW_Plus")
                ' Example: JT on the 15th of January with JW_Plus 3 gives a shown maturity on the
                ' 15th of April.
                JT = CDate(Reader("JT")).AddMonths(JW_Lalu)
                ' The term shown is the original JW plus all extensions, e.g. JW 12 with JW_Plus 3
                ' shows 15.
                txtJW.Text = Reader("JW") + JW_Lalu
                dtJT.Value = JT
                txtJW_Plus.Select()
            Else
                txtNo_ID.Text = ""
                MsgBox("Nasabah tidak ditemukan atau deposito sudah ditarik.", MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        ' Closes after a hit, a miss or an error. CEK_Nasabah, which runs next, opens the
        ' connection again.
        CONN.Close()
    End Sub

    ''' <summary>
    ''' When the account was not found, txtNo_ID is empty and no customer row matches, so the name
    ''' fields are left as they are.
    ''' </summary>
    Sub CEK_Nasabah()
        Dim cmd As New SqlCommand("SELECT Nama_Nasabah, Alamat FROM TBLNasabah WHERE No_ID=@No_ID", CONN.Open)
        cmd.Parameters.AddWithValue("@No_ID", txtNo_ID.Text)
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                txtNama.Text = Reader("Nama_Nasabah") & ""
                txtAlamat.Text = Reader("Alamat") & ""
            End If
        Catch ex As Exception
        End Try
        CONN.Close()
    End Sub

    Sub CLEAR_Text()
        For Each t As TextBox In New TextBox() {txtNo_Rek, txtNo_ID, txtNama, txtAlamat, txtJW, txtJW_Plus}
            t.Text = ""
        Next
        dtJT.Value = Date.Today.Date
        dtJT_New.Value = Date.Today.Date
        ' Save stays off until an account is found and a numeric month count is typed.
        btnSimpan.Enabled = False
        txtNo_Rek.Select()
    End Sub

    Private Sub TBJ_Perpanjang_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        CLEAR_Text()
    End Sub

    Private Sub txtNo_Rek_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                btnCari.PerformClick()
            Else
                CEK_Rekening()
                ' CEK_Rekening must run first because it fills txtNo_ID, which CEK_Nasabah looks
                ' up.
                CEK_Nasabah()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub

    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        With TBJ_Nasabah_List
            ' Tells TBJ_Nasabah_List that the picked account belongs to this form.
            .Status_Form = "From Perpanjang"
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub txtJW_Plus_TextChanged(sender As Object, e As EventArgs) Handles txtJW_Plus.TextChanged
        ' Save is enabled only with a found account and a numeric entry. The new maturity is then
        ' JT plus the months entered, e.g. JT on the 15th of April plus 6 gives the 15th of
        ' October.
        btnSimpan.Enabled = txtNo_ID.Text <> "" And IsNumeric(txtJW_Plus.Text)
        If btnSimpan.Enabled Then dtJT_New.Value = JT.AddMonths(CInt(txtJW_Plus.Text))
    End Sub

    Private Sub txtJW_Plus_KeyDown(sender As Object, e As KeyEventArgs) Handles txtJW_Plus.KeyDown
        If e.KeyCode = Keys.Enter And btnSimpan.Enabled Then btnSimpan.Focus()
    End Sub

    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            ' Upsert: an existing row gets the months added to its JW_Plus, so extensions
            ' accumulate. Otherwise a row is inserted with the values in the table's column order
            ' (No_Rek, JW_Plus).
            .CommandText = "IF EXISTS (SELECT * FROM TBJ_Perpanjang WHERE No_Rek=@No_Rek) " & _
                           "BEGIN UPDATE TBJ_Perpanjang SET JW_Plus=JW_Plus+@JW_Plus WHERE No_Rek=@No_Rek " & _
                           "End Else INSERT INTO TBJ_Perpanjang VALUES(@No_Rek,@JW_Plus)"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .Parameters.AddWithValue("@JW_Plus", CInt(txtJW_Plus.Text))
        End With
        Try
            cmd.ExecuteNonQuery()
            CONN.Close()
            ' LOG receives the month count as the amount and the new maturity in its remark. It
            ' runs only after the write succeeded.
            LOG("Insert", "Perpanjangan Deposito", txtNo_Rek.Text, CInt(txtJW_Plus.Text), "JT " & Format(dtJT_New.Value, "dd/MM/yyyy"))
            MsgBox("Data Tersimpan", MsgBoxStyle.Information)
            ' The form is cleared only on success. On an error the entries stay, so the user can
            ' retry.
            CLEAR_Text()
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    Private Sub btnBatal_Click(sender As Object, e As EventArgs) Handles btnBatal.Click
        CLEAR_Text()
    End Sub

    Private Sub btnTutup_Click(sender As Object, e As EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class
