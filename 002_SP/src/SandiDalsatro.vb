Imports System.Data.SqlClient

''' <summary>
''' Activity report setup: sets the activity-report code (Akun_Daftar.SandiDalsatro) of each account, picked from Sandi_Dalsatro (KodeAkun, Nama); new codes are added with SandiDalsatroAdd.
''' </summary>
Public Class SandiDalsatro
    ''' <summary>
    ''' Holds the accounts shown in DG. Get_Akun replaces it with a new table on each call, so a
    ''' refresh never mixes old rows with new ones.
    ''' </summary>
    Dim dtAkun As New DataTable
    Dim dtSandi As New DataTable

    ''' <summary>
    ''' This is public so other forms can refresh the grid. If DTCreate throws, the error is shown
    ''' with this method's name and DG keeps its previous table.
    ''' </summary>
    Public Sub Get_Akun()
        Try
            dtAkun = New DataTable
            DTCreate("SELECT KodeAkun, NamaAkun, SandiDalsatro FROM Akun_Daftar ORDER BY KodeAkun", dtAkun)
            DG.DataSource = dtAkun
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Public Sub Get_Dalsatro()
        Try
            dtSandi = New DataTable
            DTCreate("SELECT KodeAkun, Nama FROM Sandi_Dalsatro ORDER BY KodeAkun", dtSandi)
            With cboSandi
                .DataSource = dtSandi
                ' The code, not the name, is the value. SelectedValue is therefore what gets
                ' written into Akun_Daftar.SandiDalsatro and what GET_CODE matches against.
                .ValueMember = "KodeAkun"
                .DisplayMember = "Nama"
            End With
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Sub GET_CODE()
        ' This runs on a double-click or on Enter. With no current row there is nothing to copy.
        If DG.CurrentRow Is Nothing Then Exit Sub
        txtKodeAkun.Text = DG.CurrentRow.Cells("KodeAkun").Value.ToString
        txtNamaAkun.Text = DG.CurrentRow.Cells("NamaAkun").Value.ToString
        ' The code is matched as text, so an account without a code leaves the list unselected.
        cboSandi.SelectedValue = DG.CurrentRow.Cells("SandiDalsatro").Value.ToString
        cboSandi.Select()
    End Sub

    Private Sub SandiDalsatro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = My.Settings.FormColour
        ' The code list is bound before the accounts, so it is ready before any account can be
        ' picked.
        Get_Dalsatro()
        Get_Akun()
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' A save needs both an account picked through GET_CODE and a selected code. Otherwise the
        ' click does nothing.
        If txtKodeAkun.Text = "" Or cboSandi.SelectedValue Is Nothing Then Exit Sub
        Try
            Dim cmd As New SqlCommand
            With cmd
                .Connection = CONN.Open
                .CommandText = "UPDATE Akun_Daftar SET SandiDalsatro=@SandiDalsatro WHERE KodeAkun=@KodeAkun"
                .Parameters.AddWithValue("@SandiDalsatro", cboSandi.SelectedValue)
                .Parameters.AddWithValue("@KodeAkun", txtKodeAkun.Text)
                .ExecuteNonQuery()
            End With
            CONN.Close()
            ' The log records the code's displayed name, not its value.
            LOG("Edit", "Sandi Laporan Kegiatan", txtKodeAkun.Text, 0, cboSandi.Text)
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        ' This runs even if the update failed, so the grid shows what the table holds. Clearing
        ' the fields means the next save needs a new pick.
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
        ' Marking Enter as handled keeps the grid from moving down a row first. Both statements
        ' belong to the single-line If.
        If e.KeyCode = Keys.Enter Then e.Handled = True : GET_CODE()
    End Sub

    Private Sub btnTambah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTambah.Click
        ' SandiDalsatroAdd saves the new code and refreshes both lists here.
        With SandiDalsatroAdd
            ' In Basic mode the form opens as its own window instead of inside the main window.
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
End Class
