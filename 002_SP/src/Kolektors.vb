' Maintains the collector table TBS_Kolektor through a form: a grid lists every row ordered by
' name, and three text boxes edit one row. The caption of btnSave holds the mode, with "Simpan"
' meaning insert and "Update" meaning update, and btnSave_Click chooses its SQL from that text.
' Pressing Enter on an ID or double-clicking a grid row fills the boxes and locks the ID box.
' btnBatal resets the form and reloads the grid, and both save and delete finish by clicking it.
Imports System.Data
Imports System.Data.SqlClient

Public Class Kolektors

    ''' <summary>
    ''' Runs whatever query strSQLKolektor holds into the "MDT_Kolektor" table of dsKolektor. The
    ''' dataset is cleared first so that each reload replaces the rows rather than appending to
    ''' them. It must run before DG_Kolektor and FORMAT_DG, which use that table.
    ''' </summary>
    Sub SELECT_Kolektor()
        Try
            cmdKolektor = New SqlCommand
            cmdKolektor.Connection = CONN.Open
            cmdKolektor.CommandType = CommandType.Text
            cmdKolektor.CommandText = strSQLKolektor
            daKolektor = New SqlDataAdapter(cmdKolektor)
            dsKolektor.Clear()
            daKolektor.Fill(dsKolektor, "MDT_Kolektor")
            CONN.Close()
            dtKolektor = dsKolektor.Tables("MDT_Kolektor")
        Catch ex As Exception
            MsgBox("Program error" & ex.Message)
            CONN.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Binds the grid to the dataset's view manager, with DataMember choosing the table, so the
    ''' grid shows whatever SELECT_Kolektor last loaded.
    ''' </summary>
    Sub DG_Kolektor()
        With DG
            .DataSource = dsKolektor.DefaultViewManager
            .DataMember = "MDT_Kolektor"
        End With
    End Sub
    ''' <summary>
    ''' Sets widths by column position and needs at least three columns. Columns 0, 1 and 2 are read
    ''' elsewhere as ID, Nama and Alamat.
    ''' </summary>
    Sub FORMAT_DG()
        With DG
            .Columns(0).Width = 60
            .Columns(1).Width = 200
            .Columns(2).Width = 200
        End With
    End Sub
    ''' <summary>
    ''' Looks up the typed ID. If a row is found, its name and address are filled in and the form
    ''' switches to update mode. If none is found, the form switches to insert mode and focus moves
    ''' to the name box. In both cases the ID box is locked and saving is allowed.
    ''' </summary>
    Sub CEK_Kolektor()
        Dim SqlCommand As New SqlClient.SqlCommand
        With SqlCommand
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@Kolektor", txtID_Kolektor.Text)
            .CommandText = "Select * From TBS_Kolektor Where ID_Kolektor=@Kolektor"
        End With
        Try
            Reader = SqlCommand.ExecuteReader
            If Reader.Read Then
                txtNama.Text = Reader!Nama
                txtAlamat.Text = Reader!Alamat
                txtID_Kolektor.Enabled = False
                btnSave.Text = "Update"
            Else
                txtID_Kolektor.Enabled = False
                txtNama.Select()
                btnSave.Text = "Simpan"
            End If
            btnSave.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If Reader IsNot Nothing Then Reader.Close()
        End Try
    End Sub
    Sub CEK_Nasabah_Kolektor()
    End Sub
    ''' <summary>
    ''' Saving stays disabled until an ID has been checked or a grid row chosen.
    ''' </summary>
    Private Sub Find_Jenis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        txtID_Kolektor.Select()
        strSQLKolektor = "Select * From TBS_Kolektor Order By Nama"
        Call SELECT_Kolektor()
        Call DG_Kolektor()
        Call FORMAT_DG()
        btnSave.Enabled = False
    End Sub

    Private Sub DG_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        If DG.CurrentRow Is Nothing Then Exit Sub
        ' Copies cells 0 to 2 of the current row into the boxes and switches to update mode
        ' without querying the database.
        txtID_Kolektor.Text = DG.Item(0, DG.CurrentRow.Index).Value
        txtNama.Text = DG.Item(1, DG.CurrentRow.Index).Value
        txtAlamat.Text = DG.Item(2, DG.CurrentRow.Index).Value
        txtID_Kolektor.Enabled = False
        btnSave.Text = "Update"
        btnSave.Enabled = True
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Dim SqlCommand As New SqlClient.SqlCommand
        With SqlCommand
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@ID_Kolektor", txtID_Kolektor.Text)
            .Parameters.AddWithValue("@Nama", txtNama.Text)
            .Parameters.AddWithValue("@Alamat", txtAlamat.Text)
            ' The mode comes only from the button caption. CEK_Kolektor, the double-click handler
            ' and btnBatal are what set that caption.
            If btnSave.Text = "Simpan" Then
                .CommandText = "INSERT INTO TBS_Kolektor VALUES(@ID_Kolektor,@Nama,@Alamat)"
                Tindakan = "Insert"
            Else
                ' ID_Kolektor is set to the same value the WHERE clause matches, so the key never
                ' changes in practice. The locked ID box keeps it fixed in the form.
                .CommandText = "UPDATE TBS_Kolektor SET ID_Kolektor=@ID_Kolektor,Nama=@Nama,Alamat=@Alamat WHERE ID_Kolektor=@ID_Kolektor"
                Tindakan = "Edit"
            End If
        End With
        Try
            SqlCommand.ExecuteNonQuery()
            ' Logs the action together with "Kolektor" and the ID, then resets the form and
            ' reloads the grid. On an error the entries remain in the boxes, so the user can
            ' correct them.
            Call LOG(Tindakan, "Kolektor", txtID_Kolektor.Text, 0, "")
            Call btnBatal.PerformClick()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Delete asks for confirmation, then refuses the deletion if any TBS_Nasabah row has this
    ''' collector. A single Read is enough to detect whether such a row exists.
    ''' </summary>
    Private Sub DG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        If e.KeyCode = Keys.Delete AndAlso DG.CurrentRow IsNot Nothing Then
            Msg = MsgBox("Hapus?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If Msg = vbYes Then
                Dim SqlCommand As New SqlClient.SqlCommand
                With SqlCommand
                    .Connection = CONN.Open
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Kolektor", DG.Item(0, DG.CurrentRow.Index).Value)
                    .CommandText = "Select * From TBS_Nasabah Where Kolektor=@Kolektor"
                End With
                Try
                    Reader = SqlCommand.ExecuteReader
                    If Reader.Read Then
                        MsgBox("Kolektor Tidak Bisa Dihapus. Ada Nasabah Tabungan Dengan Kolektor " & DG.Item(0, DG.CurrentRow.Index).Value & "", MsgBoxStyle.Critical)
                    Else
                        ' The reader is closed before the DELETE runs on a second command.
                        Reader.Close()
                        Dim SqlCommand2 As New SqlClient.SqlCommand
                        With SqlCommand2
                            .Connection = CONN.Open
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@ID_Kolektor", DG.Item(0, DG.CurrentRow.Index).Value)
                            .CommandText = "DELETE FROM TBS_Kolektor WHERE ID_Kolektor=@ID_Kolektor"
                            .ExecuteNonQuery()
                        End With
                        Call btnBatal.PerformClick()
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                Finally
                    If Reader IsNot Nothing Then Reader.Close()
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clears and unlocks the fields, returns to insert mode, and reloads the grid with the default
    ''' name-ordered query.
    ''' </summary>
    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        btnSave.Enabled = False
        txtID_Kolektor.Enabled = True
        txtID_Kolektor.Text = ""
        txtNama.Text = ""
        txtAlamat.Text = ""
        btnSave.Text = "Simpan"
        txtID_Kolektor.Select()
        strSQLKolektor = "Select * From TBS_Kolektor Order By Nama"
        Call SELECT_Kolektor()
        Call DG_Kolektor()
        Call FORMAT_DG()
    End Sub

    Private Sub txtID_Kolektor_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtID_Kolektor.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call CEK_Kolektor()
        End If
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class
