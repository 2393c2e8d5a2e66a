' Lists PIUTANG_B_Header_Q rows whose Tgl_Bayar falls in the chosen date range, optionally limited
' by a No_Trx prefix built from the branch and computer settings, and shows totals of four money
' columns. Refresh turns the two checkboxes into a query and LIKE pattern, stored in strSQLPB_Head
' and KodeFilter, then fills, binds, formats and sums the grid in that order. The Delete key runs
' two guard checks, then a chain of single-table deletes keyed on cells of the current grid row.
' Reprint loads a Crystal report, fills its parameters from one joined query and prints it. Most
' methods share results through form fields and shared variables such as CONN, Reader and Posted,
' not through return values.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Public Class PB_Angsuran_List
    ''' <summary>
    ''' Set by CEK_Trx. True when the same No_Rek has a row with a higher No_Angsuran than the
    ''' selected row, and also when that check throws. DG_KeyDown refuses the delete while it is
    ''' True.
    ''' </summary>
    Dim AngsuranBiger As Boolean
    Dim KodeFilter As String = ""
    ''' <summary>
    ''' Outcome of DELETE_PB_Header. DG_KeyDown stops the delete chain when it is False.
    ''' </summary>
    Dim HeaderTerhapus As Boolean
    ''' <summary>
    ''' Set True by GET_PARAMETER when any step throws, so that mnuReprint_Click skips printing.
    ''' </summary>
    Dim ParameterGagal As Boolean

    ''' <summary>
    ''' Runs whatever text btnRefresh_Click left in strSQLPB_Head, so it must not be called before
    ''' that handler has set the query and KodeFilter. The pickers' time part is dropped by .Date.
    ''' </summary>
    Sub SELECT_PB_Header()
        cmdPB_Head = New SqlClient.SqlCommand
        With cmdPB_Head
            .Connection = CONN.Open
            .CommandType = CommandType.Text
            .CommandText = strSQLPB_Head
            .Parameters.AddWithValue("@Kode", KodeFilter)
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
        End With
        Try
            daPB_Head = New SqlClient.SqlDataAdapter(cmdPB_Head)
            ' Fill adds rows to an existing table, so the set is cleared first to keep rows from
            ' the previous refresh out. If Fill then fails, the grid is left empty.
            dsPB_Head.Clear()
            daPB_Head.Fill(dsPB_Head, "MDT_PB_Head")
            dtPB_Head = dsPB_Head.Tables("MDT_PB_Head")
            CONN.Close()
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' DG_PB_Head binds through the view manager with DataMember naming the filled table. The
    ''' grid's columns then follow the query's column order, which FORMAT_DG relies on.
    ''' </summary>
    Sub DG_PB_Head()
        With DG
            .DataSource = dsPB_Head.DefaultViewManager
            .DataMember = "MDT_PB_Head"
        End With
    End Sub

    ''' <summary>
    ''' Addresses columns by position, so the grid needs at least ten columns in the order
    ''' PIUTANG_B_Header_Q returns them. Columns 6 to 9 are right-aligned whole numbers with group
    ''' separators. For example, 1234567.6 shows as 1,234,568 under a culture that uses commas.
    ''' </summary>
    Sub FORMAT_DG()
        With DG
            .Columns(0).Width = 90
            .Columns(1).Width = 80
            .Columns(2).Width = 150
            With .Columns(3)
                .HeaderText = "No"
                .Width = 30
            End With
            .Columns(4).Width = 70
            With .Columns(5)
                .HeaderText = "Tgl_Angsur"
                .Width = 70
            End With

            With .Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns(8)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns(9)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

        End With
    End Sub

    Sub SUM_DG()
        Dim Command As New SqlClient.SqlCommand
        With Command
            .Connection = CONN.Open
            ' The three conditions cover every checkbox combination. Neither box checked uses a
            ' branch-plus-computer prefix, only chkAllKomputer uses a branch prefix, and
            ' chkAllCabang drops the prefix whatever chkAllKomputer says.
            If chkAllCabang.Checked = False And chkAllKomputer.Checked = False Then
                .CommandText = "Select SUM([Pokok]), SUM([Bunga]), SUM([Denda]),SUM([Jumlah]) From " & _
                               "PIUTANG_B_Header_Q Where No_Trx LIKE @Kode AND " & _
                               "Tgl_Bayar Between @Dari AND @Sampai AND " & _
                               "Jurnal_ID<>'Data Lama'"
                .Parameters.AddWithValue("@Kode", My.Settings.KodeCabang & My.Settings.IDKomputer & "%")
            ElseIf chkAllKomputer.Checked = True And chkAllCabang.Checked = False Then
                'Tampilkan Semua Komputer Dalam Satu Cabang
                .CommandText = "Select SUM([Pokok]), SUM([Bunga]), SUM([Denda]),SUM([Jumlah]) From " & _
                               "PIUTANG_B_Header_Q Where No_Trx LIKE @Kode AND " & _
                               "Tgl_Bayar Between @Dari AND @Sampai AND " & _
                               "Jurnal_ID<>'Data Lama'"
                .Parameters.AddWithValue("@Kode", My.Settings.KodeCabang & "%")
            ElseIf chkAllCabang.Checked = True Then
                .CommandText = "Select SUM([Pokok]), SUM([Bunga]), SUM([Denda]),SUM([Jumlah]) From " & _
                               "PIUTANG_B_Header_Q Where " & _
                               "Tgl_Bayar Between @Dari AND @Sampai AND " & _
                               "Jurnal_ID<>'Data Lama'"
            End If
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
        End With
        ' When no row matches, SUM still returns one row of NULLs. CDec on DBNull then throws, and
        ' the Catch writes 0 into all four boxes.
        Reader = Command.ExecuteReader
        Try
            While Reader.Read
                txtPokok.Text = Format(CDec(Reader.GetValue(0)), "###,##0")
                txtBunga.Text = Format(CDec(Reader.GetValue(1)), "###,##0")
                txtDenda.Text = Format(CDec(Reader.GetValue(2)), "###,##0")
                txtJumlah.Text = Format(CDec(Reader.GetValue(3)), "###,##0")
            End While
            CONN.Close()
        Catch ex As Exception
            txtPokok.Text = Format(0D, "###,##0")
            txtBunga.Text = Format(0D, "###,##0")
            txtDenda.Text = Format(0D, "###,##0")
            txtJumlah.Text = Format(0D, "###,##0")
            CONN.Close()
        End Try
    End Sub

    Sub CEK_Posted()
        ' For "Auto" rows no journal is read, so Posted stays False as reset here.
        Posted = False
        If DG.Item(10, DG.CurrentRow.Index).Value = "Auto" Then Exit Sub
        cmdJurnal_Head = New SqlClient.SqlCommand
        With cmdJurnal_Head
            .Connection = CONN.Open
            ' Reads the Posted flag of the journal whose No_Trx is the grid's column 10.
            .CommandText = "Select (Posted) From Jurnal_Head Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", DG.Item(10, DG.CurrentRow.Index).Value)
            Try
                Reader = cmdJurnal_Head.ExecuteReader
                ' If no Jurnal_Head row matches, Posted likewise stays False.
                While Reader.Read
                    ' If several Jurnal_Head rows match, the last one read decides Posted.
                    Posted = Reader.GetBoolean(0)
                End While
                Reader.Close()
                CONN.Close()
            Catch ex As Exception
                MsgBox("ERROR Read Jurnal_ID " & ex.Message, MsgBoxStyle.Critical)
                CONN.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' CEK_Trx looks for any PIUTANG_B_Header row on the same No_Rek (column 1) with a larger
    ''' No_Angsuran than column 3. Only the existence of a first row matters, so only the row with
    ''' the largest number can pass this check.
    ''' </summary>
    Sub CEK_Trx()
        Dim Command As New SqlClient.SqlCommand
        With Command
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM PIUTANG_B_Header Where " & _
                           "No_Rek=@No_Rek AND " & _
                           "No_Angsuran>@No_Angsuran"
            .Parameters.AddWithValue("@No_Rek", DG.Item(1, DG.CurrentRow.Index).Value)
            .Parameters.AddWithValue("@No_Angsuran", DG.Item(3, DG.CurrentRow.Index).Value)
        End With
        Try
            Reader = Command.ExecuteReader
            If Reader.Read Then
                AngsuranBiger = True
            Else
                AngsuranBiger = False
            End If
            Reader.Close()
            CONN.Close()
        Catch ex As Exception
            ' A failed query counts as a later installment, so the delete is refused.
            AngsuranBiger = True
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected receipt by column 0. HeaderTerhapus becomes True whenever the statement
    ''' runs without error, even if no row was affected, because the affected-row count is not read.
    ''' </summary>
    Sub DELETE_PB_Header()
        Dim Command As New SqlClient.SqlCommand
        With Command
            .Connection = CONN.Open
            .CommandText = "DELETE FROM PIUTANG_B_Header Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", DG.Item(0, DG.CurrentRow.Index).Value)
        End With
        Try
            Command.ExecuteNonQuery()
            HeaderTerhapus = True
            CONN.Close()
        Catch ex As Exception
            HeaderTerhapus = False
            MsgBox("ERROR Delete PIUTANG_B_Header " & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes PIUTANG_B_Kurang rows keyed by the receipt's No_Trx. Errors are swallowed without a
    ''' message, so the delete chain carries on regardless.
    ''' </summary>
    Sub DELETE_PB_Kurang()
        Dim Command As New SqlClient.SqlCommand
        With Command
            .Connection = CONN.Open
            .CommandText = "DELETE FROM PIUTANG_B_Kurang Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", DG.Item(0, DG.CurrentRow.Index).Value)
        End With
        Try
            Command.ExecuteNonQuery()
            CONN.Close()
        Catch ex As Exception
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Finds the highest remaining No_Trx in PIUTANG_B_Kurang for the account and sets its Lunas to
    ''' 0. DG_KeyDown calls it right after DELETE_PB_Kurang, so the row just removed can no longer
    ''' be picked as the maximum.
    ''' </summary>
    Sub Update_PB_Kurang()
        Dim No_Trx As String
        'Pencarian Nomor Kurang Terakhir
        Dim SearchID As New SqlClient.SqlCommand("SELECT MAX([No_Trx]) AS MaxID " & _
                                                 "FROM PIUTANG_B_Kurang " & _
                                                 "WHERE No_Rek=@No_Rek", CONN.Open)
        SearchID.Parameters.AddWithValue("@No_Rek", DG.Item(1, DG.CurrentRow.Index).Value)
        Dim Result As Object = SearchID.ExecuteScalar
        ' MAX over zero rows gives DBNull. No_Trx is then Nothing and no row is updated, whether
        ' the UPDATE runs or its error is caught below.
        If Result Is System.DBNull.Value Then
            No_Trx = Nothing
        Else
            No_Trx = CType(Result, String)
        End If

        Dim Update As New SqlClient.SqlCommand
        With Update
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", No_Trx)
            .Parameters.AddWithValue("@No_Rek", DG.Item(1, DG.CurrentRow.Index).Value)
            .CommandText = "UPDATE PIUTANG_B_Kurang SET Lunas=0 WHERE No_Trx=@No_Trx " & _
                         "And No_Rek=@No_Rek"
        End With
        Try
            Update.ExecuteNonQuery()
            CONN.Close()
        Catch
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes TBS_Transaksi rows whose No_Trx equals the grid's column 13. If that cell has no
    ''' matching rows, nothing is deleted.
    ''' </summary>
    Sub DELETE_TBS()
        Dim Command As New SqlClient.SqlCommand
        With Command
            .Connection = CONN.Open
            .CommandText = "DELETE FROM TBS_Transaksi Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", DG.Item(13, DG.CurrentRow.Index).Value)
        End With
        Try
            Command.ExecuteNonQuery()
            CONN.Close()
        Catch ex As Exception
            MsgBox("ERROR Delete TBS_Transaksi " & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes the journal header keyed by column 10, the same key CEK_Posted read. DG_KeyDown
    ''' calls this only when the cell is not "Auto".
    ''' </summary>
    Sub DELETE_Jurnal_Head()
        Dim Command As New SqlClient.SqlCommand
        With Command
            .Connection = CONN.Open
            .CommandText = "DELETE FROM Jurnal_Head Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", DG.Item(10, DG.CurrentRow.Index).Value)
        End With
        Try
            Command.ExecuteNonQuery()
            CONN.Close()
        Catch ex As Exception
            MsgBox("ERROR Delete Jurnal_Head " & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes the journal lines for the same column-10 key. It runs right after
    ''' DELETE_Jurnal_Head, with no transaction between them.
    ''' </summary>
    Sub DELETE_Jurnal_Detail()
        Dim Command As New SqlClient.SqlCommand
        With Command
            .Connection = CONN.Open
            .CommandText = "DELETE FROM Jurnal_Detail Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", DG.Item(10, DG.CurrentRow.Index).Value)
        End With
        Try
            Command.ExecuteNonQuery()
            CONN.Close()
        Catch ex As Exception
            MsgBox("ERROR Delete Jurnal_Detail " & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up Nama_Nasabah for the account typed into txtNo_Rek and shows it in txtNama. When
    ''' several rows match, only the first is used; when none match, txtNama keeps its old text.
    ''' </summary>
    Sub CEK_Nasabah()
        cmdNasabah = New SqlClient.SqlCommand
        With cmdNasabah
            .Connection = CONN.Open
            .CommandText = "Select (Nama_Nasabah) From Piutang_B_Nasabah_Q Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            Try
                Reader = cmdNasabah.ExecuteReader
                If Reader.Read Then
                    txtNama.Text = Reader.GetValue(0)
                Else
                    MsgBox("Nasabah tidak ditemukan")
                End If
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Removes PIUTANG_B_Perpanjang rows whose PB_Head is the receipt number from column 0. Errors
    ''' are ignored silently.
    ''' </summary>
    Sub DELETE_PB_Perpanjang()
        Dim Command As New SqlClient.SqlCommand
        With Command
            .Connection = CONN.Open
            .CommandText = "DELETE FROM PIUTANG_B_Perpanjang Where PB_Head=@PB_Head"
            .Parameters.AddWithValue("@PB_Head", DG.Item(0, DG.CurrentRow.Index).Value)
        End With
        Try
            Command.ExecuteNonQuery()
            CONN.Close()
        Catch ex As Exception
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the shared Bulan and Tahun to the current two-digit month and four-digit year, and both
    ''' pickers to today. The grid stays empty until Refresh is used.
    ''' </summary>
    Private Sub Piutang_B_Angsuran_List_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour

        Bulan = Format(Date.Today, "MM")
        Tahun = Format(Date.Today, "yyyy")

        dtDari.Text = CDate(Date.Today.Date)
        dtSampai.Text = CDate(Date.Today)

        If My.Settings.Pusat = True Then
            ' Checking chkAllCabang also fires its CheckedChanged handler, which checks
            ' chkAllKomputer as well.
            chkAllCabang.Checked = True
            chkAllKomputer.Checked = True
        Else
            chkAllCabang.Checked = False
            chkAllKomputer.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Opens the shared PB_Angsuran form with Status "New". In "Basic" mode it opens as a free
    ''' window instead of an MDI child.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        With PB_Angsuran
            .Status = "New"
            If Mode = "Basic" Then
            Else
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' The first two branches use identical query text and differ only in the pattern, for example
    ''' "01A%" for one computer against "01%" for the whole branch. The third branch omits the
    ''' No_Trx condition entirely.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If chkAllCabang.Checked = False And chkAllKomputer.Checked = False Then
            strSQLPB_Head = "Select * From PIUTANG_B_Header_Q Where No_Trx LIKE @Kode AND " & _
                            "Tgl_Bayar Between @Dari AND @Sampai AND Jurnal_ID<>'Data Lama' " & _
                            "Order By No_Trx"
            KodeFilter = My.Settings.KodeCabang & My.Settings.IDKomputer & "%"
            'Tampilkan Semua Komputer Dalam Satu Cabang
        ElseIf chkAllKomputer.Checked = True And chkAllCabang.Checked = False Then
            strSQLPB_Head = "Select * From PIUTANG_B_Header_Q Where No_Trx LIKE @Kode AND " & _
                            "Tgl_Bayar Between @Dari AND @Sampai AND Jurnal_ID<>'Data Lama' " & _
                            "Order By No_Trx"
            KodeFilter = My.Settings.KodeCabang & "%"
            'Tampilkan Semua Komputer Dari Semua Cabang
        ElseIf chkAllCabang.Checked = True Then
            strSQLPB_Head = "Select * From PIUTANG_B_Header_Q Where " & _
                            "Tgl_Bayar Between @Dari AND @Sampai AND Jurnal_ID<>'Data Lama' " & _
                            "Order By No_Trx"
            KodeFilter = ""
        End If
        ' The order matters: binding needs the filled table, and formatting needs the columns that
        ' binding creates. SUM_DG runs its own query and is independent of the others.
        SELECT_PB_Header()
        DG_PB_Head()
        FORMAT_DG()
        SUM_DG()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The guards run in this order: already posted, Editing allowed, later installment exists,
    ''' then user confirmation. Only a row that passes all four is deleted.
    ''' </summary>
    Private Sub DG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        If DG.RowCount > 0 Then
            If e.KeyCode = Keys.Delete Then
                ' CEK_Posted resets Posted every time, so a value left over from an earlier row
                ' cannot block or allow this one.
                CEK_Posted()
                If Posted = False Then
                    If Editing = True Then
                        'Cek Apakah ada Pembayaran Setelah Nomor ini
                        CEK_Trx()
                        'Jika ada, batal 
                        If AngsuranBiger = True Then
                            MsgBox("Tidak Diizinkan. Terdapat Transaksi Dengan Nomor Angsuran Lebih Besar Pada Nomor Rekening ini", MsgBoxStyle.Critical)
                        Else
                            'Delete dan UpdateKurang
                            Msg = MsgBox("Apakah anda akan menghapus transaksi penerimaan angsuran No." & DG.Item(0, DG.CurrentRow.Index).Value & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                            ' Once confirmed, the receipt, its savings entry, its journal, its
                            ' shortfall rows and its extension rows are removed one statement at a
                            ' time, with no shared transaction. Each step catches its own errors;
                            ' only a failed receipt delete stops the rest. Every step reads
                            ' DG.CurrentRow, so the grid must not be rebound until the log below
                            ' has run.
                            If Msg = vbYes Then
                                'Delete Piutang_B_Header
                                DELETE_PB_Header()
                                ' A failed receipt delete leaves every other table untouched.
                                If HeaderTerhapus = False Then Exit Sub
                                'Delete TBS_Transaksi
                                DELETE_TBS()
                                'Delete Jurnal
                                If DG.Item(10, DG.CurrentRow.Index).Value <> "Auto" Then
                                    DELETE_Jurnal_Head()
                                    DELETE_Jurnal_Detail()
                                End If
                                'Update Piutang_B_Kurang
                                'Delete PB Kurang
                                DELETE_PB_Kurang()
                                'Update Kurang
                                Update_PB_Kurang()
                                'Delete Piutang B Perpanjang
                                DELETE_PB_Perpanjang()

                                ' Reads the grid columns by name rather than position. It must run
                                ' before btnRefresh rebinds the grid, because the deleted row is
                                ' still displayed until then.
                                LOG("Delete", "Penerimaan Kredit", DG.Item("No_Trx", DG.CurrentRow.Index).Value & " Rek:" & _
                                    DG.Item("No_Rek", DG.CurrentRow.Index).Value, _
                                    DG.Item("Jumlah", DG.CurrentRow.Index).Value, "Hapus dari dafatar penerimman")

                                MsgBox("Data Terhapus.", MsgBoxStyle.Information)
                                ' Refreshing re-queries with the current filter, so the deleted
                                ' row and the totals update together.
                                btnRefresh.PerformClick()
                            End If
                        End If
                    Else
                        MsgBox("Anda Tidak Dapat Melakukan Perubahan Terhadap Data Ini. ", MsgBoxStyle.Exclamation)
                    End If
                Else
                    MsgBox("Transaksi Sudah Ditutup. Anda tidak dapat melakukan perubahan terhadap transaksi ini", MsgBoxStyle.Information)
                End If
            End If
        End If

    End Sub

    Private Sub txtNoRek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If My.Settings.AutoNum = True Then
                ' With AutoNum on, the number is padded with leading zeros to eight characters, so
                ' "123" becomes "00000123". Longer input is left unchanged.
                txtNo_Rek.Text = txtNo_Rek.Text.ToString.PadLeft(8, "0")
            Else
            End If
            CEK_Nasabah()
        End If
    End Sub

    Private Sub chkAllCabang_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllCabang.CheckedChanged
        ' All branches implies all computers. Unchecking leaves chkAllKomputer as it was.
        If chkAllCabang.Checked = True Then
            chkAllKomputer.Checked = True
        End If
    End Sub

    Private Sub mnuInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsert.Click
        ' The menu item reuses the button's handler, so both paths behave the same.
        btnNew.PerformClick()
    End Sub

    Private Sub mnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnRefresh.Click
        btnRefresh.PerformClick()
    End Sub

    ''' <summary>
    ''' Reads one PIUTANG_B_Header row for the selected receipt, left-joined to PIUTANG_B_Nasabah_Q,
    ''' and copies its fields into cryRpt's parameters. Because of the left join, Nama_Nasabah,
    ''' Pinjaman and Sisa come back null when no nasabah row matches. The dr(n) indexes below follow
    ''' the SELECT list: 0 No_Trx, 1 No_Rek, 2 Nama_Nasabah, 3 Pinjaman, 5 Tgl_Bayar, 6
    ''' Tgl_Angsuran, 7 to 10 Pokok, Bunga, Denda and Jumlah, 11 Jurnal_ID, 14 TBS_ID and 15 Sisa.
    ''' </summary>
    Sub GET_PARAMETER()
        Dim da As SqlClient.SqlDataAdapter
        Dim cm As SqlClient.SqlCommand
        Dim ds = New DataSet
        Dim dt = New DataTable
        Dim dr As DataRow
        ParameterGagal = False
        Try
            cm = New SqlClient.SqlCommand
            With cm
                .Connection = CONN.Open
                .CommandType = CommandType.Text
                .CommandText = "SELECT     dbo.PIUTANG_B_Header.No_Trx, dbo.PIUTANG_B_Header.No_Rek, " & _
                                 "dbo.PIUTANG_B_Nasabah_Q.Nama_Nasabah, dbo.PIUTANG_B_Nasabah_Q.Pinjaman, " & _
                                 "dbo.PIUTANG_B_Header.No_Angsuran, dbo.PIUTANG_B_Header.Tgl_Bayar, " & _
                                 "dbo.PIUTANG_B_Header.Tgl_Angsuran, dbo.PIUTANG_B_Header.Pokok, " & _
                                 "dbo.PIUTANG_B_Header.Bunga, dbo.PIUTANG_B_Header.Denda, " & _
                                 "dbo.PIUTANG_B_Header.Jumlah, dbo.PIUTANG_B_Header.Jurnal_ID, " & _
                                 "dbo.PIUTANG_B_Header.Keterangan, dbo.PIUTANG_B_Header.User_ID, " & _
                                 "dbo.PIUTANG_B_Header.TBS_ID, dbo.PIUTANG_B_Nasabah_Q.Sisa " & _
                                 "FROM         dbo.PIUTANG_B_Header LEFT OUTER JOIN " & _
                                 "dbo.PIUTANG_B_Nasabah_Q ON dbo.PIUTANG_B_Header.No_Rek = dbo.PIUTANG_B_Nasabah_Q.No_Rek " & _
                                 "WHERE No_Trx=@No_Trx "
                .Parameters.AddWithValue("@No_Trx", DG.Item(0, DG.CurrentRow.Index).Value)
            End With
            da = New SqlClient.SqlDataAdapter(cm)
            ds.Clear()
            da.Fill(ds, "MDT_PB_Head")
            CONN.Close()

            dt = ds.Tables("MDT_PB_Head")
            ' With no matching row no parameter is set and ParameterGagal stays False, so
            ' mnuReprint_Click still goes on to print.
            If dt.Rows.Count > 0 Then
                For Each dr In dt.Rows

                    ' Each block follows the same pattern: look up the parameter by name, add one
                    ' discrete value to its current values, then apply them. A name the loaded
                    ' report lacks makes Item throw, which lands in the Catch.
                    crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                    crParameterFieldLocation = crParameterFieldDefinitions.Item("Dalsatro")
                    crParameterValues = crParameterFieldLocation.CurrentValues
                    crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    ' Dalsatro, Alamat, Telpon and Username are shared values set elsewhere, not
                    ' taken from the query row.
                    crParameterDiscreteValue.Value = Dalsatro
                    crParameterValues.Add(crParameterDiscreteValue)
                    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                    crParameterFieldLocation = crParameterFieldDefinitions.Item("Alamat")
                    crParameterValues = crParameterFieldLocation.CurrentValues
                    crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    crParameterDiscreteValue.Value = Alamat
                    crParameterValues.Add(crParameterDiscreteValue)
                    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                    crParameterFieldLocation = crParameterFieldDefinitions.Item("Telpon")
                    crParameterValues = crParameterFieldLocation.CurrentValues
                    crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    crParameterDiscreteValue.Value = Telpon
                    crParameterValues.Add(crParameterDiscreteValue)
                    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                    crParameterFieldLocation = crParameterFieldDefinitions.Item("UserName")
                    crParameterValues = crParameterFieldLocation.CurrentValues
                    crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    crParameterDiscreteValue.Value = Username
                    crParameterValues.Add(crParameterDiscreteValue)
                    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                    crParameterFieldLocation = crParameterFieldDefinitions.Item("No_Rek")
                    crParameterValues = crParameterFieldLocation.CurrentValues
                    crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    crParameterDiscreteValue.Value = dr(1)
                    crParameterValues.Add(crParameterDiscreteValue)
                    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                    crParameterFieldLocation = crParameterFieldDefinitions.Item("Nama")
                    crParameterValues = crParameterFieldLocation.CurrentValues
                    crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    crParameterDiscreteValue.Value = dr(2)
                    crParameterValues.Add(crParameterDiscreteValue)
                    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                    crParameterFieldLocation = crParameterFieldDefinitions.Item("No_Trx")
                    crParameterValues = crParameterFieldLocation.CurrentValues
                    crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    crParameterDiscreteValue.Value = dr(0)
                    crParameterValues.Add(crParameterDiscreteValue)
                    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                    crParameterFieldLocation = crParameterFieldDefinitions.Item("Jumlah_Pinjaman")
                    crParameterValues = crParameterFieldLocation.CurrentValues
                    crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    crParameterDiscreteValue.Value = dr(3)
                    crParameterValues.Add(crParameterDiscreteValue)
                    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                    crParameterFieldLocation = crParameterFieldDefinitions.Item("Tgl_Trx")
                    crParameterValues = crParameterFieldLocation.CurrentValues
                    crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    ' The report's Tgl_Trx receives Tgl_Bayar (index 5). No_Angsuran (index 4) is
                    ' not passed at all.
                    crParameterDiscreteValue.Value = dr(5)
                    crParameterValues.Add(crParameterDiscreteValue)
                    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                    crParameterFieldLocation = crParameterFieldDefinitions.Item("Tgl_Angsuran")
                    crParameterValues = crParameterFieldLocation.CurrentValues
                    crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    crParameterDiscreteValue.Value = dr(6)
                    crParameterValues.Add(crParameterDiscreteValue)
                    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                    crParameterFieldLocation = crParameterFieldDefinitions.Item("Pokok")
                    crParameterValues = crParameterFieldLocation.CurrentValues
                    crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    crParameterDiscreteValue.Value = dr(7)
                    crParameterValues.Add(crParameterDiscreteValue)
                    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                    crParameterFieldLocation = crParameterFieldDefinitions.Item("Bunga")
                    crParameterValues = crParameterFieldLocation.CurrentValues
                    crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    crParameterDiscreteValue.Value = dr(8)
                    crParameterValues.Add(crParameterDiscreteValue)
                    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                    crParameterFieldLocation = crParameterFieldDefinitions.Item("Denda")
                    crParameterValues = crParameterFieldLocation.CurrentValues
                    crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    crParameterDiscreteValue.Value = dr(9)
                    crParameterValues.Add(crParameterDiscreteValue)
                    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                    crParameterFieldLocation = crParameterFieldDefinitions.Item("Jumlah")
                    crParameterValues = crParameterFieldLocation.CurrentValues
                    crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    crParameterDiscreteValue.Value = dr(10)
                    crParameterValues.Add(crParameterDiscreteValue)
                    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                    crParameterFieldLocation = crParameterFieldDefinitions.Item("Saldo")
                    crParameterValues = crParameterFieldLocation.CurrentValues
                    crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    ' The report's Saldo receives Sisa from the nasabah view, which may be null
                    ' after the left join.
                    crParameterDiscreteValue.Value = dr(15)
                    crParameterValues.Add(crParameterDiscreteValue)
                    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                    crParameterFieldLocation = crParameterFieldDefinitions.Item("Saldo_Lalu")
                    crParameterValues = crParameterFieldLocation.CurrentValues
                    crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    ' Saldo_Lalu is Sisa plus this row's Pokok. For example, Sisa 4,000,000 and
                    ' Pokok 1,000,000 give 5,000,000. A null Sisa is passed through as is, since
                    ' adding to DBNull would throw.
                    If dr.IsNull(15) Then
                        crParameterDiscreteValue.Value = dr(15)
                    Else
                        crParameterDiscreteValue.Value = dr(15) + dr(7)
                    End If
                    crParameterValues.Add(crParameterDiscreteValue)
                    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                    crParameterFieldLocation = crParameterFieldDefinitions.Item("Sumber_Dana")
                    crParameterValues = crParameterFieldLocation.CurrentValues
                    crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    ' OrElse keeps the "" comparison from running on DBNull. An empty or null
                    ' TBS_ID shows as "Cash"; otherwise the text names the savings account, for
                    ' example "Tabungan No.Rek T01".
                    If dr.IsNull(14) = True OrElse dr(14) = "" Then
                        crParameterDiscreteValue.Value = "Cash"
                    Else
                        crParameterDiscreteValue.Value = "Tabungan No.Rek " & dr(14) & ""
                    End If
                    crParameterValues.Add(crParameterDiscreteValue)
                    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                    crParameterFieldLocation = crParameterFieldDefinitions.Item("Jurnal_ID")
                    crParameterValues = crParameterFieldLocation.CurrentValues
                    crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    crParameterDiscreteValue.Value = dr(11)
                    crParameterValues.Add(crParameterDiscreteValue)
                    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                    crParameterFieldLocation = crParameterFieldDefinitions.Item("Count_Bunga")
                    crParameterValues = crParameterFieldLocation.CurrentValues
                    crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    ' Count_Bunga and Count_Denda receive fixed labels rather than row data.
                    crParameterDiscreteValue.Value = "Bunga"
                    crParameterValues.Add(crParameterDiscreteValue)
                    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                    crParameterFieldLocation = crParameterFieldDefinitions.Item("Count_Denda")
                    crParameterValues = crParameterFieldLocation.CurrentValues
                    crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    crParameterDiscreteValue.Value = "Denda"
                    crParameterValues.Add(crParameterDiscreteValue)
                    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                    'Terbilang
                    Bilangan = Terbilang(CDec(dr(10))) & " Rupiah"
                    ' Bilangan was just set to the result of Terbilang on Jumlah (index 10) with "
                    ' Rupiah" appended. A null Jumlah makes CDec throw, which sets ParameterGagal.
                    crParameterFieldLocation = crParameterFieldDefinitions.Item("Terbilang")
                    crParameterValues = crParameterFieldLocation.CurrentValues
                    crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    crParameterDiscreteValue.Value = Bilangan
                    crParameterValues.Add(crParameterDiscreteValue)
                    crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                    'Saldo Lalu = Saldo + Pokok

                Next
            End If

        Catch ex As Exception
            MsgBox("ERROR GETING PARAMETER " & ex.Message, MsgBoxStyle.Critical)
            ' Any failure, such as a bad parameter name or a database error, is reported once here
            ' and stops the reprint.
            ParameterGagal = True

        End Try

    End Sub
    Private Sub DG_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DG.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Only the right button opens ContextMenu, at the clicked point within the grid.
            ContextMenu.Show(DG, e.Location)
        End If
    End Sub

    Private Sub mnuReprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReprint.Click
        ' Closing first releases the previously loaded report before loading the slip layout
        ' again. The load path is relative to the application's start folder.
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\" & "Report\rptPB_Nota_Piutang.rpt")
        ' Parameters must be applied after Load, because Load replaces the report definition.
        GET_PARAMETER()
        If ParameterGagal = True Then Exit Sub
        CrDBLogin()
        CR.ReportSource = cryRpt
        ' Prints one uncollated copy straight to the printer, without previewing.
        cryRpt.PrintToPrinter(1, False, 1, 0)
    End Sub

    Private Sub btnPrint_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnPrint.MouseClick
        ' e.Location is relative to btnPrint, so the print menu opens where the button was
        ' clicked.
        ContextPrint.Show(btnPrint, e.Location)
    End Sub

    Private Sub mnuPrintAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintAll.Click
        With Reports_General
            ' ReportType is a shared variable, not a member of Reports_General, and is set before
            ' the form is shown.
            ReportType = "PB Angsuran"
            If Mode = "Basic" Then
            Else
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Wilayah is always made an MDI child, even in "Basic" mode, unlike the other forms opened
    ''' here.
    ''' </summary>
    Private Sub mnuPrintWilayah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintWilayah.Click
        MsgBox("Silahkan Pilih Wilayah.", MsgBoxStyle.Information)
        With Wilayah
            .Source = "PB Angsuran Per Wilayah"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub CetakRekapKolektorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRekapKolektor.Click
        With Reports_General
            ' Same pattern as mnuPrintAll_Click; only the ReportType value differs.
            ReportType = "PB Angsuran Rekap Kolektor"
            If Mode = "Basic" Then
            Else
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub CetakDetailKolektorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDetailKolektor.Click
        With Reports_General
            ' Same pattern again, with ReportType "PB Angsuran Detail Kolektor".
            ReportType = "PB Angsuran Detail Kolektor"
            If Mode = "Basic" Then
            Else
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub
End Class
