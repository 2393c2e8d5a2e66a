' Keeps the list of credit allocations in table Piutang_B_Alokasi, keyed by its Alokasi column,
' with a grid for browsing and one text box for input. SELECT_PB_Alokasi fills a dataset and
' DG_PB_Alokasi binds the grid to it. Both are called again after each insert or delete so the
' grid matches the table. Choosing a row copies its first cell into txtAlokasi. Saving and
' deleting use only that box's text and write a line to the activity log through LOG.
Imports System.Data
Imports System.Data.SqlClient
Public Class PB_Alokasi
    Dim cmdPB_Alokasi As SqlCommand
    Dim daPB_Alokasi As SqlDataAdapter
    Dim dsPB_Alokasi As New DataSet
    Dim dtPB_Alokasi As New DataTable

    Sub SELECT_PB_Alokasi()
        Try
            cmdPB_Alokasi = New SqlCommand
            cmdPB_Alokasi.Connection = CONN.Open
            cmdPB_Alokasi.CommandType = CommandType.Text
            cmdPB_Alokasi.CommandText = "SELECT * FROM Piutang_B_Alokasi"
            daPB_Alokasi = New SqlDataAdapter(cmdPB_Alokasi)
            ' Clearing before Fill keeps a refresh from stacking a second copy of the table
            ' beneath the rows of the earlier load.
            dsPB_Alokasi.Clear()
            daPB_Alokasi.Fill(dsPB_Alokasi, "MDT_PB_Alokasi")
            CONN.Close()
            dtPB_Alokasi = dsPB_Alokasi.Tables("MDT_PB_Alokasi")
        Catch ex As Exception
            MsgBox("Program error" & ex.Message)
            ' The connection is closed here too, so a failed load does not leave CONN open.
            CONN.Close()
        End Try
    End Sub

    Sub DG_PB_Alokasi()
        With DG
            ' Called only after the fill, so the named table is there for DataMember to pick out.
            .DataSource = dsPB_Alokasi.DefaultViewManager
            ' Must match the table name used in SELECT_PB_Alokasi's Fill.
            .DataMember = "MDT_PB_Alokasi"
        End With
    End Sub

    Sub GET_CODE()
        ' With no current row nothing is copied and txtAlokasi stays as it is.
        If DG.CurrentRow Is Nothing Then Exit Sub
        ' Column 0 is taken as the allocation name, so it depends on the column order returned by
        ' SELECT *.
        txtAlokasi.Text = DG.Item(0, DG.CurrentRow.Index).Value
    End Sub

    Private Sub PB_Alokasi_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The box is focused before the grid is filled and bound.
        txtAlokasi.Select()
        SELECT_PB_Alokasi()
        DG_PB_Alokasi()
    End Sub

    Private Sub btnTutup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    Private Sub btnHapus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnHapus.Click
        Msg = MsgBox("Hapus Alokasi Kredit " & txtAlokasi.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel)
        ' Yes is the only answer that deletes; No and Cancel return without touching the table.
        If Msg = vbNo Then Exit Sub
        If Msg = vbCancel Then Exit Sub

        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            ' Deletes each row whose Alokasi exactly matches the box text.
            .CommandText = "DELETE FROM Piutang_B_Alokasi WHERE Alokasi=@Alokasi"
            .Parameters.AddWithValue("@Alokasi", txtAlokasi.Text)
            .ExecuteNonQuery()
        End With
        ' Logged with the allocation name as reference, amount 0 and no note.
        LOG("Delete", "Alokasi Kredit", txtAlokasi.Text, 0, "")

        ' Refresh the grid so the removed row disappears, then clear the box.
        SELECT_PB_Alokasi()
        DG_PB_Alokasi()

        txtAlokasi.Text = ""
    End Sub

    Private Sub btnBatal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBatal.Click
        txtAlokasi.Text = ""
    End Sub

    Private Sub btnSimpan_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSimpan.Click
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            ' If the typed allocation already exists, the save ends with a message and no insert
            ' is made.
            .CommandText = "SELECT * FROM Piutang_B_Alokasi WHERE Alokasi=@Alokasi"
            .Parameters.AddWithValue("@Alokasi", txtAlokasi.Text)
            ' An exception from this check is caught and ignored, and control falls through to the
            ' insert.
            Try
                Reader = CMD.ExecuteReader
                If Reader.Read Then
                    MsgBox("Alokasi Sudah Ada. Masukkan Alokasi Lain", MsgBoxStyle.Critical) : Exit Sub
                End If
            Catch ex As Exception
            End Try
        End With

        Dim CMD2 As New SqlCommand
        With CMD2
            .Connection = CONN.Open
            ' Writes only the Alokasi column; the insert is then logged, the grid reloaded and the
            ' box emptied.
            .CommandText = "INSERT INTO Piutang_B_Alokasi (Alokasi) VALUES(@Alokasi)"
            .Parameters.AddWithValue("@Alokasi", txtAlokasi.Text)
            .ExecuteNonQuery()
        End With
        LOG("Insert", "Alokasi Kredit", txtAlokasi.Text, 0, "")

        SELECT_PB_Alokasi()
        DG_PB_Alokasi()

        txtAlokasi.Text = ""
    End Sub

    Private Sub DG_CellDoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        GET_CODE()
    End Sub

    Private Sub DG_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        ' Delete first copies the selected row into txtAlokasi, so the delete acts on that row.
        If eventArgs.KeyCode = Keys.Enter Then GET_CODE() Else If eventArgs.KeyCode = Keys.Delete Then GET_CODE() : btnHapus.PerformClick()
    End Sub

    Private Sub txtAlokasi_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtAlokasi.KeyDown
        ' Pressing Enter moves focus to the save button, and a second Enter then clicks it.
        If eventArgs.KeyCode = Keys.Enter Then btnSimpan.Focus()
    End Sub

End Class
