''' <summary>
''' Lists customer accounts from CALDATRO_Nasabah_Q in the grid DG, filtered by a name search and an
''' active-only checkbox, with the total Saldo and the row count shown underneath. The load,
''' search-text and checkbox handlers only rebuild two SQL strings (strSQLTBB_Nasabah and
''' strSQLSUM). A refresh then runs SELECT_Nasabah, DG_NASABAH, FORMAT_DG and SUM_DG in that order.
''' Selecting a row either sends its account number back to the form named by Status_Form or opens
''' CALDATRO_Nasabah for editing. The Delete key runs the linked-row and posted-state checks and
''' only deletes when they pass; the deletion removes the account and its transaction rows.
''' </summary>
Public Class CALDATRO_Nasabah_List
    ''' <summary>
    ''' Set by the calling form before this list is shown. DG_Click compares it with three exact
    ''' strings, and any other value, including Nothing, takes the edit-form branch.
    ''' </summary>
    Public Status_Form As String
    ''' <summary>
    ''' Always rebuilt together with strSQLTBB_Nasabah, so the totals use the same name and Aktif
    ''' filter as the grid, except that they have no ORDER BY.
    ''' </summary>
    Dim strSQLSUM As String
    ''' <summary>
    ''' Set by CEK_TRX and read only in DG_KeyDown, so it is only current right after CEK_TRX has
    ''' run for the current row.
    ''' </summary>
    Dim TRX As Boolean
    ''' <summary>
    ''' Set by CEK_BUNGA in the same way and read alongside TRX to decide whether a delete may go
    ''' ahead.
    ''' </summary>
    Dim BUNGA As Boolean

    ''' <summary>
    ''' Runs whatever strSQLTBB_Nasabah holds when it is called. It does not rebuild the query, so a
    ''' handler must have set the string beforehand. On any error it shows the message and closes
    ''' the connection, which can leave the dataset already cleared and therefore empty.
    ''' </summary>
    Sub SELECT_Nasabah()
        Try
            cmdCALDATRO_Nasabah = New SqlClient.SqlCommand
            With cmdCALDATRO_Nasabah
                .Connection = CONN.Open()
                .CommandType = CommandType.Text
                .CommandText = strSQLTBB_Nasabah
            End With
            daCALDATRO_Nasabah = New SqlClient.SqlDataAdapter(cmdCALDATRO_Nasabah)
            ' Fill adds rows to the existing table, so without this Clear each refresh would
            ' append a second copy of every row.
            dsCALDATRO_Nasabah.Clear()
            daCALDATRO_Nasabah.Fill(dsCALDATRO_Nasabah, "MDT_CALDATRO_Nasabah")
            CONN.Close()
            ' dtCALDATRO_Nasabah is pointed at the same table object that the grid binds to, not
            ' at a copy made here.
            dtCALDATRO_Nasabah = dsCALDATRO_Nasabah.Tables("MDT_CALDATRO_Nasabah")
        Catch ex As Exception
            MsgBox("Program Error" & vbNewLine & Err.Description)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' DataMember must match the table name used in Fill. Binding generates the columns, so
    ''' FORMAT_DG can only run after this.
    ''' </summary>
    Sub DG_NASABAH()
        With DG
            .DataSource = dsCALDATRO_Nasabah.DefaultViewManager
            .DataMember = "MDT_CALDATRO_Nasabah"
        End With
    End Sub

    Sub FORMAT_DG()
        ' Every named column must exist in CALDATRO_Nasabah_Q. A missing name makes Columns(...) return
        ' Nothing, and setting its properties then throws.
        With DG
            With .Columns("No_Rek")
                .Width = 80
            End With

            With .Columns("No_ID")
                ' A hidden column is still part of the grid, so it still counts in the positional
                ' reads DG.Item(0/9/16, ...).
                .Visible = False
                .Width = 60
            End With

            With .Columns("Nama")
                .Width = 200
            End With

            With .Columns("Alamat")
                ' DisplayIndex only moves where Alamat is drawn. Its Index, which the positional
                ' reads use, stays as the query returned it.
                .DisplayIndex = 3
                .Width = 200
            End With

            With .Columns("Jenis")
                .Width = 80
            End With

            With .Columns("Suku_Bunga")
                .HeaderText = "Int"
                .Width = 30
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' The trailing 0 forces two decimals, so 12.5 shows as 12.50 and 1234.567 shows as
                ' 1,234.57.
                .DefaultCellStyle.Format = "###,##0.#0"
            End With

            With .Columns("Tgl_Buka")
                .Width = 80
            End With

            With .Columns("JW")
                .Width = 50
            End With

            With .Columns("JT")
                .HeaderText = "J.Tempo"
                .Width = 80
            End With

            With .Columns("Penalti")
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Whole-number format with thousands separators: 1234567.8 shows as 1,234,568.
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns("Premi")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns("PBayar")
                .Width = 80
            End With

            With .Columns("Saldo_Awal")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns("Debet")
                .HeaderText = "Tarik"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns("Kredit")
                .HeaderText = "Setor"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns("Saldo")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns("Kolektor")
                .Width = 80
            End With

            With .Columns("Data_Lama")
                .Width = 60
            End With

            With .Columns("Aktif")
                .Width = 50
            End With
            
        End With
    End Sub

    ''' <summary>
    ''' The aggregate has no GROUP BY, so it returns exactly one row and the loop runs once. When
    ''' nothing matches, SUM(Saldo) is NULL and CDec of DBNull throws, so the Catch shows 0 for both
    ''' values.
    ''' </summary>
    Sub SUM_DG()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = strSQLSUM
        End With

        ' This call sits outside the Try, so a failing query here is not turned into zeros. It
        ' propagates to the caller instead.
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
        ' The guard stops DG.CurrentRow from being read on an empty grid, where it is Nothing.
        If DG.RowCount < 1 Then
            Exit Sub
        Else
            ' Errors while reading the current row are ignored, so CALDATRO_Nasabah.txtNo_Rek is left
            ' as it was.
            On Error Resume Next
            With CALDATRO_Nasabah
                ' Copies the first column of the current row as the account number the edit form
                ' loads.
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
            End With
        End If
    End Sub

    Sub DG_Click()
        If DG.RowCount < 1 Then
            Exit Sub
        ElseIf Status_Form = "From Transaksi" Then
            With CALDATRO_Transaksi
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                .CEK_Rekening()
                .CEK_Nasabah()
            End With
            Me.Close()
        ElseIf Status_Form = "From CALDATRO Transaksi Per Nasabah" Then
            With CALDATRO_Transaksi_Per_Nasabah
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                .CEK_Nasabah()
            End With
            Me.Close()
        ElseIf Status_Form = "From Perpanjang" Then
            With CALDATRO_Perpanjang
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                .CEK_Rekening()
                .CEK_Nasabah()
            End With
            Me.Close()
        Else
            ' The posted warning is informational only. The edit form is still opened afterwards
            ' with the row's account number.
            CEK_Posted()
            If Posted = True Then
                MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
            End If
            DG_to_Text()
            With CALDATRO_Nasabah
                .MdiParent = Me.MdiParent
                .Show()
                .Focus()
            End With
            Exit Sub
        End If
    End Sub

    Sub CEK_Posted()
        ' Column 16 is read by position in the SELECT * result of CALDATRO_Nasabah_Q. Adding or
        ' reordering columns in the view changes which value decides Posted. Dragging columns in
        ' the grid does not change it, because that only alters DisplayIndex.
        If DG.Item(16, DG.CurrentRow.Index).Value = 0 Then
            Posted = False
        Else
            ' A non-zero value counts as posted only while the Data_Awal setting is exactly
            ' "Locked". For example, a value of 1 with the setting "Open" gives Posted = False.
            If My.Settings.Data_Awal = "Locked" Then
                Posted = True
            Else
                Posted = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the account whose key is in the first column of the current row. It opens and closes
    ''' its own connection, so it is not in a transaction with DEL_CALDATRO_Transaksi. If that later
    ''' delete fails, this deletion still stands.
    ''' </summary>
    Sub DEL_CALDATRO_Nasabah()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "DELETE FROM CALDATRO_Nasabah WHERE No_Rek=@No_Rek"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Rek", DG.Item(0, DG.CurrentRow.Index).Value)
        End With
        Try
            cmd.ExecuteNonQuery()
            CONN.Close()
        Catch dbEx As Exception
            MessageBox.Show(dbEx.Message)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes every transaction row for the same account, including the '00' journal rows that
    ''' CEK_TRX ignores, which are the only ones still present once CEK_TRX has let the delete
    ''' through.
    ''' </summary>
    Sub DEL_CALDATRO_Transaksi()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "DELETE FROM CALDATRO_Transaksi WHERE No_Rek=@No_Rek"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Rek", DG.Item(0, DG.CurrentRow.Index).Value)
        End With
        Try
            cmd.ExecuteNonQuery()
            CONN.Close()
        Catch dbEx As Exception
            MessageBox.Show(dbEx.Message)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' TRX becomes True when at least one transaction for the account has a Jurnal_ID other than
    ''' '00'. A query error is treated as "none found", which lets the delete checks continue.
    ''' </summary>
    Sub CEK_TRX()
        Dim Cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "Select * From CALDATRO_Transaksi Where No_Rek=@No_Rek AND Jurnal_ID<>'00'"
            .Parameters.AddWithValue("@No_Rek", DG.Item(0, DG.CurrentRow.Index).Value)
        End With
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read = True Then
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
    ''' BUNGA becomes True when any CALDATRO_Bunga row references the account. As in CEK_TRX, an
    ''' error yields False.
    ''' </summary>
    Sub CEK_BUNGA()
        Dim Cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "Select * From CALDATRO_Bunga Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", DG.Item(0, DG.CurrentRow.Index).Value)
        End With
        Try
            Reader = cmd.ExecuteReader
            If Reader.Read = True Then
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
    ''' Only prepares the query strings from the current search text and checkbox. The grid stays
    ''' empty until a refresh runs.
    ''' </summary>
    Private Sub CALDATRO_Nasabah_List_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        If chkAktif.CheckState = CheckState.Unchecked Then
            ' Single quotes are doubled so the text stays inside the LIKE literal; typing ab'c
            ' becomes '%ab''c%'. An unchecked chkAktif restricts the list to Aktif=1 rows.
            strSQLTBB_Nasabah = "SELECT * FROM CALDATRO_Nasabah_Q WHERE Nama Like '%" & Replace(txtCariNama.Text, "'", "''") & "%' AND Aktif=1 Order By No_Rek"
            strSQLSUM = "SELECT SUM(Saldo),COUNT(No_Rek) FROM CALDATRO_Nasabah_Q WHERE Nama Like '%" & Replace(txtCariNama.Text, "'", "''") & "%' AND Aktif=1"
        Else
            strSQLTBB_Nasabah = "SELECT * FROM CALDATRO_Nasabah_Q WHERE Nama Like '%" & Replace(txtCariNama.Text, "'", "''") & "%' Order By No_Rek"
            strSQLSUM = "SELECT SUM(Saldo),COUNT(No_Rek) FROM CALDATRO_Nasabah_Q WHERE Nama Like '%" & Replace(txtCariNama.Text, "'", "''") & "%'"
        End If
        txtCariNama.Select()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        SELECT_Nasabah()
        DG_NASABAH()
        FORMAT_DG()
        SUM_DG()
    End Sub

    Private Sub txtCariNama_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCariNama.KeyDown
        ' Enter refreshes and then moves focus to the grid only when rows came back. Down moves
        ' focus without refreshing.
        If e.KeyCode = Keys.Enter Then
            btnRefresh.PerformClick()
            If DG.RowCount > 0 Then DG.Focus()
        ElseIf e.KeyCode = Keys.Down Then
            DG.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the stored queries in step with every keystroke without hitting the database. The new
    ''' filter takes effect on the next refresh.
    ''' </summary>
    Private Sub txtCariNama_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCariNama.TextChanged
        If chkAktif.CheckState = CheckState.Unchecked Then
            strSQLTBB_Nasabah = "SELECT * FROM CALDATRO_Nasabah_Q WHERE Nama Like '%" & Replace(txtCariNama.Text, "'", "''") & "%' AND Aktif=1 Order By No_Rek"
            strSQLSUM = "SELECT SUM(Saldo),COUNT(No_Rek) FROM CALDATRO_Nasabah_Q WHERE Nama Like '%" & Replace(txtCariNama.Text, "'", "''") & "%' AND Aktif=1"
        Else
            strSQLTBB_Nasabah = "SELECT * FROM CALDATRO_Nasabah_Q WHERE Nama Like '%" & Replace(txtCariNama.Text, "'", "''") & "%' Order By No_Rek"
            strSQLSUM = "SELECT SUM(Saldo),COUNT(No_Rek) FROM CALDATRO_Nasabah_Q WHERE Nama Like '%" & Replace(txtCariNama.Text, "'", "''") & "%'"
        End If
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        With CALDATRO_Nasabah
            .Status = "New"
            .MdiParent = Me.MdiParent
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Double-click and Enter in the grid go through the same DG_Click dispatch.
    ''' </summary>
    Private Sub DG_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        DG_Click()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub DG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        If e.KeyCode = Keys.Enter Then
            DG_Click()
        End If
        ' The CurrentRow check matters because the checks and deletes below all read
        ' DG.CurrentRow.Index.
        If e.KeyCode = Keys.Delete AndAlso DG.CurrentRow IsNot Nothing Then
            CEK_TRX()
            CEK_BUNGA()
            ' In VB True converts to -1, so the sum is 0 only when both flags are False. For
            ' example, True + False = -1 and the delete is refused.
            If TRX + BUNGA = 0 Then
                CEK_Posted()
                If Posted = True Then
                    MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
                Else
                    ' Deleting additionally requires the Editing flag; when it is False only the
                    ' refusal message is shown.
                    If Editing = True Then
                        MsgBox("PERHATIAN...!!! Menghapus Nasabah yang memiliki Saldo Awal tabungan akan mengakibatkan perubahan pada Kas", MsgBoxStyle.Exclamation)
                        ' Column 9, read by position, is shown as the journal number in the
                        ' confirmation.
                        Msg = MsgBox("Apakah Anda Yakin Akan Menghapus Nasabah Nomor " & DG.Item(0, DG.CurrentRow.Index).Value & ", dan Transaksi Jurnal Nomor " & DG.Item(9, DG.CurrentRow.Index).Value & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirm")
                        If Msg = vbYes Then
                            DEL_CALDATRO_Nasabah()
                            DEL_CALDATRO_Transaksi()
                            ' The grid still holds the deleted row here because no refresh has run
                            ' yet, so LOG can read its No_Rek and Saldo. Refreshing before this
                            ' line would lose them.
                            LOG("Delete", "Nasabah TBJ", DG.Item("No_Rek", DG.CurrentRow.Index).Value, DG.Item("Saldo", DG.CurrentRow.Index).Value, "")
                            MsgBox("Transaksi Terhapus.", MsgBoxStyle.Information)
                            btnRefresh.PerformClick()
                        End If
                    Else
                        MsgBox("Anda Tidak Dapat Melakukan Perubahan Terhadap Data Ini. ", MsgBoxStyle.Exclamation)
                    End If
                End If
            Else
                MsgBox("Anda Tidak Dapat Menghapus Nasabah Ini. Terdapat Transaksi Tabungan atau Transaksi Bunga yang Terhubung dengan Nasabah Ini.", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rebuild as the text handler, triggered by chkAktif. Checked drops the Aktif=1
    ''' condition, so inactive accounts are listed as well.
    ''' </summary>
    Private Sub chkLunas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAktif.CheckedChanged
        If chkAktif.CheckState = CheckState.Unchecked Then
            strSQLTBB_Nasabah = "SELECT * FROM CALDATRO_Nasabah_Q WHERE Nama Like '%" & Replace(txtCariNama.Text, "'", "''") & "%' AND Aktif=1 Order By No_Rek"
            strSQLSUM = "SELECT SUM(Saldo),COUNT(No_Rek) FROM CALDATRO_Nasabah_Q WHERE Nama Like '%" & Replace(txtCariNama.Text, "'", "''") & "%' AND Aktif=1"
        Else
            strSQLTBB_Nasabah = "SELECT * FROM CALDATRO_Nasabah_Q WHERE Nama Like '%" & Replace(txtCariNama.Text, "'", "''") & "%' Order By No_Rek"
            strSQLSUM = "SELECT SUM(Saldo),COUNT(No_Rek) FROM CALDATRO_Nasabah_Q WHERE Nama Like '%" & Replace(txtCariNama.Text, "'", "''") & "%'"
        End If
    End Sub

    Private Sub DG_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DG.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Only opens the menu at the click point. The menu items act on DG.CurrentRow, so they
            ' use whichever row was current when the menu opened.
            Me.ContextMenu.Show(Me.DG, e.Location)
        End If
    End Sub

    ''' <summary>
    ''' Same path as the edit branch of DG_Click, but an empty grid gets a message instead of
    ''' silently doing nothing.
    ''' </summary>
    Private Sub EditDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditDataToolStripMenuItem.Click
        If DG.RowCount > 0 Then
            CEK_Posted()
            If Posted = True Then
                MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
            End If
            DG_to_Text()
            With CALDATRO_Nasabah
                .MdiParent = Me.MdiParent
                .Show()
                .Focus()
            End With
        Else
            MsgBox("Data Kosong.", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' The account number is set and the list is refreshed before Show, so the transaction list
    ''' opens already filled. MdiParent is only assigned when Mode is not "Basic".
    ''' </summary>
    Private Sub TampilkanTransaksiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TampilkanTransaksiToolStripMenuItem.Click
        If DG.RowCount > 0 Then
            With CALDATRO_Transaksi_List
                If Mode <> "Basic" Then
                    .MdiParent = MDI_Parent
                End If

                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                .btnRefresh.PerformClick()
                .Show()
                .Focus()
            End With
        Else
            MsgBox("Data Kosong.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub TampilkanBungaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TampilkanBungaToolStripMenuItem.Click
        If DG.RowCount > 0 Then
            With CALDATRO_Transaksi_List
                ' Status_Transaksi is set before the refresh click so that the refresh it triggers
                ' sees the Bunga mode.
                .Status_Transaksi = "Bunga"
                If Mode <> "Basic" Then
                    .MdiParent = MDI_Parent
                End If
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                .btnRefresh.PerformClick()
                .Show()
                .Focus()
            End With
        Else
            MsgBox("Data Kosong.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub btnPrint_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnPrint.MouseClick
        ' Only a left click opens the print menu, positioned at the click point on the button.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MenuCetak.Show(Me.btnPrint, e.Location)
        End If
    End Sub

    Private Sub CetakSemuaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CetakSemuaToolStripMenuItem.Click
        ' ReportType is set before Reports_General is shown, so the report form can see which
        ' report to build.
        ReportType = "CALDATRO Daftar Nasabah"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub CetakPerKolektorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CetakPerKolektorToolStripMenuItem.Click
        ' The per-collector report goes through Find_Kolektor, with Status set to "CALDATRO
        ' Nasabah".
        MsgBox("Silahkan Pilih Kolektor", MsgBoxStyle.Information)
        With Find_Kolektor
            .Status = "CALDATRO Nasabah"
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub mnuInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsert.Click
        ' The menu items reuse the button handlers through PerformClick, so the menus and buttons
        ' run the same code.
        btnNew.PerformClick()
    End Sub

    Private Sub mnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnRefresh.Click
        btnRefresh.PerformClick()
    End Sub
End Class
