' Lists savings customers from the TBS_Nasabah_Q view in a grid, totals their balances, and hands
' a chosen account number to whichever form opened the list. FILTER only builds SQL text into
' strSQLTBS_Nasabah and strSQLSUM. The query runs when a refresh calls SELECT_Nasabah, DG_NASABAH,
' FORMAT_DG and SUM_DG in that order, so a new search text or checkbox state shows nothing until
' Enter or Refresh. Most row actions read the account number from grid column 0 and the journal
' number from column 9 of the current row. Deleting a customer first runs CEK_TRX, CEK_BUNGA and
' CEK_Posted, whose results land in TRX, BUNGA and the shared Posted flag, and only then removes
' customer, transaction and journal rows.
Imports System.Data.SqlClient
Public Class TBS_Nasabah_List
    ''' <summary>
    ''' Set by the opening form before this list is shown. DG_Click compares it with fixed strings
    ''' such as "From Transaksi" to pick the form that receives the account number. Any other value,
    ''' Nothing included, opens TBS_Nasabah for editing instead.
    ''' </summary>
    Public Status_Form As String
    ''' <summary>
    ''' SUM and COUNT query that FILTER builds and SUM_DG runs.
    ''' </summary>
    Dim strSQLSUM As String
    ''' <summary>
    ''' True when CEK_TRX finds a transaction for the current account whose Jurnal_ID is not '00'.
    ''' Only the Delete key handler reads it.
    ''' </summary>
    Dim TRX As Boolean
    ''' <summary>
    ''' True when CEK_BUNGA finds any TBS_Bunga row for the current account. A True value blocks
    ''' deletion.
    ''' </summary>
    Dim BUNGA As Boolean

    Public Sub FILTER()
        ' Unchecked lists only accounts with a positive balance or marked active. Checked lists
        ' every account. In both cases active accounts sort first, then by account number.
        If chkAktif.CheckState = CheckState.Unchecked Then
            ' Single quotes in the search text are doubled, so O'Brien becomes O''Brien inside the
            ' SQL literal. The % on each side lets the text match anywhere in the name.
            strSQLTBS_Nasabah = "SELECT * FROM TBS_Nasabah_Q " & _
                                       "Where Nama_Nasabah Like '%" & Replace(txtCariNama.Text, "'", "''") & "%' " & _
                                       "AND (Saldo>0 OR Aktif=1) " & _
                                       "Order By Aktif DESC, No_Rek"

            ' The totals query has no name condition, so txtJumlah and txtCount follow only the
            ' checkbox, not the search text.
            strSQLSUM = "SELECT SUM(Saldo),COUNT(No_Rek) FROM TBS_Nasabah_Q " & _
                             "WHERE (Saldo>0 OR Aktif=1) "

        Else
            strSQLTBS_Nasabah = "SELECT * FROM TBS_Nasabah_Q " & _
                           "Where Nama_Nasabah Like '%" & Replace(txtCariNama.Text, "'", "''") & "%' " & _
                           "Order By Aktif DESC, No_Rek"
            strSQLSUM = "SELECT SUM(Saldo),COUNT(No_Rek) FROM TBS_Nasabah_Q"
        End If
    End Sub

    ''' <summary>
    ''' Runs the list query that FILTER built and fills the shared dataset under the table name
    ''' MDT_TBS_Nasabah. DG_NASABAH binds to the same name.
    ''' </summary>
    Sub SELECT_Nasabah()
        Try
            cmdTBS_Nasabah = New SqlCommand
            cmdTBS_Nasabah.Connection = CONN.Open

            With cmdTBS_Nasabah
                .CommandType = CommandType.Text
                .CommandText = strSQLTBS_Nasabah
            End With
            daTBS_Nasabah = New SqlDataAdapter(cmdTBS_Nasabah)
            ' Fill adds rows to an existing table, so clearing first keeps rows from the previous
            ' search from piling up with the new ones.
            dsTBS_Nasabah.Clear()
            daTBS_Nasabah.Fill(dsTBS_Nasabah, "MDT_TBS_Nasabah")
            CONN.Close()
            dtTBS_Nasabah = dsTBS_Nasabah.Tables("MDT_TBS_Nasabah")

        Catch ex As Exception
            ' After a failure the dataset stays cleared, and the connection is closed so later
            ' calls can open it again.
            MsgBox("Program Error" & vbCrLf & Err.Description)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Binds the grid to the MDT_TBS_Nasabah table through the dataset's default view manager. It
    ''' must run after SELECT_Nasabah has created and filled that table.
    ''' </summary>
    Sub DG_NASABAH()
        Dim mDataGrid As DataGridView = DG
        With mDataGrid
            .DataSource = dsTBS_Nasabah.DefaultViewManager
            .DataMember = "MDT_TBS_Nasabah"
        End With
    End Sub

    ''' <summary>
    ''' Sets widths, visibility and number formats mostly by column position, so it depends on the
    ''' column order of TBS_Nasabah_Q. It needs at least 17 columns plus ones named Alamat, Splited
    ''' and Adm, and it must run after DG_NASABAH so the columns exist.
    ''' </summary>
    Sub FORMAT_DG()
        Dim mDataGrid As DataGridView = DG

        With mDataGrid
            Dim FormatAngka1 As DataGridViewColumn = DG.Columns(0)
            FormatAngka1.Width = 80
            FormatAngka1 = Nothing

            Dim FormatAngka2 As DataGridViewColumn = DG.Columns(1)
            FormatAngka2.Visible = False
            FormatAngka2.Width = 80
            FormatAngka2 = Nothing

            Dim FormatAngka3 As DataGridViewColumn = DG.Columns(2)
            FormatAngka3.Width = 250
            FormatAngka3 = Nothing

            ' Alamat is moved to display position 3, right after the first three columns, while
            ' its index in the Columns collection stays the same.
            Dim FormatAngka14 As DataGridViewColumn = DG.Columns("Alamat")
            FormatAngka14.Width = 270
            FormatAngka14.DisplayIndex = 3
            FormatAngka14 = Nothing

            'Interest
            Dim FormatAngka4 As DataGridViewColumn = DG.Columns(3)
            FormatAngka4.HeaderText = "Int"
            FormatAngka4.Width = 30
            ' Right-aligned with group separators and two decimal digits, so 2.5 shows as 2.50.
            With DG.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            FormatAngka4 = Nothing

            Dim FormatAngka5 As DataGridViewColumn = DG.Columns(4)
            FormatAngka5.Width = 70
            With DG.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Whole-number format with the current culture's separators, so 1234567 shows as
                ' 1,234,567 and any fraction is rounded away.
                .DefaultCellStyle.Format = "###,##0"
            End With
            FormatAngka5 = Nothing

            Dim FormatAngka6 As DataGridViewColumn = DG.Columns(7)
            FormatAngka6.Width = 70
            With DG.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            FormatAngka6 = Nothing

            DG.Columns(5).Visible = False
            DG.Columns(6).Visible = False
            ' Column 9 holds the journal number. It is hidden but still readable through DG.Item,
            ' which CEK_Posted and the delete path rely on.
            DG.Columns(9).Visible = False
            DG.Columns(8).Width = 40
            DG.Columns(10).Visible = False
            DG.Columns(11).Visible = False
            DG.Columns(12).Visible = False
            DG.Columns(13).Visible = False
            DG.Columns(14).Visible = False
            DG.Columns(15).Width = 60
            DG.Columns(16).Visible = False

            DG.Columns("Splited").Width = 60
            DG.Columns("Adm").Width = 40

        End With
    End Sub


    ''' <summary>
    ''' Runs the totals query from FILTER and writes the balance sum and the account count into the
    ''' two text boxes.
    ''' </summary>
    Sub SUM_DG()
        Dim cmdSUM As New SqlCommand
        With cmdSUM
            .Connection = CONN.Open
            .CommandText = strSQLSUM
        End With
        Reader = cmdSUM.ExecuteReader
        Try
            Do While Reader.Read
                ' When no row matches, SUM returns NULL and CDec of that value throws. The Catch
                ' then shows 0 in both boxes.
                txtJumlah.Text = Format(CDec(Reader.GetValue(0)), "###,##0")
                txtCount.Text = Format(CDec(Reader.GetValue(1)), "###,##0")
            Loop
            CONN.Close()
        Catch ex As Exception
            txtJumlah.Text = Format(0D, "###,##0")
            txtCount.Text = Format(0D, "###,##0")
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the current row's account number into TBS_Nasabah before that form is shown for
    ''' editing. On an empty grid the text box is left untouched.
    ''' </summary>
    Sub DG_to_Text()
        If DG.RowCount < 1 Then
            Exit Sub
        Else
            ' Errors such as a missing current row are ignored, so the text box may keep its
            ' previous value.
            On Error Resume Next
            With TBS_Nasabah
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
            End With

        End If
    End Sub

    ''' <summary>
    ''' Both a double-click and the Enter key on the grid land here. An empty grid does nothing.
    ''' </summary>
    Sub DG_Click()
        If DG.RowCount < 1 Then

        Else
            ' Each branch writes the account number from column 0 into the caller's text box, runs
            ' that form's checks in the order it expects, and closes this list. That makes the
            ' list a one-shot picker for those callers.
            If Status_Form = "From Transaksi" Then
                With TBS_Transaksi
                    .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                    .CEK_Rekening()
                    .CEK_Nasabah()
                    .CEK_TTD()
                    .CEK_Jaminan()
                End With
                Me.Close()
            ElseIf Status_Form = "From Tf" Then
                With TBS_Transaksi
                    .txtNo_Rek_Tf.Text = DG.Item(0, DG.CurrentRow.Index).Value
                    .CEK_Rekening_Tf()
                End With
                Me.Close()
            ElseIf Status_Form = "From Transaksi Kolektif" Then
                With TBS_Transaksi_Kolektif
                    .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                    ' For the kolektif form, Cek_Double_Trx runs before the account is loaded,
                    ' unlike the single-transaction branch.
                    .Cek_Double_Trx()
                    .CEK_Rekening()
                    .CEK_Nasabah()
                    .CEK_Jaminan()
                End With
                Me.Close()
            ElseIf Status_Form = "From Tf Kolektif" Then
                With TBS_Transaksi_Kolektif
                    .txtNo_Rek_Tf.Text = DG.Item(0, DG.CurrentRow.Index).Value
                    .CEK_Rekening_Tf()
                End With
                Me.Close()
            ElseIf Status_Form = "From TBS Transaksi Per Nasabah" Then
                With TBS_Transaksi_Per_Nasabah
                    .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                    .CEK_Nasabah()
                End With
                Me.Close()
            ElseIf Status_Form = "From TBJ" Then
                With TBJ_Nasabah
                    .txtTBS_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                    .CEK_Textbox()
                End With
                Me.Close()
            ElseIf Status_Form = "From PB" Then
                With PB_Nasabah
                    .txtTBS_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                End With
                Me.Close()
            ElseIf Status_Form = "From TBS_Jaminan" Then
                With TBS_Jaminan
                    .txtNo_Rek_Tab.Text = DG.Item(0, DG.CurrentRow.Index).Value
                    .CEK_TBS()
                End With
                Me.Close()
            ElseIf Status_Form = "From CALDATRO" Then
                With CALDATRO_Nasabah
                    .txtTBS_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                End With
                Me.Close()
            ElseIf Status_Form = "From MoPul" Then
                With MoPul
                    .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                    .CEK_Rekening()
                    .CEK_Nasabah()
                    .CEK_Jaminan()
                End With
                Me.Close()
            Else
                ' With no recognised caller the list stays open. The customer form opens in Edit
                ' mode with the account number filled in by DG_to_Text, and CEK_Rekening then
                ' loads the account.
                Call DG_to_Text()
                With TBS_Nasabah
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
    ''' Column 9 holds the journal number. "Data Lama" and "00" follow the Data_Awal setting, and
    ''' "Auto" and "000" never count as posted. Any other value is looked up in Jurnal_Head. If no
    ''' head row is found, Posted is False.
    ''' </summary>
    Sub CEK_Posted()
        If DG.Item(9, DG.CurrentRow.Index).Value = "Data Lama" Or _
            DG.Item(9, DG.CurrentRow.Index).Value = "00" Then
            If My.Settings.Data_Awal = "Locked" Then
                Posted = True
            Else
                Posted = False
            End If
        Else
            If DG.Item(9, DG.CurrentRow.Index).Value = "Auto" Then
                Posted = False
            ElseIf DG.Item(9, DG.CurrentRow.Index).Value = "000" Then
                Posted = False
            Else
                cmdJurnal_Head = New SqlCommand
                With cmdJurnal_Head
                    .Connection = CONN.Open
                    .CommandText = "Select (Posted) From Jurnal_Head Where No_Trx=@No_Trx"
                    .Parameters.AddWithValue("@No_Trx", DG.Item(9, DG.CurrentRow.Index).Value)
                End With
                Try
                    Reader = cmdJurnal_Head.ExecuteReader
                    Posted = False
                    Do While Reader.Read
                        ' If Jurnal_Head holds several rows for one No_Trx, the last one read
                        ' decides Posted.
                        Posted = Reader.GetBoolean(0)
                    Loop
                    CONN.Close()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    CONN.Close()
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the customer whose account number is in column 0 of the current row. The connection
    ''' is closed whether or not the delete succeeds.
    ''' </summary>
    Sub DEL_TBS_Nasabah()
        Dim cmdTBS_Nasabah As New SqlCommand
        With cmdTBS_Nasabah
            .Connection = CONN.Open
            .CommandText = "DELETE FROM TBS_Nasabah WHERE No_Rek=@No_Rek"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Rek", DG.Item(0, DG.CurrentRow.Index).Value)

        End With
        Try
            cmdTBS_Nasabah.ExecuteNonQuery()
            CONN.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes every TBS_Transaksi row for the account. The delete path calls it only after CEK_TRX
    ''' found no row with a Jurnal_ID other than '00'.
    ''' </summary>
    Sub DEL_TBS_Transaksi()
        Dim cmdTBS_Nasabah As New SqlCommand
        With cmdTBS_Nasabah
            .Connection = CONN.Open
            .CommandText = "DELETE FROM TBS_Transaksi WHERE No_Rek=@No_Rek"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Rek", DG.Item(0, DG.CurrentRow.Index).Value)

        End With
        Try
            cmdTBS_Nasabah.ExecuteNonQuery()
            CONN.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' One matching row is enough, since only the first Read is checked. A failing query sets TRX
    ''' to False, and the connection is closed after the Try in both cases.
    ''' </summary>
    Sub CEK_TRX()
        Dim cmdCEK_TRX As New SqlCommand
        With cmdCEK_TRX
            .Connection = CONN.Open
            .CommandText = "Select * From TBS_Transaksi Where No_Rek=@No_Rek AND Jurnal_ID<>'00'"
            .Parameters.AddWithValue("@No_Rek", DG.Item(0, DG.CurrentRow.Index).Value)
        End With
        Try
            Reader = cmdCEK_TRX.ExecuteReader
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
    ''' Works like CEK_TRX but against TBS_Bunga, with no journal condition. Any row sets BUNGA to
    ''' True.
    ''' </summary>
    Sub CEK_BUNGA()
        Dim cmdCEK_BUNGA As New SqlCommand
        With cmdCEK_BUNGA
            .Connection = CONN.Open
            .CommandText = "Select * From TBS_Bunga Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", DG.Item(0, DG.CurrentRow.Index).Value)
        End With
        Try
            Reader = cmdCEK_BUNGA.ExecuteReader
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
    ''' Deletes the journal header whose No_Trx is in column 9 of the current row.
    ''' DELETE_DETAIL_JURNAL then removes the detail rows with the same key.
    ''' </summary>
    Sub DELETE_HEAD_JURNAL()
        cmdJurnal_Head = New SqlCommand

        With cmdJurnal_Head
            Try
                .Connection = CONN.Open
                .CommandText = "Delete From Jurnal_Head Where No_Trx=@No_Trx"
                .Parameters.AddWithValue("@No_Trx", DG.Item(9, DG.CurrentRow.Index).Value)
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try

        End With
    End Sub

    ''' <summary>
    ''' Uses the same column 9 key as DELETE_HEAD_JURNAL. Any error is shown in a message box and
    ''' the connection is closed.
    ''' </summary>
    Sub DELETE_DETAIL_JURNAL()
        cmdJurnal_Detail = New SqlCommand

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
    ''' Load only builds the SQL, so the grid stays empty until a refresh runs.
    ''' </summary>
    Private Sub TBS_Nasabah_List_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour

        Call FILTER()

        Call txtCariNama.Select()
    End Sub

    ''' <summary>
    ''' The order matters: the dataset is filled before binding, binding comes before column
    ''' formatting, and the totals use the query FILTER last built.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        Call SELECT_Nasabah()
        Call DG_NASABAH()
        Call FORMAT_DG()
        Call SUM_DG()
    End Sub

    ''' <summary>
    ''' Enter runs the search and moves focus to the grid only if rows came back. Down arrow moves
    ''' focus to the grid without searching.
    ''' </summary>
    Private Sub txtCariNama_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCariNama.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnRefresh.PerformClick()
            If DG.RowCount > 0 Then
                DG.Focus()
            End If
        ElseIf e.KeyCode = Keys.Down Then
            DG.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the SQL on every keystroke without querying the database.
    ''' </summary>
    Private Sub txtCariNama_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCariNama.TextChanged
        Call FILTER()
    End Sub

    Private Sub btnNew_Click(sender As System.Object, e As System.EventArgs) Handles btnNew.Click
        With TBS_Nasabah
            .Status = "New"
            .MdiParent = Me.MdiParent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DG_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        Call DG_Click()
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Call Me.Close()
    End Sub

    ''' <summary>
    ''' Enter works like a double-click. Delete runs the checks in sequence: linked transactions and
    ''' interest rows first, then the posted state, then the shared Editing permission, then a
    ''' confirmation.
    ''' </summary>
    Private Sub DG_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call DG_Click()
        End If

        If e.KeyCode = Keys.Delete AndAlso DG.RowCount > 0 Then
            Call CEK_TRX()
            Call CEK_BUNGA()
            ' In VB, True is -1, so -TRX and -BUNGA give 1 for True and 0 for False. The sum is 0
            ' only when both checks found nothing. For example, TRX True and BUNGA False gives 1 +
            ' 0 = 1, and the delete is refused.
            If (-TRX) + (-BUNGA) = 0 Then
                Call CEK_Posted()
                If Posted = True Then
                    MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", vbOKOnly + vbInformation)
                Else
                    ' Editing is a shared permission flag. When it is False, the user is told no
                    ' change is allowed and nothing is deleted.
                    If Editing = True Then
                        MsgBox("PERHATIAN...!!! Menghapus Nasabah yang memiliki Saldo Awal tabungan akan mengakibatkan perubahan pada Kas", vbExclamation)
                        Msg = MsgBox("Apakah Anda Yakin Akan Menghapus Nasabah Nomor " & DG.Item(0, DG.CurrentRow.Index).Value & ", dan Transaksi Jurnal Nomor " & DG.Item(9, DG.CurrentRow.Index).Value & " ?", vbQuestion + vbYesNo, "Confirm")
                        If Msg = vbYes Then
                            Call DEL_TBS_Nasabah()
                            Call DEL_TBS_Transaksi()
                            ' Rows whose journal number is "Data Lama" keep their journal entries.
                            ' Any other value, including "00", "Auto" and "000", leads to deleting
                            ' head and detail rows with that number.
                            If DG.Item(9, DG.CurrentRow.Index).Value <> "Data Lama" Then
                                Call DELETE_HEAD_JURNAL()
                                Call DELETE_DETAIL_JURNAL()
                            End If

                            ' The log reads the account number and balance from the grid row. That
                            ' row is still shown here because the grid is refreshed only
                            ' afterwards.
                            Fungsi.LOG("Delete", "Nasabah Tabungan", DG.Item("No_Rek", DG.CurrentRow.Index).Value, DG.Item("Saldo", DG.CurrentRow.Index).Value, "")

                            MsgBox("Transaksi Terhapus.", vbOKOnly + vbInformation)
                            Call btnRefresh.PerformClick()
                        End If
                    Else
                        MsgBox("Anda Tidak Dapat Melakukan Perubahan Terhadap Data Ini. ", vbExclamation)
                    End If
                End If
            Else
                MsgBox("Anda Tidak Dapat Menghapus Nasabah Ini. Terdapat Transaksi Tabungan atau Transaksi Bunga yang Terhubung dengan Nasabah Ini.", vbExclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checking or unchecking only rebuilds the SQL. The list changes on the next refresh.
    ''' </summary>
    Private Sub chkLunas_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkAktif.CheckedChanged
        Call FILTER()
    End Sub

    Private Sub DG_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DG.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right-click opens the context menu at the mouse position within the grid.
            ContextMenu.Show(DG, e.Location)
        End If
    End Sub

    Private Sub EditDataToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EditDataToolStripMenuItem.Click
        If DG.RowCount > 0 Then
            ' The posted check here only shows a message. The edit form opens afterwards in either
            ' case.
            Call CEK_Posted()
            If Posted = True Then
                MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", vbOKOnly + vbInformation)
            End If
            Call DG_to_Text()
            With TBS_Nasabah
                .Status = "Edit"
                .MdiParent = Me.MdiParent
                .Show()
                .Focus()
            End With
        Else
            MsgBox("Data Kosong.", vbInformation)
        End If
    End Sub

    Private Sub TampilkanTransaksiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TampilkanTransaksiToolStripMenuItem.Click
        If DG.RowCount > 0 Then
            With TBS_Transaksi_List
                ' In Basic mode the form opens as a standalone window rather than an MDI child.
                If Mode <> "Basic" Then
                    .MdiParent = MDI_Parent
                End If
                ' The account number is set before the refresh so the list's query uses this
                ' account.
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                .Show()
                .Focus()
                Call .btnRefresh.PerformClick()
            End With
        Else
            MsgBox("Data Kosong.", vbInformation)
        End If
    End Sub

    Private Sub TampilkanBungaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TampilkanBungaToolStripMenuItem.Click
        If DG.RowCount > 0 Then
            With TBS_Transaksi_List
                ' Status_Transaksi is set to "Bunga" before the refresh runs. Here the refresh
                ' comes before Show, the reverse of the plain transaction menu.
                .Status_Transaksi = "Bunga"
                If Mode <> "Basic" Then
                    .MdiParent = MDI_Parent
                End If
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                Call .btnRefresh.PerformClick()
                .Show()
                .Focus()
            End With
        Else
            MsgBox("Data Kosong.", vbInformation)
        End If
    End Sub

    Private Sub btnPrint_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnPrint.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' A left-click opens the print menu at the click point on the button.
            MenuCetak.Show(btnPrint, e.Location)
        End If
    End Sub

    Private Sub CetakSemuaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CetakSemuaToolStripMenuItem.Click
        ' ReportType is set before the report form is shown.
        ReportType = "TBS Daftar Nasabah"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If

            .Show()
            .Focus()
        End With
    End Sub

    Private Sub CetakPerKolektorToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CetakPerKolektorToolStripMenuItem.Click
        ' The user is told to choose a collector. The picker form is then opened with its Status
        ' set to "Daftar Nasabah".
        MsgBox("Silahkan Pilih Kolektor", vbInformation)
        With Find_Kolektor
            .Status = "Daftar Nasabah"
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub mnuInsert_Click(sender As System.Object, e As System.EventArgs) Handles mnuInsert.Click
        btnNew.PerformClick()
    End Sub

    Private Sub mnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles mnRefresh.Click
        btnRefresh.PerformClick()
    End Sub

    Private Sub JadikanJaminanKreditToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles JadikanJaminanKreditToolStripMenuItem.Click
        If DG.RowCount > 0 Then
            With TBS_Jaminan
                If Mode <> "Basic" Then .MdiParent = MDI_Parent
                .Show()
                .Focus()
                ' The form is shown first, then given the account number and asked to run
                ' CEK_Jaminan.
                .txtNo_Rek_Tab.Text = DG.Item(0, DG.CurrentRow.Index).Value
                .CEK_Jaminan()
            End With
        Else
            MsgBox("Data Kosong.", vbInformation)
        End If
    End Sub

End Class
