''' <summary>
''' Lists rows of BS_Nasabah_Q in a grid, filtered by a name fragment and, unless chkAktif is
''' checked, by Aktif=1, and totals Saldo and counts No_Rek underneath. The Load, search-text and
''' checkbox handlers only rebuild the two query strings; nothing is read until a refresh runs
''' SELECT_Nasabah, DG_NASABAH, FORMAT_DG and SUM_DG in that order. Picking a row either hands
''' column 0 to the form named by Status_Form or opens BS_Nasabah for editing. Deleting is refused
''' while CEK_TRX or CEK_BUNGA finds linked rows. Every query opens the shared CONN and closes it
''' again before returning.
''' </summary>
Public Class BS_Nasabah_List
    ''' <summary>
    ''' Compared against three fixed texts in DG_Click; any other value, including Nothing, makes a
    ''' row pick open BS_Nasabah for editing instead of returning the value to a caller.
    ''' </summary>
    Public Status_Form As String
    ''' <summary>
    ''' Rebuilt with strSQLBS_Nasabah in three handlers. It carries no name filter, so the totals
    ''' follow only the Aktif choice, not the search text.
    ''' </summary>
    Dim strSQLSUM As String
    ''' <summary>
    ''' Set by CEK_TRX and BUNGA by CEK_BUNGA, then read together by the Delete key handler right
    ''' after both run.
    ''' </summary>
    Dim TRX As Boolean
    Dim BUNGA As Boolean

    ''' <summary>
    ''' Query text, adapter and DataSet for the grid. The dataset keeps one table, "MDT_BS_Nasabah",
    ''' which the grid binds by that name.
    ''' </summary>
    Public strSQLBS_Nasabah As String
    Public cmdBS_Nasabah As SqlClient.SqlCommand
    Public daBS_Nasabah As SqlClient.SqlDataAdapter
    Public drBS_Nasabah As SqlClient.SqlDataReader
    Public dsBS_Nasabah As New DataSet
    Public dtBS_Nasabah As New DataTable
    Public dvBS_Nasabah As DataView

    Public strSQLBS_Nasabah_ As String
    Public cmdBS_Nasabah_ As SqlClient.SqlCommand
    Public daBS_Nasabah_ As SqlClient.SqlDataAdapter
    Public drBS_Nasabah_ As SqlClient.SqlDataReader
    Public dsBS_Nasabah_ As New DataSet
    Public dtBS_Nasabah_ As New DataTable
    Public dvBS_Nasabah_ As DataView

    Public Sub SELECT_Nasabah()
        On Error GoTo ErrHand
        cmdBS_Nasabah = New SqlClient.SqlCommand

        With cmdBS_Nasabah
            .Connection = CONN.Open
            .CommandType = CommandType.Text
            .CommandText = strSQLBS_Nasabah
            .Parameters.AddWithValue("@Nama", txtCariNama.Text)
        End With
        daBS_Nasabah = New SqlClient.SqlDataAdapter(cmdBS_Nasabah)
        ' Clearing first keeps rows from an earlier search from piling up, since Fill adds to the
        ' existing table.
        dsBS_Nasabah.Clear()
        daBS_Nasabah.Fill(dsBS_Nasabah, "MDT_BS_Nasabah")

        CONN.Close()
        ' On any error the handler below closes CONN and leaves the previous rows in place.
        dtBS_Nasabah = dsBS_Nasabah.Tables("MDT_BS_Nasabah")
        Exit Sub
ErrHand:
        MsgBox("Program Error" & vbNewLine & Err.Description)
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Binds through the DefaultViewManager plus a member name, so the grid follows the refilled
    ''' table without rebinding.
    ''' </summary>
    Public Sub DG_NASABAH()
        With DG
            .DataSource = dsBS_Nasabah.DefaultViewManager
            .DataMember = "MDT_BS_Nasabah"
        End With
    End Sub

    ''' <summary>
    ''' Assumes at least nine columns in query order; fewer would throw on the first missing index.
    ''' </summary>
    Public Sub FORMAT_DG()
        With DG
            .Columns(0).Width = 100

            .Columns(1).Width = 100

            .Columns(2).Width = 260

            .Columns(3).HeaderText = "Int"
            .Columns(3).Width = 30
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Always two decimals: 2.5 shows as 2.50 and 1234.567 as 1,234.57 under comma
            ' grouping.
            .Columns(3).DefaultCellStyle.Format = "###,##0.#0"

            .Columns(4).Width = 70
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Whole numbers only, so 1234567.8 shows as 1,234,568.
            .Columns(4).DefaultCellStyle.Format = "###,##0"

            .Columns(5).Width = 70
            .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(5).DefaultCellStyle.Format = "###,##0"

            .Columns(6).Width = 70
            .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(6).DefaultCellStyle.Format = "###,##0"

            .Columns(7).Width = 70
            .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(7).DefaultCellStyle.Format = "###,##0"

            .Columns(8).Width = 50

        End With
    End Sub

    ''' <summary>
    ''' The aggregate query returns one row. When nothing matches, SUM gives NULL, CDec of DBNull
    ''' throws, and the catch shows 0 for both boxes. An error from ExecuteReader itself falls
    ''' outside the Try.
    ''' </summary>
    Public Sub SUM_DG()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = strSQLSUM
        End With
        Reader = cmd.ExecuteReader
        Try
            Do While Reader.Read
                txtJumlah.Text = Format(CDec(Reader.GetValue(0)), "###,##0")
                txtCount.Text = Format(CDec(Reader.GetValue(1)), "###,##0")
            Loop
            CONN.Close()
        Catch ex As Exception
            txtJumlah.Text = Format(CDec(0), "###,##0")
            txtCount.Text = Format(CDec(0), "###,##0")
            CONN.Close()
        End Try
    End Sub

    Sub DG_to_Text()
        ' An empty grid has no CurrentRow, so the read below would fail.
        If DG.RowCount < 1 Then Exit Sub
        ' Any failure in the copy is skipped silently, leaving BS_Nasabah's field unchanged.
        On Error Resume Next
        With BS_Nasabah
            .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
        End With
    End Sub

    ''' <summary>
    ''' Shared by double-click and Enter. In each caller branch the key from column 0 is written to
    ''' the target form before its own routines run, and this list then closes.
    ''' </summary>
    Public Sub DG_Click()
        If DG.RowCount >= 1 Then
            If Status_Form = "From Transaksi" Then
                With BS_Transaksi
                    .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                    .CEK_Rekening()
                    .CEK_Nasabah()
                End With
                Me.Close()
            ElseIf Status_Form = "From Penerimaan" Then
                With BS_Penerimaan
                    .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                    .CEK_Rekening()
                    .CEK_Nasabah()
                    .FILL_DG()
                    .SUM_DG()
                End With
                Me.Close()
            ElseIf Status_Form = "From BS Transaksi Per Nasabah" Then
                With BS_Transaksi_Per_Nasabah
                    .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                    .CEK_Nasabah()
                End With
                Me.Close()
            Else
                ' The key is copied before Show, and CEK_Rekening runs only after the form is
                ' shown.
                DG_to_Text()
                With BS_Nasabah
                    .Status = "Edit"
                    .MdiParent = Me.MdiParent
                    .Show()
                    .Focus()
                    .CEK_Rekening()
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the key from the grid's current row at call time, so the grid must not be refreshed
    ''' between this and DEL_BS_Transaksi. Each delete uses its own command and commits on its own.
    ''' </summary>
    Sub DEL_BS_Nasabah()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "DELETE FROM BS_Nasabah WHERE No_Rek=@No_Rek"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Rek", DG.Item(0, DG.CurrentRow.Index).Value)
        End With
        Try
            cmd.ExecuteNonQuery()
            CONN.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            CONN.Close()
        End Try
    End Sub
    Sub DEL_BS_Transaksi()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "DELETE FROM BS_Transaksi WHERE No_Rek=@No_Rek"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Rek", DG.Item(0, DG.CurrentRow.Index).Value)
        End With
        Try
            cmd.ExecuteNonQuery()
            CONN.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rows whose Jurnal_ID is '00' do not count. A query error also leaves TRX False, the same as
    ''' finding no rows.
    ''' </summary>
    Public Sub CEK_TRX()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "Select * From BS_Transaksi Where No_Rek=@No_Rek AND Jurnal_ID<>'00'"
            .Parameters.AddWithValue("@No_Rek", DG.Item(0, DG.CurrentRow.Index).Value)
        End With
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                TRX = True
            Else
                TRX = False
            End If
        Catch ex As Exception
            TRX = False
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Any row in BS_Bunga for the key sets BUNGA True; errors leave it False.
    ''' </summary>
    Public Sub CEK_BUNGA()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "Select * From BS_Bunga Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", DG.Item(0, DG.CurrentRow.Index).Value)
        End With
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                BUNGA = True
            Else
                BUNGA = False
            End If
        Catch ex As Exception
            BUNGA = False
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Takes No_Trx from column 9 of the current row, not from the column FORMAT_DG styles. It
    ''' shows any error and still closes CONN.
    ''' </summary>
    Sub DELETE_HEAD_JURNAL()
        cmdJurnal_Head = New SqlClient.SqlCommand
        With cmdJurnal_Head
            .Connection = CONN.Open
            .CommandText = "Delete From Jurnal_Head Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", DG.Item(9, DG.CurrentRow.Index).Value)
            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try
        End With
    End Sub
    Sub DELETE_DETAIL_JURNAL()
        cmdJurnal_Detail = New SqlClient.SqlCommand
        With cmdJurnal_Detail
            .Connection = CONN.Open
            .CommandText = "Delete From Jurnal_Detail Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", DG.Item(9, DG.CurrentRow.Index).Value)
            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Only prepares the query strings; the grid stays empty until a refresh.
    ''' </summary>
    Private Sub BS_Nasabah_List_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour

        If chkAktif.CheckState = CheckState.Unchecked Then
            strSQLBS_Nasabah = "SELECT * FROM BS_Nasabah_Q WHERE Nama_Nasabah Like '%' + @Nama + '%' AND Aktif=1 Order By No_Rek"
            strSQLSUM = "SELECT SUM(Saldo),COUNT(No_Rek) FROM BS_Nasabah_Q WHERE Aktif=1"
        Else
            strSQLBS_Nasabah = "SELECT * FROM BS_Nasabah_Q WHERE Nama_Nasabah Like '%' + @Nama + '%' Order By No_Rek"
            strSQLSUM = "SELECT SUM(Saldo),COUNT(No_Rek) FROM BS_Nasabah_Q"
        End If
        txtCariNama.Select()
    End Sub

    ''' <summary>
    ''' The order matters: FORMAT_DG indexes columns that exist only after SELECT_Nasabah fills the
    ''' table and DG_NASABAH binds it.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        SELECT_Nasabah()
        DG_NASABAH()
        FORMAT_DG()
        SUM_DG()
    End Sub

    Private Sub txtCariNama_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCariNama.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Goes through the button so keyboard and mouse share one refresh path.
            btnRefresh.PerformClick()
        ElseIf e.KeyCode = Keys.Down Then
            DG.Focus()
        End If
    End Sub

    Private Sub txtCariNama_TextChanged(sender As Object, e As EventArgs) Handles txtCariNama.TextChanged
        If chkAktif.CheckState = CheckState.Unchecked Then
            strSQLBS_Nasabah = "SELECT * FROM BS_Nasabah_Q Where Nama_Nasabah Like '%' + @Nama + '%' AND Aktif=1  Order By No_Rek"
            strSQLSUM = "SELECT SUM(Saldo),COUNT(No_Rek) FROM BS_Nasabah_Q WHERE Aktif=1"
        Else
            strSQLBS_Nasabah = "SELECT * FROM BS_Nasabah_Q Where Nama_Nasabah Like '%' + @Nama + '%' Order By No_Rek"
            strSQLSUM = "SELECT SUM(Saldo),COUNT(No_Rek) FROM BS_Nasabah_Q"
        End If
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        With BS_Nasabah
            .Status = "New"
            ' An account already shown there is put away, so that its Cancel does not take it for
            ' a new one and delete it.
            .FIRST_Load()
            .MdiParent = Me.MdiParent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DG_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        DG_Click()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub DG_KeyDown(sender As Object, e As KeyEventArgs) Handles DG.KeyDown
        If e.KeyCode = Keys.Enter Then
            DG_Click()
        End If
        ' Enter and Delete are tested separately, so both checks run on every key press.
        If e.KeyCode = Keys.Delete AndAlso DG.CurrentRow IsNot Nothing Then
            CEK_TRX()
            CEK_BUNGA()
            ' VB converts True to -1, so the sum is 0 only when both are False. One linked table
            ' gives -1 and both give -2, and either result blocks the delete.
            If TRX + BUNGA = 0 Then
                ' Editing is read from outside this form. When it is False, nothing is deleted.
                If Editing = True Then
                    MsgBox("PERHATIAN...!!! Menghapus Nasabah yang memiliki Saldo Awal tabungan akan mengakibatkan perubahan pada Kas", MsgBoxStyle.Exclamation)
                    Msg = MsgBox("Apakah Anda Yakin Akan Menghapus Nasabah Nomor " & DG.Item(0, DG.CurrentRow.Index).Value & "?", MsgBoxStyle.Question + vbYesNo, "Confirm")
                    If Msg = vbYes Then
                        DEL_BS_Nasabah()
                        ' Rows are removed from BS_Nasabah before BS_Transaksi. The refresh comes
                        ' last because both deletes read the grid's current row.
                        DEL_BS_Transaksi()
                        MsgBox("Transaksi Terhapus.", MsgBoxStyle.Information)
                        btnRefresh.PerformClick()
                    End If
                Else
                    MsgBox("Anda Tidak Dapat Melakukan Perubahan Terhadap Data Ini. ", MsgBoxStyle.Exclamation)
                End If
            Else
                MsgBox("Anda Tidak Dapat Menghapus Nasabah Ini. Terdapat Transaksi Tabungan atau Transaksi Bunga yang Terhubung dengan Nasabah Ini.", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Wired to chkAktif despite its name, and sets the same strings as Load; unchecked keeps only
    ''' Aktif=1 rows.
    ''' </summary>
    Private Sub chkLunas_CheckedChanged(sender As Object, e As EventArgs) Handles chkAktif.CheckedChanged
        If chkAktif.CheckState = CheckState.Unchecked Then
            strSQLBS_Nasabah = "SELECT * FROM BS_Nasabah_Q Where Nama_Nasabah Like '%' + @Nama + '%' AND Aktif=1  Order By No_Rek"
            strSQLSUM = "SELECT SUM(Saldo),COUNT(No_Rek) FROM BS_Nasabah_Q WHERE Aktif=1"
        Else
            strSQLBS_Nasabah = "SELECT * FROM BS_Nasabah_Q Where Nama_Nasabah Like '%' + @Nama + '%' Order By No_Rek"
            strSQLSUM = "SELECT SUM(Saldo),COUNT(No_Rek) FROM BS_Nasabah_Q"
        End If
    End Sub

    Private Sub DG_MouseDown(sender As Object, e As MouseEventArgs) Handles DG.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' e.Location is relative to DG, which is also the control the menu is placed against.
            ContextMenu.Show(DG, e.Location)
        End If
    End Sub

    ''' <summary>
    ''' Same as the else branch of DG_Click, but without calling CEK_Rekening.
    ''' </summary>
    Private Sub EditDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditDataToolStripMenuItem.Click
        If DG.RowCount > 0 Then
            DG_to_Text()
            With BS_Nasabah
                .Status = "Edit"
                .MdiParent = Me.MdiParent
                .Show()
                .Focus()
            End With
        Else
            MsgBox("Data Kosong.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub btnPrint_MouseClick(sender As Object, e As MouseEventArgs) Handles btnPrint.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Opens the print menu at the click point relative to the button.
            MenuCetak.Show(btnPrint, e.Location)
        End If
    End Sub

    Private Sub CetakSemuaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CetakSemuaToolStripMenuItem.Click
        ' Set before Reports_General is shown.
        ReportType = "BS Daftar Nasabah"
        With Reports_General
            ' In "Basic" mode the report form opens as a standalone window instead of inside
            ' MDI_Parent.
            If Not Mode = "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub CetakPerKolektorToolStripMenuItem_Click(sender As Object, e As EventArgs)
        MsgBox("Silahkan Pilih Kolektor", MsgBoxStyle.Information)
        With Find_Kolektor
            ' Tells Find_Kolektor which list asked, before it is shown.
            .Status = "Daftar Nasabah"
            If Not Mode = "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub mnuInsert_Click(sender As Object, e As EventArgs) Handles mnuInsert.Click
        ' Menu items reuse the buttons' handlers through PerformClick, so each action has one code
        ' path.
        btnNew.PerformClick()
    End Sub

    Private Sub mnRefresh_Click(sender As Object, e As EventArgs) Handles mnRefresh.Click
        btnRefresh.PerformClick()
    End Sub
End Class
