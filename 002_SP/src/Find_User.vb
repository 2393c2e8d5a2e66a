Imports System.Data.SqlClient

''' <summary>
''' Picker over the program users (table Users); the Users_Web twin is Find_User_Web.
''' </summary>
Public Class Find_User
    ''' <summary>
    ''' The caller sets Status before showing the form. GET_KODE compares it with one fixed text to
    ''' decide where the chosen user goes.
    ''' </summary>
    Public Status As String
    Private CariText As String = ""
    Private strSQLFind As String

    Sub SELECT_User()
        Try
            Dim cmd As New SqlCommand(strSQLFind, CONN.Open)
            cmd.Parameters.AddWithValue("@Cari", CariText)
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
            ' The connection is closed on both the success and the error path, so the next
            ' keystroke's search can open it again.
            CONN.Close()
            DG.DataSource = dt
            ' These widths assume the query returns User_ID first and UserName second. Every query
            ' set in this form selects those two columns in that order.
            DG.Columns(0).Width = 100
            DG.Columns(1).Width = 330
        Catch ex As Exception
            MsgBox("Program error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    Sub GET_KODE()
        ' Status must be set before showing; any other value does nothing.
        If Status = "Pinjaman User" Then
            ' Column 0 of the current row is the User_ID. It goes into the per-user loan form's
            ' text box, and that form's CEK_User then acts on it.
            PB_Angsuran_Per_User.txtUserID.Text = DG.Item(0, DG.CurrentRow.Index).Value()
            PB_Angsuran_Per_User.CEK_User()
            Me.Close()
        End If
    End Sub

    Private Sub Find_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        txtCariNama.Select()
        strSQLFind = "Select User_ID, UserName From Users Order By User_ID"
        SELECT_User()
    End Sub

    Sub DG_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        ' The RowCount check keeps GET_KODE from reading CurrentRow when a search has matched
        ' nothing.
        If DG.RowCount > 0 Then GET_KODE()
    End Sub

    Private Sub DG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        If DG.RowCount > 0 And e.KeyCode = Keys.Enter Then GET_KODE()
    End Sub

    Private Sub txtCari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCariNama.KeyDown, txtCariKode.KeyDown
        ' Enter or Down moves focus to the grid so a row can be picked with the keyboard. Escape
        ' or End closes the form without choosing.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then DG.Focus()
        If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.End Then Me.Close()
    End Sub

    Private Sub txtCariNama_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCariNama.TextChanged
        strSQLFind = "Select User_ID, UserName From Users Where UserName Like @Cari Order By User_ID"
        ' The text is wrapped in wildcards, so typing "ad" searches "%ad%" and matches any name
        ' containing it. Clearing the box gives "%%", which lists every user.
        CariText = "%" & txtCariNama.Text & "%"
        SELECT_User()
    End Sub

    Private Sub txtCariKode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCariKode.TextChanged
        ' Each search box replaces the whole query, so the name and code filters never combine;
        ' the last box typed in wins.
        strSQLFind = "Select User_ID, UserName From Users Where User_ID Like @Cari Order By User_ID"
        CariText = "%" & txtCariKode.Text & "%"
        SELECT_User()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
