Imports System.Data.SqlClient

Public Class BS_Sampah
    ''' <summary>
    ''' Kept as fields so that each reload refills the same DataSet that DG is bound to.
    ''' </summary>
    Dim cmdBS_Sampah As SqlCommand
    Dim daBS_Sampah As SqlDataAdapter
    Dim dsBS_Sampah As New DataSet

    Sub SELECT_BS_Sampah()
        Try
            cmdBS_Sampah = New SqlCommand
            cmdBS_Sampah.Connection = CONN.Open
            cmdBS_Sampah.CommandType = CommandType.Text
            cmdBS_Sampah.CommandText = "SELECT * FROM BS_Sampah"
            daBS_Sampah = New SqlDataAdapter(cmdBS_Sampah)
            ' Clear empties the table first, so Fill replaces the rows instead of appending
            ' duplicates.
            dsBS_Sampah.Clear()
            ' The table name "MDT_BS_Sampah" must match the DataMember set in DG_BS_Sampah.
            daBS_Sampah.Fill(dsBS_Sampah, "MDT_BS_Sampah")
            CONN.Close()
        Catch ex As Exception
            MsgBox("Program error" & ex.Message)
            CONN.Close()
        End Try
    End Sub

    Sub DG_BS_Sampah()
        With DG
            ' Bound through the DataSet's view manager with DataMember naming the table, so the
            ' grid shows "MDT_BS_Sampah".
            .DataSource = dsBS_Sampah.DefaultViewManager
            .DataMember = "MDT_BS_Sampah"
            With .Columns("H_Beli")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
        End With
    End Sub

    Sub CLEAR_TEXT()
        txtKode.Text = ""
        txtNama.Text = ""
        txtH_Beli.Text = ""
        txtSatuan.Text = ""
    End Sub

    ' Cells are read by column name, so the order of SELECT * does not matter here.
    Sub GET_CODE()
        If DG.CurrentRow Is Nothing Then Exit Sub
        txtKode.Text = DG.CurrentRow.Cells("Kode").Value.ToString
        txtNama.Text = DG.CurrentRow.Cells("Nama").Value.ToString
        ' H_Beli is shown grouped, e.g. "12,500". Convert.ToDecimal in btnSimpan_Click accepts
        ' that form back.
        txtH_Beli.Text = Format(DG.CurrentRow.Cells("H_Beli").Value, "###,##0")
        txtSatuan.Text = DG.CurrentRow.Cells("Satuan").Value.ToString
    End Sub

    Private Sub BS_Sampah_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        txtKode.Select()
        ' Data is loaded before binding, because DG_BS_Sampah styles the H_Beli column that only
        ' exists once the table is filled.
        SELECT_BS_Sampah()
        DG_BS_Sampah()
    End Sub

    Private Sub btnTutup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    Private Sub btnHapus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHapus.Click
        ' Only Yes goes on to delete. No and Cancel both leave the record.
        Msg = MsgBox("Hapus Sampah " & txtKode.Text & "?", vbQuestion + vbYesNoCancel)
        If Msg = vbNo Then Exit Sub
        If Msg = vbCancel Then Exit Sub
        With New SqlCommand
            .Connection = CONN.Open
            .CommandText = "DELETE FROM BS_Sampah WHERE [Kode]=@Kode"
            .Parameters.AddWithValue("@Kode", txtKode.Text)
            .ExecuteNonQuery()
        End With
        ' No amount applies to a master record, so 0 is logged.
        LOG("Delete", "Master Sampah", txtKode.Text, 0, "")
        SELECT_BS_Sampah()
        DG_BS_Sampah()
        CLEAR_TEXT()
    End Sub

    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        CLEAR_TEXT()
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' Nothing is saved without a Kode.
        If txtKode.Text = "" Then Exit Sub
        Dim Ada As Boolean
        With New SqlCommand
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM BS_Sampah WHERE [Kode]=@Kode"
            .Parameters.AddWithValue("@Kode", txtKode.Text)
            Reader = .ExecuteReader
            ' The reader is closed before the second command runs on the same connection.
            Ada = Reader.Read
            Reader.Close()
        End With
        With New SqlCommand
            .Connection = CONN.Open
            ' An existing Kode is updated, a new one inserted, so Kode stays the key.
            If Ada Then
                .CommandText = "UPDATE BS_Sampah SET [Nama]=@Nama,[H_Beli]=@H_Beli,[Satuan]=@Satuan WHERE [Kode]=@Kode"
            Else
                .CommandText = "INSERT INTO BS_Sampah ([Kode],[Nama],[H_Beli],[Satuan]) VALUES(@Kode,@Nama,@H_Beli,@Satuan)"
            End If
            .Parameters.AddWithValue("@Kode", txtKode.Text)
            .Parameters.AddWithValue("@Nama", txtNama.Text)
            ' An empty or non-numeric H_Beli makes Convert.ToDecimal throw before the statement
            ' runs, so nothing is written.
            .Parameters.AddWithValue("@H_Beli", Convert.ToDecimal(txtH_Beli.Text))
            .Parameters.AddWithValue("@Satuan", txtSatuan.Text)
            .ExecuteNonQuery()
        End With
        ' One action name is logged for both insert and update.
        LOG("Edit/Insert", "Master Sampah", txtKode.Text, 0, "")
        SELECT_BS_Sampah()
        DG_BS_Sampah()
        CLEAR_TEXT()
    End Sub

    Private Sub DG_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        GET_CODE()
    End Sub

    Private Sub DG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        ' Return loads the row for editing. Delete loads it and then asks before removing it.
        If e.KeyCode = Keys.Return Then
            GET_CODE()
        ElseIf e.KeyCode = Keys.Delete Then
            ' Loads the row first so that the delete uses this row's Kode.
            GET_CODE()
            btnHapus.PerformClick()
        End If
    End Sub

    Private Sub txtKode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKode.KeyDown
        ' Enter walks the fields in order: Kode → Nama → H_Beli → Satuan → the Simpan button.
        If e.KeyCode = Keys.Enter Then txtNama.Select()
    End Sub

    Private Sub txtNama_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNama.KeyDown
        If e.KeyCode = Keys.Enter Then txtH_Beli.Select()
    End Sub

    Private Sub txtH_Beli_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtH_Beli.KeyDown
        If e.KeyCode = Keys.Enter Then txtSatuan.Select()
    End Sub

    Private Sub txtSatuan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSatuan.KeyDown
        If e.KeyCode = Keys.Enter Then btnSimpan.Focus()
    End Sub
End Class
