Imports System.Data.SqlClient

''' <summary>
''' Sets the official balance-sheet code (Akun_Daftar.Sandi) of each balance-sheet account (NR), picked from Sandi_Neraca (code, name).
''' </summary>
Public Class Sandi_Neraca
    ''' <summary>
    ''' Holds the accounts shown in DG, replaced with a new table on each Get_Akun call.
    ''' </summary>
    Dim dtAkun As New DataTable
    Dim dtSandi As New DataTable

    Public Sub Get_Akun()
        Try
            dtAkun = New DataTable
            ' Only balance-sheet accounts (NR=1) are listed, so from this form a code can be set
            ' only for them.
            DTCreate("SELECT KodeAkun, NamaAkun, Sandi FROM Akun_Daftar WHERE NR=1 ORDER BY KodeAkun", dtAkun)
            DG.DataSource = dtAkun
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Public Sub Get_Sandi()
        Try
            dtSandi = New DataTable
            ' There is no ORDER BY here, so the list keeps whatever order the server returns.
            DTCreate("SELECT * FROM Sandi_Neraca", dtSandi)
            With cboSandi
                .DataSource = dtSandi
                ' The first column is the value and the second is the shown name. The binding
                ' follows the table's column order rather than column names.
                .ValueMember = dtSandi.Columns(0).ColumnName
                .DisplayMember = dtSandi.Columns(1).ColumnName
            End With
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Sub GET_CODE()
        If DG.CurrentRow Is Nothing Then Exit Sub
        txtKodeAkun.Text = DG.CurrentRow.Cells("KodeAkun").Value.ToString
        txtNamaAkun.Text = DG.CurrentRow.Cells("NamaAkun").Value.ToString
        ' The code is matched as text, so an account without a code leaves the list unselected.
        cboSandi.SelectedValue = DG.CurrentRow.Cells("Sandi").Value.ToString
        cboSandi.Select()
    End Sub

    Private Sub Sandi_Neraca_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = My.Settings.FormColour
        ' The code list is bound before the accounts, so it is ready before any row can be picked.
        Get_Sandi()
        Get_Akun()
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' Nothing is saved until GET_CODE has filled in the account and a code is selected.
        If txtKodeAkun.Text = "" Or cboSandi.SelectedValue Is Nothing Then Exit Sub
        Try
            Dim cmd As New SqlCommand
            With cmd
                .Connection = CONN.Open
                ' Sandi_RL writes the same Sandi column, so an account flagged both NR and LR
                ' keeps whichever code was saved last.
                .CommandText = "UPDATE Akun_Daftar SET Sandi=@Sandi WHERE KodeAkun=@KodeAkun"
                .Parameters.AddWithValue("@Sandi", cboSandi.SelectedValue)
                .Parameters.AddWithValue("@KodeAkun", txtKodeAkun.Text)
                .ExecuteNonQuery()
            End With
            CONN.Close()
            LOG("Edit", "Sandi Neraca", txtKodeAkun.Text, 0, cboSandi.Text)
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        ' The grid reloads even after a failed update. The fields are then cleared, so another
        ' save needs a fresh pick.
        Get_Akun()
        txtKodeAkun.Text = ""
        txtNamaAkun.Text = ""
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    Private Sub DG_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        GET_CODE()
    End Sub

    Private Sub DG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        ' Handling Enter stops the grid from moving down a row before GET_CODE reads the current
        ' one.
        If e.KeyCode = Keys.Enter Then e.Handled = True : GET_CODE()
    End Sub
End Class
