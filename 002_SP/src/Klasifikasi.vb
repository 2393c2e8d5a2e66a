Imports System.Data.SqlClient

''' <summary>
''' Maintains the Klasifikasi table with a grid of all rows, a five-field editor, and Save and
''' Delete. Each change writes to the table, then reloads the grid and clears the editor.
''' </summary>
Public Class Klasifikasi
    Dim cmdKlasifikasi As SqlCommand
    Dim daKlasifikasi As SqlDataAdapter
    ''' <summary>
    ''' The DataSet lives as long as the form, so the grid stays bound to the same object across
    ''' reloads. The command and adapter are rebuilt on each load.
    ''' </summary>
    Dim dsKlasifikasi As New DataSet

    Sub SELECT_Klasifikasi()
        Try
            cmdKlasifikasi = New SqlCommand
            cmdKlasifikasi.Connection = CONN.Open
            cmdKlasifikasi.CommandType = CommandType.Text
            cmdKlasifikasi.CommandText = "SELECT * FROM Klasifikasi"
            daKlasifikasi = New SqlDataAdapter(cmdKlasifikasi)
            ' Clear comes before Fill because Fill adds rows to an existing table, so without it
            ' each reload would append the rows again.
            dsKlasifikasi.Clear()
            daKlasifikasi.Fill(dsKlasifikasi, "MDT_Klasifikasi")
            CONN.Close()
        Catch ex As Exception
            MsgBox("Program error" & ex.Message)
            CONN.Close()
        End Try
    End Sub

    Sub DG_Klasifikasi()
        With DG
            ' This must run after SELECT_Klasifikasi has filled MDT_Klasifikasi, since Min, Max
            ' and JTMax are looked up by name right below.
            .DataSource = dsKlasifikasi.DefaultViewManager
            .DataMember = "MDT_Klasifikasi"
            With .Columns("Min")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Max")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("JTMax")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
        End With
    End Sub

    Sub CLEAR_TEXT()
        txtKlasifikasi_ID.Text = ""
        txtKlasifikasi.Text = ""
        txtMin.Text = ""
        txtMax.Text = ""
        txtJTMax.Text = ""
    End Sub

    ' Cells are read by column name, so the order of SELECT * does not matter here.
    Sub GET_CODE()
        ' With no current row, such as in an empty grid, the editor is left as it is.
        If DG.CurrentRow Is Nothing Then Exit Sub
        txtKlasifikasi_ID.Text = DG.CurrentRow.Cells("Klasifikasi_ID").Value.ToString
        txtKlasifikasi.Text = DG.CurrentRow.Cells("Klasifikasi").Value.ToString
        ' The amounts are shown with grouping under the current culture, e.g. 2500000 as
        ' 2,500,000. Save parses them back with Convert.ToDecimal under the same culture.
        txtMin.Text = Format(DG.CurrentRow.Cells("Min").Value, "###,##0")
        txtMax.Text = Format(DG.CurrentRow.Cells("Max").Value, "###,##0")
        txtJTMax.Text = Format(DG.CurrentRow.Cells("JTMax").Value, "###,##0")
    End Sub

    Private Sub Klasifikasi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Focus goes to the ID box, then the table is loaded and bound.
        txtKlasifikasi_ID.Select()
        SELECT_Klasifikasi()
        DG_Klasifikasi()
    End Sub

    Private Sub btnTutup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    Private Sub btnHapus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHapus.Click
        ' Only Yes goes on; No and Cancel both leave without deleting.
        Msg = MsgBox("Hapus Klasifikasi Kredit " & txtKlasifikasi_ID.Text & "?", vbQuestion + vbYesNoCancel)
        If Msg = vbNo Then Exit Sub
        If Msg = vbCancel Then Exit Sub
        With New SqlCommand
            .Connection = CONN.Open
            ' The key is the ID box's text, so the row deleted is whatever ID was typed or last
            ' loaded by GET_CODE.
            .CommandText = "DELETE FROM Klasifikasi WHERE [Klasifikasi_ID]=@Klasifikasi_ID"
            .Parameters.AddWithValue("@Klasifikasi_ID", txtKlasifikasi_ID.Text)
            .ExecuteNonQuery()
        End With
        LOG("Delete", "Klasifikasi Kredit", txtKlasifikasi_ID.Text, 0, "")
        ' Reloading, rebinding and clearing run in this order, the same as after Save.
        SELECT_Klasifikasi()
        DG_Klasifikasi()
        CLEAR_TEXT()
    End Sub

    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        CLEAR_TEXT()
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' An empty ID saves nothing.
        If txtKlasifikasi_ID.Text = "" Then Exit Sub
        Dim Ada As Boolean
        With New SqlCommand
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM Klasifikasi WHERE [Klasifikasi_ID]=@Klasifikasi_ID"
            .Parameters.AddWithValue("@Klasifikasi_ID", txtKlasifikasi_ID.Text)
            Reader = .ExecuteReader
            ' Ada is True when a row with this ID already exists. The reader is closed first
            ' because a connection allows one open reader at a time by default.
            Ada = Reader.Read
            Reader.Close()
        End With
        With New SqlCommand
            .Connection = CONN.Open
            ' An existing Klasifikasi_ID is updated, a new one inserted, so Klasifikasi_ID stays the key.
            If Ada Then
                .CommandText = "UPDATE Klasifikasi SET [Klasifikasi]=@Klasifikasi,[Min]=@Min,[Max]=@Max,[JTMax]=@JTMax WHERE [Klasifikasi_ID]=@Klasifikasi_ID"
            Else
                .CommandText = "INSERT INTO Klasifikasi ([Klasifikasi_ID],[Klasifikasi],[Min],[Max],[JTMax]) VALUES(@Klasifikasi_ID,@Klasifikasi,@Min,@Max,@JTMax)"
            End If
            .Parameters.AddWithValue("@Klasifikasi_ID", txtKlasifikasi_ID.Text)
            .Parameters.AddWithValue("@Klasifikasi", txtKlasifikasi.Text)
            ' The three amounts are parsed as decimals under the current culture, which accepts
            ' the grouped text that GET_CODE writes.
            .Parameters.AddWithValue("@Min", Convert.ToDecimal(txtMin.Text))
            .Parameters.AddWithValue("@Max", Convert.ToDecimal(txtMax.Text))
            .Parameters.AddWithValue("@JTMax", Convert.ToDecimal(txtJTMax.Text))
            .ExecuteNonQuery()
        End With
        ' Inserts and updates both go under one log action name.
        LOG("Edit/Insert", "Klasifikasi Kredit", txtKlasifikasi_ID.Text, 0, "")
        SELECT_Klasifikasi()
        DG_Klasifikasi()
        CLEAR_TEXT()
    End Sub

    Private Sub DG_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        GET_CODE()
    End Sub

    Private Sub DG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        ' Enter loads the current row into the editor.
        If e.KeyCode = Keys.Return Then
            GET_CODE()
        ElseIf e.KeyCode = Keys.Delete Then
            ' Loads the row first so that the delete uses this row's Klasifikasi_ID.
            GET_CODE()
            btnHapus.PerformClick()
        End If
    End Sub

    Private Sub txtKlasifikasi_ID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKlasifikasi_ID.KeyDown
        ' Enter moves through the editor in order: ID, name, Min, Max, JTMax, then Save.
        If e.KeyCode = Keys.Enter Then txtKlasifikasi.Select()
    End Sub

    Private Sub txtKlasifikasi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKlasifikasi.KeyDown
        If e.KeyCode = Keys.Enter Then txtMin.Select()
    End Sub

    Private Sub txtMin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMin.KeyDown
        If e.KeyCode = Keys.Enter Then txtMax.Select()
    End Sub

    Private Sub txtMax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMax.KeyDown
        If e.KeyCode = Keys.Enter Then txtJTMax.Select()
    End Sub

    Private Sub txtJTMax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJTMax.KeyDown
        If e.KeyCode = Keys.Enter Then btnSimpan.Focus()
    End Sub
End Class
