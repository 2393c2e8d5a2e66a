Imports System.Data.SqlClient

Public Class PB_Sektor
    ''' <summary>
    ''' The command, adapter and DataSet live at form level. SELECT_PB_Sektor refills dsPB_Sektor in
    ''' place, and DG_PB_Sektor binds it by the table name "MDT_PB_Sektor", so both must use the
    ''' same name; every load, save and delete calls them in that order.
    ''' </summary>
    Dim cmdPB_Sektor As SqlCommand
    Dim daPB_Sektor As SqlDataAdapter
    Dim dsPB_Sektor As New DataSet

    Sub SELECT_PB_Sektor()
        Try
            cmdPB_Sektor = New SqlCommand
            cmdPB_Sektor.Connection = CONN.Open
            cmdPB_Sektor.CommandType = CommandType.Text
            cmdPB_Sektor.CommandText = "SELECT * FROM Piutang_B_Sektor"
            daPB_Sektor = New SqlDataAdapter(cmdPB_Sektor)
            ' Clear empties the table held from the last load before Fill, so a reload after a
            ' save does not add the old rows a second time.
            dsPB_Sektor.Clear()
            daPB_Sektor.Fill(dsPB_Sektor, "MDT_PB_Sektor")
            CONN.Close()
        Catch ex As Exception
            MsgBox("Program error" & ex.Message)
            CONN.Close()
        End Try
    End Sub

    Sub DG_PB_Sektor()
        With DG
            ' The binding goes through DefaultViewManager, with DataMember naming the table filled
            ' above.
            .DataSource = dsPB_Sektor.DefaultViewManager
            .DataMember = "MDT_PB_Sektor"
        End With
    End Sub

    Sub CLEAR_TEXT()
        txtKode.Text = ""
        txtSektor.Text = ""
    End Sub

    ' Cells are read by column name, so the order of SELECT * does not matter here.
    Sub GET_CODE()
        ' With no current row, as on an empty grid, the boxes keep whatever text they hold.
        If DG.CurrentRow Is Nothing Then Exit Sub
        txtKode.Text = DG.CurrentRow.Cells("Kode").Value.ToString
        txtSektor.Text = DG.CurrentRow.Cells("Sektor").Value.ToString
    End Sub

    Private Sub PB_Sektor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Focus starts in txtSektor, the field that decides between update and insert.
        txtSektor.Select()
        SELECT_PB_Sektor()
        DG_PB_Sektor()
    End Sub

    Private Sub btnTutup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    Private Sub btnHapus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHapus.Click
        ' Only Yes goes on. No and Cancel both leave with nothing deleted.
        Msg = MsgBox("Hapus Sektor Kredit " & txtSektor.Text & "?", vbQuestion + vbYesNoCancel)
        If Msg = vbNo Then Exit Sub
        If Msg = vbCancel Then Exit Sub
        With New SqlCommand
            .Connection = CONN.Open
            ' The match is on Sektor alone, so every row carrying the text in txtSektor goes,
            ' whatever its Kode.
            .CommandText = "DELETE FROM Piutang_B_Sektor WHERE [Sektor]=@Sektor"
            .Parameters.AddWithValue("@Sektor", txtSektor.Text)
            .ExecuteNonQuery()
        End With
        LOG("Delete", "Sektor Kredit", txtSektor.Text, 0, "")
        ' After the delete the list is reloaded and rebound, and the boxes are emptied.
        SELECT_PB_Sektor()
        DG_PB_Sektor()
        CLEAR_TEXT()
    End Sub

    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        CLEAR_TEXT()
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' An empty txtSektor ends the save before any query runs.
        If txtSektor.Text = "" Then Exit Sub
        Dim Ada As Boolean
        With New SqlCommand
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM Piutang_B_Sektor WHERE [Sektor]=@Sektor"
            .Parameters.AddWithValue("@Sektor", txtSektor.Text)
            Reader = .ExecuteReader
            ' Ada is True when at least one row already has this Sektor. The reader is closed
            ' before the next command runs, because a SqlConnection allows one open reader unless
            ' MARS is on.
            Ada = Reader.Read
            Reader.Close()
        End With
        With New SqlCommand
            .Connection = CONN.Open
            ' An existing Sektor is updated, a new one inserted, so Sektor stays the key.
            If Ada Then
                .CommandText = "UPDATE Piutang_B_Sektor SET [Kode]=@Kode WHERE [Sektor]=@Sektor"
            Else
                .CommandText = "INSERT INTO Piutang_B_Sektor ([Kode],[Sektor]) VALUES(@Kode,@Sektor)"
            End If
            ' Both parameters are added whichever statement was chosen, as each statement uses
            ' both.
            .Parameters.AddWithValue("@Kode", txtKode.Text)
            .Parameters.AddWithValue("@Sektor", txtSektor.Text)
            .ExecuteNonQuery()
        End With
        ' The log entry reads "Edit/Insert" whichever branch ran, with the Sektor text as its key.
        LOG("Edit/Insert", "Sektor Kredit", txtSektor.Text, 0, "")
        SELECT_PB_Sektor()
        DG_PB_Sektor()
        CLEAR_TEXT()
    End Sub

    Private Sub DG_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        GET_CODE()
    End Sub

    Private Sub DG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        ' Return loads the current row into the boxes. Saving it then changes only the Kode of
        ' that Sektor, since Sektor picks the row.
        If e.KeyCode = Keys.Return Then
            GET_CODE()
        ElseIf e.KeyCode = Keys.Delete Then
            ' Loads the row first so that the delete uses this row's Sektor.
            GET_CODE()
            btnHapus.PerformClick()
        End If
    End Sub

    Private Sub txtKode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKode.KeyDown
        ' Enter moves from txtKode to txtSektor and then to btnSimpan. A further Enter on the
        ' focused button presses it, so a row can be typed and saved from the keyboard.
        If e.KeyCode = Keys.Enter Then txtSektor.Select()
    End Sub

    Private Sub txtSektor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSektor.KeyDown
        If e.KeyCode = Keys.Enter Then btnSimpan.Focus()
    End Sub
End Class
