' Lists customer account rows from the KRK_Nasabah_Q view in a grid, filtered by a name search and
' an active-only checkbox, and shows their total Saldo and row count. The load, search-text and
' checkbox handlers build two matching SQL strings, and Refresh runs SELECT_Nasabah, DG_NASABAH,
' FORMAT_DG and SUM_DG on them in that order. Choosing a row either hands its account number to
' the calling form named in Status_Form or opens the KRK_Nasabah editor. Delete first checks for
' linked KRK_Transaksi and KRK_Bunga rows and the posting state. It then removes the account, its
' transactions and, for a journal number other than Auto, its journal rows. Each database step
' opens CONN and closes it again.
Imports System.Data.SqlClient

Public Class KRK_Nasabah_List
    ''' <summary>
    ''' Set by the form that opens this list. DG_Click compares it with four exact strings, and any
    ''' other value, including Nothing, makes a chosen row open the KRK_Nasabah editor instead of
    ''' returning to a caller.
    ''' </summary>
    Public Status_Form As String
    ''' <summary>
    ''' Totals query for SUM_DG. It is rebuilt together with strSQLKRK_Nasabah in each place that
    ''' builds them, so the totals use the same filter as the list.
    ''' </summary>
    Dim strSQLSUM As String
    ''' <summary>
    ''' TRX and BUNGA are set by CEK_TRX and CEK_BUNGA just before DG_KeyDown reads them; a lookup
    ''' error leaves them False.
    ''' </summary>
    Dim TRX As Boolean
    Dim BUNGA As Boolean
    ''' <summary>
    ''' Runs strSQLKRK_Nasabah into the MDT_KRK_Nasabah table of dsKRK_Nasabah. The data set is
    ''' cleared first so a refresh replaces the rows rather than appending to them.
    ''' </summary>
    Sub SELECT_Nasabah()
        Try
            cmdKRK_Nasabah = New SqlClient.SqlCommand
            With cmdKRK_Nasabah
                .Connection = CONN.Open
                .CommandType = CommandType.Text
                .CommandText = strSQLKRK_Nasabah
            End With
            daKRK_Nasabah = New SqlClient.SqlDataAdapter(cmdKRK_Nasabah)
            dsKRK_Nasabah.Clear()
            daKRK_Nasabah.Fill(dsKRK_Nasabah, "MDT_KRK_Nasabah")
            CONN.Close()
            dtKRK_Nasabah = dsKRK_Nasabah.Tables("MDT_KRK_Nasabah")
        Catch ex As Exception
            MsgBox("Program Error" & vbCrLf & Err.Description)
            CONN.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Binds the grid through the data set's DefaultViewManager, with DataMember picking the filled
    ''' table. This must come after SELECT_Nasabah and before FORMAT_DG, since the columns FORMAT_DG
    ''' names exist only once the grid is bound.
    ''' </summary>
    Sub DG_NASABAH()
        With DG
            .DataSource = dsKRK_Nasabah.DefaultViewManager
            .DataMember = "MDT_KRK_Nasabah"
        End With
    End Sub
    ''' <summary>
    ''' Looks up each column by name, so a name absent from the view's result makes Columns return
    ''' Nothing and the With on it throws. Money columns use ###,##0, so 1500000 shows as 1,500,000;
    ''' the two rate columns use ###,##0.#0, so 1234.5 shows as 1,234.50.
    ''' </summary>
    Sub FORMAT_DG()
        With DG
            With .Columns("No_Rek")
                .Width = 80
            End With
            With .Columns("No_ID")
                ' No_ID stays in the bound data but is hidden from view.
                .Visible = False
                .Width = 60
            End With
            With .Columns("Nama")
                .Width = 200
            End With
            With .Columns("Alamat")
                ' DisplayIndex moves only the on-screen position; positional reads such as
                ' DG.Item(17, ...) still use the column's index in the bound table.
                .DisplayIndex = 3
                .Width = 200
            End With
            With .Columns("Bunga_Giro")
                .HeaderText = "Bunga Giro"
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns("Suku_Bunga")
                .HeaderText = "Bunga RC"
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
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
            With .Columns("Limit")
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Adm")
                ' Adm is labelled Provisi and Materai below is labelled Administrasi; only the
                ' header text changes, and code still refers to the column names.
                .HeaderText = "Provisi"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Materai")
                .HeaderText = "Administrasi"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Saldo_Awal")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Debet")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Kredit")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Saldo")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("No_PK")
                .Width = 100
            End With
            With .Columns("Jaminan")
                .Width = 100
            End With
            With .Columns("Data_Lama")
                .Width = 60
            End With
            With .Columns("Aktif")
                .Width = 50
            End With
            With .Columns("Jurnal_ID")
                .Width = 50
            End With
        End With
    End Sub
    ''' <summary>
    ''' Reads one row from strSQLSUM: column 0 is SUM(Saldo) for txtJumlah and column 1 the count
    ''' for txtCount. When no row matches the filter, SUM returns NULL, CDec fails on it, and the
    ''' Catch shows 0 in both boxes.
    ''' </summary>
    Sub SUM_DG()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = strSQLSUM
        End With
        Reader = cmd.ExecuteReader
        Try
            Do While Reader.Read = True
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

    Sub DG_to_Text()
        On Error Resume Next
        With KRK_Nasabah
            .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
        End With
    End Sub

    ''' <summary>
    ''' Shared by double-click and Enter. When Status_Form names a caller, column 0 of the row goes
    ''' into that form's txtNo_Rek, its check routines reload it, and this list closes. The
    ''' transaction and Perpanjang callers run CEK_Rekening before CEK_Nasabah, the other two run
    ''' only CEK_Nasabah. Otherwise the KRK_Nasabah editor opens as an MDI child of the same parent.
    ''' </summary>
    Sub DG_Click()
        If DG.RowCount < 1 Then
            Exit Sub
        End If
        If Status_Form = "From Transaksi" Then
            With KRK_Transaksi
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                .CEK_Rekening()
                .CEK_Nasabah()
            End With
            Me.Close()
        ElseIf Status_Form = "From Perpanjang" Then
            With KRK_Perpanjang
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                .CEK_Rekening()
                .CEK_Nasabah()
            End With
            Me.Close()
        ElseIf Status_Form = "From KRK Transaksi Per Nasabah" Then
            With KRK_Transaksi_Per_Nasabah
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                .CEK_Nasabah()
            End With
            Me.Close()
        ElseIf Status_Form = "From KRK Rekening Koran" Then
            With KRK_Rekening_Koran
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                .CEK_Nasabah()
            End With
            Me.Close()
        Else
            ' A posted row only produces a warning here; the editor still opens afterwards.
            CEK_Posted()
            If Posted = True Then
                MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
            End If
            DG_to_Text()
            With KRK_Nasabah
                .MdiParent = Me.MdiParent
                .Show()
                .Focus()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Sets Posted for the current row. When column 17 is 0, column 19 is a journal number: Auto
    ''' means no journal and so not posted, and any other value has its Jurnal_Head.Posted read. Any
    ''' other column 17 value defers to the Data_Awal setting, giving True only for Locked. Example:
    ''' column 17 = 0 with column 19 = Auto gives False without a query, and column 17 = 1 with
    ''' Data_Awal Locked gives True.
    ''' </summary>
    Sub CEK_Posted()
        If DG.Item(17, DG.CurrentRow.Index).Value = 0 Then
            If DG.Item(19, DG.CurrentRow.Index).Value = "Auto" Then
                Posted = False
            Else
                cmdJurnal_Head = New SqlClient.SqlCommand
                With cmdJurnal_Head
                    .Connection = CONN.Open
                    .CommandText = "Select (Posted) From Jurnal_Head Where No_Trx=@No_Trx"
                    .Parameters.AddWithValue("@No_Trx", DG.Item(19, DG.CurrentRow.Index).Value)
                End With
                Try
                    Reader = cmdJurnal_Head.ExecuteReader
                    Posted = False
                    Do While Reader.Read = True
                        ' Posted is reset before this loop. If no Jurnal_Head row matches, it
                        ' stays False.
                        Posted = Reader.GetBoolean(0)
                    Loop
                    CONN.Close()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    CONN.Close()
                End Try
            End If
        Else
            If My.Settings.Data_Awal = "Locked" Then
                Posted = True
            Else
                Posted = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes by column 0 of the current row. Each delete routine opens and closes CONN itself and
    ''' reports its own error, so a failed step does not stop the delete handler from running the
    ''' next one.
    ''' </summary>
    Sub DEL_KRK_Nasabah()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "DELETE FROM KRK_Nasabah WHERE No_Rek=@No_Rek"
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
    Sub DEL_KRK_Transaksi()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "DELETE FROM KRK_Transaksi WHERE No_Rek=@No_Rek"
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
    ''' TRX becomes True when at least one KRK_Transaksi row for the account has a Jurnal_ID other
    ''' than '00'. Rows with '00' do not block deletion, and DEL_KRK_Transaksi later removes them
    ''' together with the account.
    ''' </summary>
    Sub CEK_TRX()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "Select * From KRK_Transaksi Where No_Rek=@No_Rek AND Jurnal_ID<>'00'"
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
        ' CONN is closed outside the Try, so it runs after a hit, a miss or a failure.
        CONN.Close()
    End Sub
    ''' <summary>
    ''' BUNGA becomes True when any KRK_Bunga row exists for the account, whatever it contains.
    ''' </summary>
    Sub CEK_BUNGA()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "Select * From KRK_Bunga Where No_Rek=@No_Rek"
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
    ''' Removes the journal header whose No_Trx is column 19. The delete handler calls it only after
    ''' DELETE_DETAIL_JURNAL, and only when column 17 is 0 and column 19 is not Auto, the same case
    ''' in which CEK_Posted queries Jurnal_Head.
    ''' </summary>
    Sub DELETE_HEAD_JURNAL()
        cmdJurnal_Head = New SqlClient.SqlCommand
        With cmdJurnal_Head
            Try
                .Connection = CONN.Open
                .CommandText = "Delete From Jurnal_Head Where No_Trx=@No_Trx"
                .Parameters.AddWithValue("@No_Trx", DG.Item(19, DG.CurrentRow.Index).Value)
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                ' GetCurrentMethod().Name puts the routine's name into the message, which tells
                ' the two journal deletes apart.
                MsgBox(Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
                CONN.Close()
            End Try
        End With
    End Sub
    Sub DELETE_DETAIL_JURNAL()
        cmdJurnal_Detail = New SqlClient.SqlCommand
        With cmdJurnal_Detail
            Try
                .Connection = CONN.Open
                .CommandText = "Delete From Jurnal_Detail Where No_Trx=@No_Trx"
                .Parameters.AddWithValue("@No_Trx", DG.Item(19, DG.CurrentRow.Index).Value)
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                MsgBox(Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
                CONN.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Builds both query strings from the search box and the checkbox but loads nothing, so the
    ''' grid stays empty until Refresh or Enter. With the checkbox unchecked, only Aktif=1 rows are
    ''' listed and counted. Quotes in the search are doubled, so typed ab'c becomes Nama Like
    ''' '%ab''c%'.
    ''' </summary>
    Private Sub KRK_Nasabah_List_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        BackColor = My.Settings.FormColour
        If chkAktif.CheckState = CheckState.Unchecked Then
            strSQLKRK_Nasabah = "SELECT * FROM KRK_Nasabah_Q WHERE Nama Like '%" & txtCariNama.Text.Replace("'", "''") & "%' AND Aktif=1 Order By No_Rek"
            strSQLSUM = "SELECT SUM(Saldo),Count(No_Rek) FROM KRK_Nasabah_Q WHERE Nama Like '%" & txtCariNama.Text.Replace("'", "''") & "%' AND Aktif=1"
        Else
            strSQLKRK_Nasabah = "SELECT * FROM KRK_Nasabah_Q WHERE Nama Like '%" & txtCariNama.Text.Replace("'", "''") & "%' Order By No_Rek"
            strSQLSUM = "SELECT SUM(Saldo),Count(No_Rek) FROM KRK_Nasabah_Q WHERE Nama Like '%" & txtCariNama.Text.Replace("'", "''") & "%'"
        End If

        txtCariNama.Select()
    End Sub
    ''' <summary>
    ''' The order matters: the data set is filled before binding, binding comes before FORMAT_DG's
    ''' column lookups, and SUM_DG runs its own query with the same filter.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        SELECT_Nasabah()
        DG_NASABAH()
        FORMAT_DG()
        SUM_DG()
    End Sub
    ''' <summary>
    ''' Enter refreshes and moves focus to the grid only when rows came back, so an empty result
    ''' leaves the cursor in the search box. Down moves to the grid without refreshing.
    ''' </summary>
    Private Sub txtCariNama_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCariNama.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnRefresh.PerformClick()
            If DG.RowCount > 0 Then
                DG.Focus()
            End If
        Else
            If e.KeyCode = Keys.Down Then
                DG.Focus()
            End If
        End If
    End Sub

    Private Sub txtCariNama_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCariNama.TextChanged
        ' Both queries are rebuilt here, following the active checkbox.
        If chkAktif.CheckState = CheckState.Unchecked Then
            strSQLKRK_Nasabah = "SELECT * FROM KRK_Nasabah_Q Where Nama Like '%" & txtCariNama.Text.Replace("'", "''") & "%' AND Aktif=1  Order By No_Rek"
            strSQLSUM = "SELECT SUM(Saldo),Count(No_Rek) FROM KRK_Nasabah_Q WHERE Nama Like '%" & txtCariNama.Text.Replace("'", "''") & "%' AND Aktif=1"
        Else
            strSQLKRK_Nasabah = "SELECT * FROM KRK_Nasabah_Q Where Nama Like '%" & txtCariNama.Text.Replace("'", "''") & "%' Order By No_Rek"
            strSQLSUM = "SELECT SUM(Saldo),Count(No_Rek) FROM KRK_Nasabah_Q WHERE Nama Like '%" & txtCariNama.Text.Replace("'", "''") & "%'"
        End If
    End Sub
    ''' <summary>
    ''' Sets the editor's Status to New before showing it; the edit paths leave Status as it is and
    ''' fill txtNo_Rek instead.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        With KRK_Nasabah
            .Status = "New"
            .MdiParent = Me.MdiParent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DG_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        DG_Click()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter behaves like a double click. Delete removes anything only after several checks pass in
    ''' turn: no linked transactions or interest rows, not posted, Editing allowed, and a Yes to the
    ''' confirmation.
    ''' </summary>
    Private Sub DG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        If e.KeyCode = Keys.Enter Then
            DG_Click()
        End If
        If e.KeyCode = Keys.Delete AndAlso DG.CurrentRow IsNot Nothing Then
            CEK_TRX()
            CEK_BUNGA()
            ' In this sum each True counts as -1, so the result is 0 only when TRX and BUNGA are
            ' both False; one True gives -1 and both give -2.
            If (TRX = True) + (BUNGA = True) = 0 Then
                CEK_Posted()
                If Posted = True Then
                    MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
                    Exit Sub
                End If
                If Editing = True Then
                    Msg = MsgBox("Apakah Anda Yakin Akan Menghapus Nasabah Nomor " & DG.Item(0, DG.CurrentRow.Index).Value & ", dan Transaksi Jurnal Nomor " & DG.Item(19, DG.CurrentRow.Index).Value & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, "Confirm")
                    If Msg = MsgBoxResult.Yes Then
                        DEL_KRK_Nasabah()
                        DEL_KRK_Transaksi()
                        ' Same test as CEK_Posted: journal rows are deleted only when column 17 is
                        ' 0 and column 19 holds a real journal number, and details go before the
                        ' header.
                        If DG.Item(17, DG.CurrentRow.Index).Value = 0 Then
                            If DG.Item(19, DG.CurrentRow.Index).Value <> "Auto" Then
                                DELETE_DETAIL_JURNAL()
                                DELETE_HEAD_JURNAL()
                            End If
                        End If
                        ' LOG and the message run before the refresh because they read No_Rek and
                        ' Saldo from the current grid row, which the refresh replaces.
                        Call LOG("Delete", "Nasabah Kredit RC", DG.Item("No_Rek", DG.CurrentRow.Index).Value, DG.Item("Saldo", DG.CurrentRow.Index).Value, "")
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
    ''' Handles chkAktif despite its name. It only rebuilds the queries; the grid changes on the
    ''' next refresh.
    ''' </summary>
    Private Sub chkLunas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAktif.CheckedChanged
        If chkAktif.CheckState = CheckState.Unchecked Then
            strSQLKRK_Nasabah = "SELECT * FROM KRK_Nasabah_Q WHERE Nama Like '%" & txtCariNama.Text.Replace("'", "''") & "%' AND Aktif=1 Order By No_Rek"
            strSQLSUM = "SELECT SUM(Saldo),Count(No_Rek) FROM KRK_Nasabah_Q WHERE Nama Like '%" & txtCariNama.Text.Replace("'", "''") & "%' AND Aktif=1"
        Else
            strSQLKRK_Nasabah = "SELECT * FROM KRK_Nasabah_Q WHERE Nama Like '%" & txtCariNama.Text.Replace("'", "''") & "%' Order By No_Rek"
            strSQLSUM = "SELECT SUM(Saldo),Count(No_Rek) FROM KRK_Nasabah_Q WHERE Nama Like '%" & txtCariNama.Text.Replace("'", "''") & "%'"
        End If
    End Sub

    ''' <summary>
    ''' Right-click shows ContextMenu at the pointer inside the grid; the menu items then act on
    ''' DG.CurrentRow.
    ''' </summary>
    Private Sub DG_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DG.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenu.Show(DG, e.Location)
        End If
    End Sub

    ''' <summary>
    ''' Runs the same steps as the fallback branch of DG_Click, with a message for an empty grid.
    ''' </summary>
    Private Sub EditDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditDataToolStripMenuItem.Click
        If DG.RowCount > 0 Then
            CEK_Posted()
            If Posted = True Then
                MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
            End If
            DG_to_Text()
            With KRK_Nasabah
                .MdiParent = Me.MdiParent
                .Show()
                .Focus()
            End With
        Else
            MsgBox("Data Kosong.", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Fills txtNo_Rek in KRK_Transaksi_List and refreshes that form before showing it, so it opens
    ''' already listing this account. In Basic mode MdiParent is left unset.
    ''' </summary>
    Private Sub TampilkanTransaksiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TampilkanTransaksiToolStripMenuItem.Click
        If DG.RowCount > 0 Then
            With KRK_Transaksi_List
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
            With KRK_Transaksi_List
                ' Status_Transaksi is set before the refresh so that the refresh already uses it.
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

    Private Sub CetakSemuaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReportType = "KRK Daftar Nasabah"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub CetakPerKolektorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("Silahkan Pilih Kolektor", MsgBoxStyle.Information)
        With Find_Kolektor
            .Status = "KRK Nasabah"
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Both menu items click the matching button, so each path runs through one handler.
    ''' </summary>
    Private Sub mnuInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsert.Click
        btnNew.PerformClick()
    End Sub

    Private Sub mnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnRefresh.Click
        btnRefresh.PerformClick()
    End Sub
End Class
