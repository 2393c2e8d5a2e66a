' Maintains the list of time-deposit types in table CALDATRO_Jenis, keyed by its Jenis column,
' through a grid and one text box. SELECT_CALDATRO_Jenis loads the table into a dataset and
' DG_CALDATRO_Jenis binds the grid to it. Both run again after every save or delete, so the grid
' shows the new state. Picking a row by double-click, Enter or Delete copies its first cell into
' txtJenis. The save and delete buttons act only on whatever txtJenis then holds, and each change
' is recorded through LOG.
Imports System.Data
Imports System.Data.SqlClient
Public Class CALDATRO_Jenis
    Dim cmdCALDATRO_Jenis As SqlCommand
    Dim daCALDATRO_Jenis As SqlDataAdapter
    Dim dsCALDATRO_Jenis As New DataSet
    Dim dtCALDATRO_Jenis As New DataTable

    Sub SELECT_CALDATRO_Jenis()
        Try
            cmdCALDATRO_Jenis = New SqlCommand
            cmdCALDATRO_Jenis.Connection = CONN.Open
            cmdCALDATRO_Jenis.CommandType = CommandType.Text
            cmdCALDATRO_Jenis.CommandText = "SELECT * FROM CALDATRO_Jenis"
            daCALDATRO_Jenis = New SqlDataAdapter(cmdCALDATRO_Jenis)
            ' Fill adds to rows already in the dataset, so without this clear every refresh after
            ' a save or delete would append the whole table again under the old rows.
            dsCALDATRO_Jenis.Clear()
            daCALDATRO_Jenis.Fill(dsCALDATRO_Jenis, "MDT_CALDATRO_Jenis")
            CONN.Close()
            dtCALDATRO_Jenis = dsCALDATRO_Jenis.Tables("MDT_CALDATRO_Jenis")
        Catch ex As Exception
            MsgBox("Program error" & ex.Message)
            ' CONN is closed on the failure path as well as after a successful fill, so an error
            ' here does not leave it open.
            CONN.Close()
        End Try
    End Sub

    Sub DG_CALDATRO_Jenis()
        With DG
            ' This runs after the fill, so the named table already exists in the dataset when
            ' DataMember selects it.
            .DataSource = dsCALDATRO_Jenis.DefaultViewManager
            ' Must match the table name used in SELECT_CALDATRO_Jenis's Fill.
            .DataMember = "MDT_CALDATRO_Jenis"
        End With
    End Sub

    Sub GET_CODE()
        ' On an empty grid there is no current row; txtJenis then keeps its text unchanged.
        If DG.CurrentRow Is Nothing Then Exit Sub
        ' Column 0 is taken as the type name, so it depends on the column order returned by
        ' SELECT *.
        txtJenis.Text = DG.Item(0, DG.CurrentRow.Index).Value
    End Sub

    Private Sub CALDATRO_Jenis_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The box gets focus first, then the table is loaded and bound, in that order.
        txtJenis.Select()
        SELECT_CALDATRO_Jenis()
        DG_CALDATRO_Jenis()
    End Sub

    Private Sub btnTutup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    Private Sub btnHapus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnHapus.Click
        Msg = MsgBox("Hapus Jenis Tabungan Berjangka " & txtJenis.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel)
        ' Only a Yes answer goes on to delete; No and Cancel both leave with nothing changed.
        If Msg = vbNo Then Exit Sub
        If Msg = vbCancel Then Exit Sub

        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            ' Removes every row whose Jenis equals the typed text exactly, so the box must hold
            ' the name as stored.
            .CommandText = "DELETE FROM CALDATRO_Jenis WHERE Jenis=@Jenis"
            .Parameters.AddWithValue("@Jenis", txtJenis.Text)
            .ExecuteNonQuery()
        End With
        ' The log entry uses the name as its reference, with amount 0 and an empty note.
        LOG("Delete", "Jenis Tabungan Berjangka", txtJenis.Text, 0, "")

        ' Reload and rebind so the deleted row leaves the grid, then empty the box for the next
        ' entry.
        SELECT_CALDATRO_Jenis()
        DG_CALDATRO_Jenis()

        txtJenis.Text = ""
    End Sub

    Private Sub btnBatal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBatal.Click
        txtJenis.Text = ""
    End Sub

    Private Sub btnSimpan_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSimpan.Click
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            ' A row with the same Jenis stops the save with a message before anything is inserted.
            .CommandText = "SELECT * FROM CALDATRO_Jenis WHERE Jenis=@Jenis"
            .Parameters.AddWithValue("@Jenis", txtJenis.Text)
            ' If the lookup itself throws, the error is dropped here and the insert below still
            ' runs.
            Try
                Reader = CMD.ExecuteReader
                If Reader.Read Then
                    MsgBox("Jenis Sudah Ada. Masukkan Jenis Lain", MsgBoxStyle.Critical) : Exit Sub
                End If
            Catch ex As Exception
            End Try
        End With

        Dim CMD2 As New SqlCommand
        With CMD2
            .Connection = CONN.Open
            ' Only the Jenis column is written; afterwards the insert is logged, the grid reloads
            ' and the box clears.
            .CommandText = "INSERT INTO CALDATRO_Jenis (Jenis) VALUES(@Jenis)"
            .Parameters.AddWithValue("@Jenis", txtJenis.Text)
            .ExecuteNonQuery()
        End With
        LOG("Insert", "Jenis Tabungan Berjangka", txtJenis.Text, 0, "")

        SELECT_CALDATRO_Jenis()
        DG_CALDATRO_Jenis()

        txtJenis.Text = ""
    End Sub

    Private Sub DG_CellDoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        GET_CODE()
    End Sub

    Private Sub DG_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        ' Delete first copies the selected row into txtJenis, so the delete acts on that row.
        If eventArgs.KeyCode = Keys.Enter Then GET_CODE() Else If eventArgs.KeyCode = Keys.Delete Then GET_CODE() : btnHapus.PerformClick()
    End Sub

    Private Sub txtJenis_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtJenis.KeyDown
        ' Enter moves focus to the save button, so a second Enter presses it.
        If eventArgs.KeyCode = Keys.Enter Then btnSimpan.Focus()
    End Sub

End Class
