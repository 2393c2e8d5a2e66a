' Shows the Users_Web table in a grid for picking a user, and returns the chosen user's ID to the
' form that opened this one. On load and on each keystroke in either search box, the SQL text and
' the @Cari value are rebuilt. Then SELECT_User fills the table, DG_User binds the grid and
' FORMAT_DG styles it. A double-click, or Enter in the grid, runs GET_KODE, which passes the first
' cell of the current row to the caller selected by Status.
Imports System.Data.SqlClient

Public Class Find_User_Web
    Public Status As String
    Private CariText As String = ""
#Region "Data Grid User"
    Sub SELECT_User()
        Try
            cmdUser = New SqlCommand
            cmdUser.Connection = CONN.Open
            cmdUser.CommandType = CommandType.Text
            cmdUser.CommandText = strSQLUser
            cmdUser.Parameters.AddWithValue("@Cari", CariText)
            daUser = New SqlDataAdapter(cmdUser)
            ' Clearing first makes each Fill replace the rows of the last search instead of adding
            ' to them.
            dsUser.Clear()
            daUser.Fill(dsUser, "MDT_User")
            CONN.Close()
            dtUser = dsUser.Tables("MDT_User")
        Catch ex As Exception
            MsgBox("Program error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    Sub DG_User()
        With DG
            .DataSource = dsUser.DefaultViewManager
            .DataMember = "MDT_User"
        End With
    End Sub

    Sub FORMAT_DG()
        With DG
            .AllowUserToAddRows = False
            ' These column indexes assume the query returns at least three columns, since the grid
            ' shows them in table order; the third is hidden.
            .Columns(0).Width = 60
            .Columns(1).Width = 330
            .Columns(2).Visible = False

        End With
    End Sub

    Sub GET_KODE()
        ' The caller must set Status to one of these three exact strings before the form runs.
        ' With any other value nothing is written and the form stays open. Each branch puts the ID
        ' into the caller's text box, then has that form run its own CEK_User.
        If Status = "Input User" Then
            Users_Web.txtUserID.Text = DG.Item(0, DG.CurrentRow.Index).Value()
            Users_Web.CEK_User()
            Me.Close()
        ElseIf Status = "Pinjaman User" Then
            PB_Angsuran_Per_User.txtUserID.Text = DG.Item(0, DG.CurrentRow.Index).Value()
            PB_Angsuran_Per_User.CEK_User()
            Me.Close()
        ElseIf Status = "Tabungan User" Then
            TBS_Transaksi_Per_User.txtUserID.Text = DG.Item(0, DG.CurrentRow.Index).Value()
            TBS_Transaksi_Per_User.CEK_User()
            Me.Close()
        End If
    End Sub
#End Region

    Private Sub Find_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour

        txtCariNama.Select()
        ' On opening, the list is unfiltered and sorted by user ID.
        strSQLUser = "Select * From Users_Web Order By User_ID"
        SELECT_User()
        DG_User()
        FORMAT_DG()
    End Sub

    Sub DG_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        If DG.RowCount > 0 Then
            GET_KODE()
        End If
    End Sub

    Private Sub txtCariNama_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCariNama.KeyDown
        ' Enter or Down only moves focus to the grid, where Enter then picks the row; Escape or
        ' End closes the form without choosing.
        If e.KeyCode = Keys.Enter Then
            DG.Focus()
        End If

        If e.KeyCode = Keys.Down Then
            DG.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

        If e.KeyCode = Keys.End Then
            Me.Close()
        End If
    End Sub

    Private Sub txtCariNama_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCariNama.TextChanged
        strSQLUser = "Select * From Users_Web Where UserName Like @Cari Order By User_ID"
        ' Typing "an" gives "%an%", so any UserName containing "an" matches. An empty box gives
        ' "%%", which again lists every user with a non-null name.
        CariText = "%" & txtCariNama.Text & "%"
        SELECT_User()
        DG_User()
        FORMAT_DG()
    End Sub

    Private Sub DG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        If DG.RowCount > 0 Then
            If e.KeyCode = Keys.Enter Then
                GET_KODE()
            End If
        End If
    End Sub

    Private Sub txtCariKode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCariKode.KeyDown
        If e.KeyCode = Keys.Enter Then
            DG.Focus()
        End If

        If e.KeyCode = Keys.Down Then
            DG.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

        If e.KeyCode = Keys.End Then
            Me.Close()
        End If
    End Sub

    Private Sub txtCariKode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCariKode.TextChanged
        ' Each box sets its own query, so only the box edited last filters the list, and the other
        ' box's text is ignored.
        strSQLUser = "Select * From Users_Web Where User_ID Like @Cari Order By User_ID"
        CariText = "%" & txtCariKode.Text & "%"
        SELECT_User()
        DG_User()
        FORMAT_DG()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
