' Maintains a one-column list of credit groups stored in table Piutang_B_Kelompok. Save and delete
' share a path: a parameterized SQL command on the text box value, a LOG entry, a reload into the
' shared DataSet under the table name "MDT_PB_Kelompok", a grid rebind, and a cleared text box.
' The grid feeds the text box, and the Delete key routes through the delete button.
' SELECT_PB_Kelompok must run before DG_PB_Kelompok, because the binding names the table that the
' fill creates.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class PB_Kelompok
    Dim cmdPB_Kelompok As SqlCommand
    Dim daPB_Kelompok As SqlDataAdapter
    ''' <summary>
    ''' One DataSet is kept for the form's lifetime and refilled on every reload.
    ''' </summary>
    Dim dsPB_Kelompok As New DataSet
    Dim dtPB_Kelompok As New DataTable

    Sub SELECT_PB_Kelompok()
        Try
            cmdPB_Kelompok = New SqlCommand
            cmdPB_Kelompok.Connection = CONN.Open
            cmdPB_Kelompok.CommandType = CommandType.Text
            cmdPB_Kelompok.CommandText = "SELECT * FROM Piutang_B_Kelompok"
            daPB_Kelompok = New SqlDataAdapter(cmdPB_Kelompok)
            ' Clearing first makes each fill replace the rows instead of appending duplicates.
            dsPB_Kelompok.Clear()
            daPB_Kelompok.Fill(dsPB_Kelompok, "MDT_PB_Kelompok")
            CONN.Close()
            dtPB_Kelompok = dsPB_Kelompok.Tables("MDT_PB_Kelompok")
        Catch ex As Exception
            MsgBox("Program error" & ex.Message)
            CONN.Close()
        End Try
    End Sub

    Sub DG_PB_Kelompok()
        With DG
            ' The grid binds through the view manager, so DataMember must match the table name
            ' given to Fill.
            .DataSource = dsPB_Kelompok.DefaultViewManager
            .DataMember = "MDT_PB_Kelompok"
        End With
    End Sub

    Sub GET_CODE()
        ' An empty grid has no current row, and reading its Index would throw.
        If DG.CurrentRow Is Nothing Then Exit Sub
        ' Column 0 is taken as the group key.
        txtKelompok.Text = DG.Item(0, DG.CurrentRow.Index).Value
    End Sub

    Private Sub PB_Kelompok_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        txtKelompok.Select()
        SELECT_PB_Kelompok()
        DG_PB_Kelompok()
    End Sub

    Private Sub btnTutup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    Private Sub btnHapus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnHapus.Click
        Msg = MsgBox("Hapus Kelompok Kredit " & txtKelompok.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel)
        ' Only No or Cancel stop the delete; any other answer goes ahead.
        If Msg = vbNo Then Exit Sub
        If Msg = vbCancel Then Exit Sub

        Dim CMD As New SqlCommand
        Try
            With CMD
                .Connection = CONN.Open
                ' Matches rows exactly on the text box value; an unmatched value deletes nothing,
                ' but the delete is still logged below.
                .CommandText = "DELETE FROM Piutang_B_Kelompok WHERE Kelompok=@Kelompok"
                .Parameters.AddWithValue("@Kelompok", txtKelompok.Text)
                .ExecuteNonQuery()
            End With
        Catch ex As Exception
            MsgBox("Program error" & ex.Message)
            CONN.Close()
            Exit Sub
        End Try
        ' Reached only when the delete did not throw.
        LOG("Delete", "Kelompok Kredit", txtKelompok.Text, 0, "")

        SELECT_PB_Kelompok()
        DG_PB_Kelompok()

        txtKelompok.Text = ""
    End Sub

    Private Sub btnBatal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBatal.Click
        txtKelompok.Text = ""
    End Sub

    Private Sub btnSimpan_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSimpan.Click
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM Piutang_B_Kelompok WHERE Kelompok=@Kelompok"
            .Parameters.AddWithValue("@Kelompok", txtKelompok.Text)
            Try
                ' If the reader returns any row, the group already exists and the insert is
                ' skipped.
                Reader = CMD.ExecuteReader
                If Reader.Read Then
                    MsgBox("Kelompok Sudah Ada. Masukkan Kelompok Lain", MsgBoxStyle.Critical) : Exit Sub
                End If
            Catch ex As Exception
            End Try
        End With

        Dim CMD2 As New SqlCommand
        With CMD2
            .Connection = CONN.Open
            .CommandText = "INSERT INTO Piutang_B_Kelompok VALUES(@Kelompok)"
            .Parameters.AddWithValue("@Kelompok", txtKelompok.Text)
            .ExecuteNonQuery()
        End With
        LOG("Insert", "Kelompok Kredit", txtKelompok.Text, 0, "")

        SELECT_PB_Kelompok()
        DG_PB_Kelompok()

        txtKelompok.Text = ""
    End Sub

    Private Sub DG_CellDoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        GET_CODE()
    End Sub

    Private Sub DG_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        ' Delete copies the selected group into the text box first, so the confirmation and delete
        ' act on that row.
        If eventArgs.KeyCode = Keys.Enter Then GET_CODE() Else If eventArgs.KeyCode = Keys.Delete Then GET_CODE() : btnHapus.PerformClick()
    End Sub

    Private Sub txtKelompok_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtKelompok.KeyDown
        ' Moving focus to the save button lets a second Enter press save the group.
        If eventArgs.KeyCode = Keys.Enter Then btnSimpan.Focus()
    End Sub

End Class
