' Maintains the TBS_Jenis table through a grid and a set of text boxes. On load, and after every
' save or delete, it refills one shared DataSet and rebinds the grid. Picking a grid row copies
' its five values into the text boxes. Saving first looks up the Jenis value to choose between
' UPDATE and INSERT, then hands that statement to UPDATE_Jenis through a form-level field.
' UPDATE_Jenis can also push the same values to TBS_Nasabah rows that share the Jenis.
Imports System.Data.SqlClient

Public Class TBS_Jenis
    Dim strSQLTBS_Jenis As String
    Dim cmdTBS_Jenis As SqlCommand
    Dim daTBS_Jenis As SqlDataAdapter
    Dim drTBS_Jenis As SqlDataReader
    ''' <summary>
    ''' The same DataSet is reused for every reload, so SELECT_TBS_Jenis clears it before each fill.
    ''' </summary>
    Dim dsTBS_Jenis As New DataSet
    Dim dtTBS_Jenis As New DataTable
    Dim dvTBS_Jenis As DataView
    ''' <summary>
    ''' Set by btnSimpan_Click and read by UPDATE_Jenis, so UPDATE_Jenis depends on it being
    ''' assigned first.
    ''' </summary>
    Dim strSQLUpdateJenis As String
    Sub SELECT_TBS_Jenis()
        Try
            cmdTBS_Jenis = New SqlCommand
            cmdTBS_Jenis.Connection = CONN.Open
            cmdTBS_Jenis.CommandType = CommandType.Text
            cmdTBS_Jenis.CommandText = "SELECT * FROM TBS_Jenis"
            daTBS_Jenis = New SqlDataAdapter(cmdTBS_Jenis)
            ' Without Clear, rows from the earlier load would stay in the table next to the newly
            ' fetched ones.
            dsTBS_Jenis.Clear()
            daTBS_Jenis.Fill(dsTBS_Jenis, "MDT_TBS_Jenis")
            CONN.Close()
            dtTBS_Jenis = dsTBS_Jenis.Tables("MDT_TBS_Jenis")
        Catch ex As Exception
            MsgBox("Program error" & ex.Message)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Binds to the table that SELECT_TBS_Jenis fills, so it must run after that. Each named column
    ''' must exist in the query result. As an example, Pengendapan 1234567 shows as 1,234,567, and
    ''' Suku_Bunga 5.5 shows as 5.50.
    ''' </summary>
    Sub DG_TBS_Jenis()
        With DG
            .DataSource = (dsTBS_Jenis.DefaultViewManager)
            .DataMember = "MDT_TBS_Jenis"
            .Columns("Jenis").Width = 120
            With .Columns("Pengendapan")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Suku_Bunga")
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns("Saldo_Min_Bunga")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Administrasi")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
        End With
    End Sub

    ''' <summary>
    ''' Reads the grid by column index, so indexes 0 to 4 must follow the table's column order:
    ''' Jenis, Pengendapan, Suku_Bunga, Saldo_Min_Bunga, Administrasi.
    ''' </summary>
    Sub GET_CODE()
        ' If the grid has no current row, nothing is copied.
        If DG.CurrentRow Is Nothing Then Exit Sub
        txtJenis.Text = DG(0, DG.CurrentRow.Index).Value
        txtPengendapan.Text = DG(1, DG.CurrentRow.Index).Value
        txtSuku_Bunga.Text = DG(2, DG.CurrentRow.Index).Value
        txtSaldo_Min_Bunga.Text = DG(3, DG.CurrentRow.Index).Value
        txtAdm.Text = DG(4, DG.CurrentRow.Index).Value
    End Sub

    Private Sub TBS_Jenis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        txtJenis.Select()
        ' The data is loaded before binding because DG_TBS_Jenis looks up columns by name.
        SELECT_TBS_Jenis()
        DG_TBS_Jenis()
    End Sub

    Private Sub btnTutup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    Private Sub btnHapus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHapus.Click
        Msg = MsgBox("Hapus Jenis Tabungan " & txtJenis.Text & "?", vbQuestion + vbYesNoCancel)
        ' Only Yes goes on to the delete. No and Cancel both leave without changes.
        If Msg = vbNo Then Exit Sub
        If Msg = vbCancel Then Exit Sub
        With New SqlCommand
            .Connection = CONN.Open
            .CommandText = "DELETE FROM TBS_Jenis WHERE Jenis=@Jenis"
            .Parameters.AddWithValue("@Jenis", txtJenis.Text)
            .ExecuteNonQuery()
        End With
        ' The log entry and the reload run whether or not a row matched the Jenis text.
        LOG("Delete", "Jenis Tabungan", txtJenis.Text, 0, "")
        SELECT_TBS_Jenis()
        DG_TBS_Jenis()
        txtJenis.Text = ""
    End Sub

    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        txtJenis.Text = ""
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        With New SqlCommand
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM TBS_Jenis WHERE Jenis=@Jenis"
            .Parameters.AddWithValue("@Jenis", txtJenis.Text)
            Reader = .ExecuteReader
            ' If a row with this Jenis exists, its four values are updated. Otherwise a new row is
            ' inserted. The INSERT lists no columns, so it relies on the same column order that
            ' GET_CODE uses.
            If Reader.Read Then
                strSQLUpdateJenis = "UPDATE TBS_Jenis SET Pengendapan=@Pengendapan" & _
                    ",Suku_Bunga=@Suku_Bunga" & _
                    ",Saldo_Min_Bunga=@Saldo_Min_Bunga" & _
                    ",Administrasi=@Administrasi" & _
                    " WHERE Jenis=@Jenis"
            Else
                strSQLUpdateJenis = "INSERT INTO TBS_Jenis VALUES(@Jenis,@Pengendapan" & _
                    ",@Suku_Bunga" & _
                    ",@Saldo_Min_Bunga" & _
                    ",@Administrasi)"
            End If
            ' A failure in UPDATE_Jenis, such as non-numeric text, is reported and ends the
            ' handler. The log, the reload and the clearing of fields are then skipped, so the
            ' typed values remain.
            Try
                UPDATE_Jenis()
            Catch ex As Exception
                MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
                Exit Sub
            End Try
        End With
        LOG("Edit/Insert", "Jenis Tabungan", txtJenis.Text, 0, "")
        SELECT_TBS_Jenis()
        DG_TBS_Jenis()
        txtJenis.Text = ""
        txtPengendapan.Text = ""
        txtSaldo_Min_Bunga.Text = ""
        txtSuku_Bunga.Text = ""
    End Sub

    ''' <summary>
    ''' Binds the same five parameters for either statement. The wait cursor and the connection
    ''' close sit in Finally, so they are restored even when an exception occurs.
    ''' </summary>
    Sub UPDATE_Jenis()
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Try
        With New SqlCommand
            .Connection = CONN.Open
            .CommandText = strSQLUpdateJenis
            .Parameters.AddWithValue("@Jenis", txtJenis.Text)
            ' Convert.ToDecimal throws on empty or non-numeric text before anything runs, so no
            ' partial write happens from bad input.
            .Parameters.AddWithValue("@Pengendapan", Convert.ToDecimal(txtPengendapan.Text))
            .Parameters.AddWithValue("@Suku_Bunga", Convert.ToDecimal(txtSuku_Bunga.Text))
            .Parameters.AddWithValue("@Saldo_Min_Bunga", Convert.ToDecimal(txtSaldo_Min_Bunga.Text))
            .Parameters.AddWithValue("@Administrasi", Convert.ToDecimal(txtAdm.Text))
            .ExecuteNonQuery()
            Msg = MsgBox("Simpan Sukses. Update Data Nasabah Dengan Jenis " & txtJenis.Text & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If Msg = vbYes Then
                ' Reuses the same command and its parameters, so each TBS_Nasabah row with this
                ' Jenis gets the saved values. Administrasi is written to its Potongan_Bulanan
                ' column.
                .CommandText = "UPDATE TBS_Nasabah SET Pengendapan=@Pengendapan" & _
                    ",Suku_Bunga=@Suku_Bunga" & _
                    ",Saldo_Min_Bunga=@Saldo_Min_Bunga" & _
                    ",Potongan_Bulanan=@Administrasi" & _
                    " WHERE Jenis=@Jenis"
                .ExecuteNonQuery()
            End If
        End With
        Finally
            Cursor = Cursors.Default
            CONN.Close()
        End Try
    End Sub

    Private Sub DG_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        GET_CODE()
    End Sub

    Private Sub DG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        If e.KeyCode = Keys.Return Then
            GET_CODE()
        ElseIf e.KeyCode = Keys.Delete Then
            ' Loads the selected row into the text boxes before calling the delete button, so the
            ' delete goes through the same confirmation and targets that row's Jenis.
            If DG.CurrentRow Is Nothing Then Exit Sub
            GET_CODE()
            btnHapus.PerformClick()
        End If
    End Sub

    Private Sub txtJenis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJenis.KeyDown
        If e.KeyCode = Keys.Enter Then btnSimpan.Focus()
    End Sub

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' An empty Jenis opens nothing. Otherwise the value is handed to TBS_BungaBertingkat,
        ' which is shown as a child of MDI_Parent.
        If txtJenis.Text = "" Then Exit Sub
        With TBS_BungaBertingkat
            .Jenis = txtJenis.Text
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
End Class
