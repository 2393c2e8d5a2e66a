''' <summary>
''' Lists credit accounts from the PIUTANG_B_Nasabah_Q view in the grid DG, shows totals of Sisa,
''' Pinjaman and Tab_Wajib, and hands the selected No_Rek to another form depending on Status_Form.
''' Load only builds the query strings from Status_Form, chkLunas and cboAnggota. Typing in txtCari
''' rewrites the list query alone, and a refresh (button, Enter key or menu) then fetches, binds,
''' formats and sums in that order. Pressing Delete runs CEK_TRX, CEK_TB and CEK_Posted before
''' DELETE_PB_Nasabah and DELETE_Jurnal, and these share the TRX, TB, Posted and Terhapus flags with
''' the handler that calls them. Every query opens the shared CONN and closes it again before
''' returning.
''' </summary>
Public Class PB_Nasabah_List
    ''' <summary>
    ''' Filled only by SELECT_Jenis, under the table name MDT_Jenis.
    ''' </summary>
    Private dsJenis As New DataSet
    ''' <summary>
    ''' Set by the caller before the form loads. It picks the row filter in Load and TextChanged,
    ''' and it decides in DG_Click which form receives the chosen No_Rek.
    ''' </summary>
    Public Status_Form As String

    Dim Adm, Tab_Wajib As Double
    ''' <summary>
    ''' Within the code here these are assigned only in Load. Search text therefore never changes
    ''' them, and the totals keep the filter that was in force when the form loaded.
    ''' </summary>
    Dim strSQLSUM, strSQLSUMPinjaman, strSQLSUMTab_Wajib As String
    ''' <summary>
    ''' Set by CEK_TRX and CEK_TB. Each is True when at least one header row references the selected
    ''' No_Rek, and False when none does or the query throws.
    ''' </summary>
    Dim TRX, TB As Boolean
    ''' <summary>
    ''' Set by DELETE_PB_Nasabah: True only when the account row delete ran without error.
    ''' </summary>
    Dim Terhapus As Boolean
    ''' <summary>
    ''' Runs strSQLPiutang_Nasabah into the MDT_Piutang_Nasabah table and points dtPiutang_Nasabah
    ''' at it. Errors are shown in a message box and the connection is closed.
    ''' </summary>
    Public Sub SELECT_NASABAH()
        Try
            cmdPiutang_Nasabah = New SqlClient.SqlCommand
            With cmdPiutang_Nasabah
                .Connection = CONN.Open
                .CommandType = CommandType.Text
                .CommandText = strSQLPiutang_Nasabah
            End With
            daPiutang_Nasabah = New SqlClient.SqlDataAdapter(cmdPiutang_Nasabah)
            ' Clearing before Fill makes the grid show only the current query's rows. If Fill then
            ' fails, the table is left empty.
            dsPiutang_Nasabah.Clear()
            daPiutang_Nasabah.Fill(dsPiutang_Nasabah, "MDT_Piutang_Nasabah")
            CONN.Close()
            dtPiutang_Nasabah = dsPiutang_Nasabah.Tables("MDT_Piutang_Nasabah")

        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Loads every row of PIUTANG_B_Jenis into dsJenis and exposes the table through dtJenis, using
    ''' the same open–fill–close pattern as SELECT_NASABAH.
    ''' </summary>
    Public Sub SELECT_Jenis()
        Try
            cmdJenis = New SqlClient.SqlCommand
            With cmdJenis
                .Connection = CONN.Open
                .CommandType = CommandType.Text
                .CommandText = "Select * From PIUTANG_B_Jenis"
            End With

            daJenis = New SqlClient.SqlDataAdapter(cmdJenis)
            dsJenis.Clear()
            daJenis.Fill(dsJenis, "MDT_Jenis")
            CONN.Close()
            dtJenis = dsJenis.Tables("MDT_Jenis")
        Catch ex As Exception
            MsgBox("Program error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Binds through the dataset's DefaultViewManager plus DataMember. The MDT_Piutang_Nasabah
    ''' table must already exist, so SELECT_NASABAH has to run first.
    ''' </summary>
    Sub DG_NASABAH()
        With DG
            .DataSource = dsPiutang_Nasabah.DefaultViewManager
            .DataMember = "MDT_Piutang_Nasabah"
        End With
    End Sub
    ''' <summary>
    ''' Addresses columns by name, so each of these names must come back from the view. Columns.Item
    ''' returns Nothing for an unknown name, and setting a property on it then throws; there is no
    ''' Try here, so the exception reaches btnRefresh_Click.
    ''' </summary>
    Sub FORMAT_DG()
        With DG
            With .Columns.Item("No_Rek")
                .Width = 80
            End With
            With .Columns.Item("No_ID")
                .Width = 60
            End With
            With .Columns.Item("Nama_Nasabah")
                .Width = 150
            End With
            With .Columns.Item("Alamat")
                .Width = 200
                ' DisplayIndex only moves the column on screen. Code that reads DG.Item with a
                ' numeric index still uses the column's position in the query result.
                .DisplayIndex = 3
            End With
            With .Columns.Item("Telephone")
                .DisplayIndex = 4
                .Width = 90
            End With

            With .Columns.Item("Bunga")
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns.Item("Jenis")
                .Width = 100
            End With
            With .Columns.Item("Pinjaman")
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' "###,##0" groups thousands and drops decimals. For example, 1234567.6 shows as
                ' 1,234,568 under a culture that uses commas as group separators.
                .DefaultCellStyle.Format = "###,##0"
                .DisplayIndex = 7
            End With
            With .Columns.Item("Sisa")
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                .DisplayIndex = 8
            End With
            With .Columns.Item("Angsuran")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns.Item("Realisasi")
                .Width = 70
            End With

            With .Columns.Item("JW")
                .HeaderText = "Jangka Waktu"
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With

            With .Columns.Item("JT")
                .HeaderText = "Jatuh Tempo"
                .Width = 70
            End With

            With .Columns.Item("Tab_Wajib")
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            .Columns.Item("Jaminan").Width = 250
            .Columns.Item("No_PK").Width = 100

            .Columns.Item("Sektor").Width = 100
            .Columns.Item("Alokasi").Width = 80
            With .Columns.Item("Notaris")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns.Item("Asuransi")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            ' These columns are hidden but not removed, because CEK_Posted and the delete path
            ' still read Data_Lama and Jurnal_ID from the current row.
            .Columns.Item("Status").Visible = False
            .Columns.Item("Adm").Visible = False
            .Columns.Item("Jurnal_ID").Visible = False
            .Columns.Item("Materai").Visible = False
            .Columns.Item("Data_Lama").Visible = False
            .Columns.Item("TBS_Rek").Visible = False
        End With
    End Sub
    ''' <summary>
    ''' Expects strSQLSUM to return the sum of Sisa in column 0 and the row count in column 1. When
    ''' no rows match, SUM yields NULL and CDec throws, so the Catch shows 0 in both boxes.
    ''' </summary>
    Sub SUM_DG()
        Dim sqlComm As New SqlClient.SqlCommand
        With sqlComm
            .Connection = CONN.Open
            .CommandText = strSQLSUM
        End With

        ' ExecuteReader sits outside the Try. Only read and conversion errors fall back to 0.
        Reader = sqlComm.ExecuteReader
        Try
            While Reader.Read
                txtJumlah.Text = Format(CDec(Reader.GetValue(0)), "###,##0")
                txtCount.Text = Format(CDec(Reader.GetValue(1)), "###,##0")
            End While
            CONN.Close()
        Catch ex As Exception
            txtJumlah.Text = Format(0, "###,##0")
            txtCount.Text = Format(0, "###,##0")
            CONN.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as SUM_DG for the single Pinjaman total. A NULL sum lands in the Catch and
    ''' displays 0.
    ''' </summary>
    Sub SUM_Pinjaman()
        Dim sqlComm As New SqlClient.SqlCommand
        With sqlComm
            .Connection = CONN.Open
            .CommandText = strSQLSUMPinjaman
        End With

        Reader = sqlComm.ExecuteReader
        Try
            While Reader.Read
                txtPinjaman.Text = Format(CDec(Reader.GetValue(0)), "###,##0")
            End While
            CONN.Close()
        Catch ex As Exception
            txtPinjaman.Text = Format(0, "###,##0")
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for the Tab_Wajib total, which shows 0 when the filter matches no rows.
    ''' </summary>
    Sub SUM_Tab_Wajib()
        Dim sqlComm As New SqlClient.SqlCommand
        With sqlComm
            .Connection = CONN.Open
            .CommandText = strSQLSUMTab_Wajib
        End With

        Reader = sqlComm.ExecuteReader
        Try
            While Reader.Read
                txtTab_Wajib.Text = Format(CDec(Reader.GetValue(0)), "###,##0")
            End While
            CONN.Close()
        Catch ex As Exception
            txtTab_Wajib.Text = Format(0, "###,##0")
            CONN.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Column 0 holds No_Rek, because every list query selects * from PIUTANG_B_Nasabah_Q. The
    ''' lookup branches copy that value into the target form, and any unmatched Status_Form opens
    ''' PB_Nasabah for editing.
    ''' </summary>
    Sub DG_Click()
        If DG.RowCount < 1 Then Exit Sub
        If Status_Form = "Angsuran" Then
            With PB_Angsuran
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                ' In this branch and the Penyesuaian branch the list closes before the target
                ' form's lookups run. The other branches close it afterwards.
                Me.Close()
                .No_Rek_Entered()
            End With
        ElseIf Status_Form = "Penyesuaian" Then
            With PB_Penyesuaian
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                Me.Close()
                .CEK_Nasabah()
                .SELECT_Piutang_B_Head()
                .DG_Piutang_B_Head()
                .FORMAT_DG()
            End With
        ElseIf Status_Form = "From Transaksi TB" Then
            With TB_Transaksi_Penarikan
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                .CEK_Rekening()
                .CEK_Nasabah()
            End With
            Me.Close()
        ElseIf Status_Form = "From Angsuran Per Nasabah" Then
            With PB_Angsuran_Per_Nasabah
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                .CEK_Nasabah()
            End With
            Me.Close()
        ElseIf Status_Form = "From Peringatan" Then
            With PB_Peringatan
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                .CEK_Nasabah()
            End With
            Me.Close()
        ElseIf Status_Form = "From Perpanjang" Then
            With PB_Perpanjang
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                .CEK_Rekening()
                .CEK_Nasabah()
            End With
            Me.Close()
        ElseIf Status_Form = "TBS_Jaminan" Then
            With TBS_Jaminan
                .txtNo_Rek_Kredit.Text = DG.Item(0, DG.CurrentRow.Index).Value
                .CEK_Kredit()
            End With
            Me.Close()
        ElseIf Status_Form = "TBJ_Jaminan" Then
            With TBJ_Jaminan
                .txtNo_Rek_Kredit.Text = DG.Item(0, DG.CurrentRow.Index).Value
                .CEK_Kredit()
            End With
            Me.Close()
        Else
            ' The posted check only warns. PB_Nasabah still opens in Edit status whether or not
            ' Posted is True.
            CEK_Posted()
            If Posted Then
                MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
            End If
            DG_To_Text()
            With PB_Nasabah
                .Status = "Edit"
                .MdiParent = Me.MdiParent
                .Show()
                .Focus()
            End With
        End If


    End Sub
    ''' <summary>
    ''' On Error Resume Next makes a missing current row or a failed cast leave PB_Nasabah untouched
    ''' without any message.
    ''' </summary>
    Sub DG_To_Text()
        On Error Resume Next
        With PB_Nasabah

            .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value

        End With
    End Sub
    ''' <summary>
    ''' Sets the shared Posted flag for the current row. If Data_Lama is 0 and Jurnal_ID is "Auto",
    ''' Posted is False. If Data_Lama is 0 and Jurnal_ID is anything else, the value is read from
    ''' Jurnal_Head. If Data_Lama is nonzero, Posted depends only on the Data_Awal setting; for
    ''' example, Data_Lama = 1 with Data_Awal "Locked" gives True, which blocks deletion.
    ''' </summary>
    Sub CEK_Posted()
        If DG.Item("Data_Lama", DG.CurrentRow.Index).Value = 0 Then
            If DG.Item("Jurnal_ID", DG.CurrentRow.Index).Value = "Auto" Then
                Posted = False
            Else
                cmdJurnal_Head = New SqlClient.SqlCommand
                With cmdJurnal_Head
                    .Connection = CONN.Open
                    .CommandText = "Select (Posted) From Jurnal_Head Where No_Trx=@No_Trx"
                    .Parameters.AddWithValue("@No_Trx", DG.Item("Jurnal_ID", DG.CurrentRow.Index).Value)
                End With
                Try
                    Reader = cmdJurnal_Head.ExecuteReader
                    ' If no Jurnal_Head row matches, or Posted is null, the row counts as not
                    ' posted.
                    Posted = False
                    While Reader.Read
                        ' The IsDBNull test must come before GetBoolean, which would throw on
                        ' NULL. If several rows match, the last one read decides.
                        Posted = Not Reader.IsDBNull(0) AndAlso Reader.GetBoolean(0)
                    End While
                    CONN.Close()
                Catch ex As Exception
                    ' If ExecuteReader throws, the reset to False above is skipped, so Posted
                    ' keeps whatever value it had before this call.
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
    ''' Deletes the account row keyed by the No_Rek in column 0 of the current row. Terhapus tells
    ''' DG_KeyDown whether to go on with the journal delete and the log.
    ''' </summary>
    Sub DELETE_PB_Nasabah()
        Dim sqlComm As New SqlClient.SqlCommand
        With sqlComm
            .Connection = CONN.Open
            .CommandText = "DELETE FROM PIUTANG_B_Nasabah Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", DG.Item(0, DG.CurrentRow.Index).Value)
        End With
        Terhapus = False
        Try
            sqlComm.ExecuteNonQuery()
            Terhapus = True
            CONN.Close()
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub
    Sub DELETE_Jurnal()
        Dim sqlComm As New SqlClient.SqlCommand
        With sqlComm
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", DG.Item(15, DG.CurrentRow.Index).Value)
            .CommandText = "DELETE FROM Jurnal_Head Where No_Trx=@No_Trx"
            Try
                .ExecuteNonQuery()
                .CommandText = "DELETE FROM Jurnal_Detail Where No_Trx=@No_Trx"
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Only existence matters: one successful Read sets TRX True. The connection is closed after
    ''' the Try on both the success and the error path.
    ''' </summary>
    Sub CEK_TRX()
        Dim sqlComm As New SqlClient.SqlCommand
        With sqlComm
            .Connection = CONN.Open
            .CommandText = "Select * From Piutang_B_Header Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", DG.Item(0, DG.CurrentRow.Index).Value)
        End With
        Try
            Reader = sqlComm.ExecuteReader
            If Reader.Read() Then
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
    ''' Same existence test as CEK_TRX, against TB_Header. Any match sets TB True and blocks
    ''' deletion.
    ''' </summary>
    Sub CEK_TB()
        Dim sqlComm As New SqlClient.SqlCommand
        With sqlComm
            .Connection = CONN.Open
            .CommandText = "Select * From TB_Header Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", DG.Item(0, DG.CurrentRow.Index).Value)
        End With
        Try
            Reader = sqlComm.ExecuteReader
            If Reader.Read() Then
                TB = True
            Else
                TB = False
            End If
        Catch ex As Exception
            TB = False
        End Try
        CONN.Close()
    End Sub

    Private Sub Piutang_Nasabah_List_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True) ' Make background transparant
        Me.BackColor = My.Settings.FormColour
        With cboAnggota
            ' cboAnggota's three texts are compared literally below, so renaming an item here
            ' changes which filter Load picks.
            .Items.Add("Tampilkan Semua")
            .Items.Add("Anggota")
            .Items.Add("Non Anggota")
            .Text = "Tampilkan Semua"
        End With
        With cboCari
            .Items.Clear()
            ' These items are column names of PIUTANG_B_Nasabah_Q. TextChanged inserts the chosen
            ' text directly into the WHERE clause.
            .Items.Add("No_Rek")
            .Items.Add("Nama_Nasabah")
            .Items.Add("Bunga")
            .Items.Add("Pinjaman")
            .Items.Add("Angsuran")
            .Items.Add("Sisa")
            .Items.Add("NoAnggota")
            .Items.Add("Jaminan")
            .Items.Add("No_PK")
            .Text = "Nama_Nasabah"
        End With
        ' All four strings in each branch must share the same filter so that the totals match the
        ' list. For example, with chkLunas unchecked and "Non Anggota" selected, every query
        ' filters on Status=1 AND NoAnggota=0. Checking chkLunas drops the Status condition, so
        ' accounts with any Status are listed.
        If Status_Form = "Penyesuaian" Then
            strSQLPiutang_Nasabah = "SELECT * FROM PIUTANG_B_Nasabah_Q Where Data_Lama=1"
            strSQLSUM = "Select Sum([Sisa]),COUNT(No_Rek) From PIUTANG_B_Nasabah_Q Where Data_Lama=1"
            strSQLSUMPinjaman = "Select Sum([Pinjaman]) From PIUTANG_B_Nasabah_Q Where Data_Lama=1"
            strSQLSUMTab_Wajib = "Select Sum([Tab_Wajib]) From PIUTANG_B_Nasabah_Q Where Data_Lama=1"
        ElseIf Status_Form = "From Transaksi TB" Then
            Me.Text = "Daftar Kredit Lunas"
            strSQLPiutang_Nasabah = "SELECT * FROM PIUTANG_B_Nasabah_Q Where Status=0"
            strSQLSUM = "Select Sum([Sisa]),COUNT(No_Rek) From PIUTANG_B_Nasabah_Q Where Status=0"
            strSQLSUMPinjaman = "Select Sum([Pinjaman]) From PIUTANG_B_Nasabah_Q Where Status=0"
            strSQLSUMTab_Wajib = "Select Sum([Tab_Wajib]) From PIUTANG_B_Nasabah_Q Where Status=0"
        Else
            If chkLunas.CheckState = CheckState.Checked Then
                If cboAnggota.Text = "Tampilkan Semua" Then
                    strSQLPiutang_Nasabah = "SELECT * FROM PIUTANG_B_Nasabah_Q"
                    strSQLSUM = "Select Sum([Sisa]),COUNT(No_Rek) From PIUTANG_B_Nasabah_Q"
                    strSQLSUMPinjaman = "Select Sum([Pinjaman]) From PIUTANG_B_Nasabah_Q"
                    strSQLSUMTab_Wajib = "Select Sum([Tab_Wajib]) From PIUTANG_B_Nasabah_Q"
                ElseIf cboAnggota.Text = "Anggota" Then
                    strSQLPiutang_Nasabah = "SELECT * FROM PIUTANG_B_Nasabah_Q WHERE NoAnggota<>0"
                    strSQLSUM = "Select Sum([Sisa]),COUNT(No_Rek) From PIUTANG_B_Nasabah_Q WHERE NoAnggota<>0"
                    strSQLSUMPinjaman = "Select Sum([Pinjaman]) From PIUTANG_B_Nasabah_Q WHERE NoAnggota<>0"
                    strSQLSUMTab_Wajib = "Select Sum([Tab_Wajib]) From PIUTANG_B_Nasabah_Q WHERE NoAnggota<>0"
                ElseIf cboAnggota.Text = "Non Anggota" Then
                    strSQLPiutang_Nasabah = "SELECT * FROM PIUTANG_B_Nasabah_Q WHERE NoAnggota=0"
                    strSQLSUM = "Select Sum([Sisa]),COUNT(No_Rek) From PIUTANG_B_Nasabah_Q WHERE NoAnggota=0"
                    strSQLSUMPinjaman = "Select Sum([Pinjaman]) From PIUTANG_B_Nasabah_Q WHERE NoAnggota=0"
                    strSQLSUMTab_Wajib = "Select Sum([Tab_Wajib]) From PIUTANG_B_Nasabah_Q WHERE NoAnggota=0"
                End If
            Else
                If cboAnggota.Text = "Tampilkan Semua" Then
                    strSQLPiutang_Nasabah = "SELECT * FROM PIUTANG_B_Nasabah_Q Where Status =1"
                    strSQLSUM = "Select Sum([Sisa]),COUNT(No_Rek) From PIUTANG_B_Nasabah_Q Where Status=1"
                    strSQLSUMPinjaman = "Select Sum([Pinjaman]) From PIUTANG_B_Nasabah_Q Where Status =1"
                    strSQLSUMTab_Wajib = "Select Sum([Tab_Wajib]) From PIUTANG_B_Nasabah_Q Where Status =1"
                ElseIf cboAnggota.Text = "Anggota" Then
                    strSQLPiutang_Nasabah = "SELECT * FROM PIUTANG_B_Nasabah_Q Where Status =1 AND NoAnggota<>0"
                    strSQLSUM = "Select Sum([Sisa]),COUNT(No_Rek) From PIUTANG_B_Nasabah_Q Where Status=1 AND NoAnggota<>0"
                    strSQLSUMPinjaman = "Select Sum([Pinjaman]) From PIUTANG_B_Nasabah_Q Where Status =1 AND NoAnggota<>0"
                    strSQLSUMTab_Wajib = "Select Sum([Tab_Wajib]) From PIUTANG_B_Nasabah_Q Where Status =1 AND NoAnggota<>0"
                ElseIf cboAnggota.Text = "Non Anggota" Then
                    strSQLPiutang_Nasabah = "SELECT * FROM PIUTANG_B_Nasabah_Q Where Status =1 AND NoAnggota=0"
                    strSQLSUM = "Select Sum([Sisa]),COUNT(No_Rek) From PIUTANG_B_Nasabah_Q Where Status=1 AND NoAnggota=0"
                    strSQLSUMPinjaman = "Select Sum([Pinjaman]) From PIUTANG_B_Nasabah_Q Where Status =1 AND NoAnggota=0"
                    strSQLSUMTab_Wajib = "Select Sum([Tab_Wajib]) From PIUTANG_B_Nasabah_Q Where Status =1 AND NoAnggota=0"
                End If
            End If
        End If
        ' Load itself fills no data. The grid stays empty until a refresh runs.
        txtCari.Select()
    End Sub

    ''' <summary>
    ''' FORMAT_DG needs the columns that DG_NASABAH binds, and DG_NASABAH needs the table that
    ''' SELECT_NASABAH fills, so this order must be kept.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        SELECT_NASABAH()
        DG_NASABAH()
        FORMAT_DG()
        SUM_DG()
        SUM_Pinjaman()
        SUM_Tab_Wajib()
    End Sub

    ''' <summary>
    ''' Enter refreshes with the current search and moves focus to the grid only when it has rows.
    ''' Down arrow moves focus without refreshing.
    ''' </summary>
    Private Sub txtCariNama_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCari.KeyDown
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
    ''' Only rebuilds the list query and runs nothing; the search takes effect on the next refresh.
    ''' Single quotes are doubled, so typing ab'c produces LIKE '%ab''c%'. The mode filter here
    ''' mirrors Load's but omits the NoAnggota condition.
    ''' </summary>
    Private Sub txtCariNama_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCari.TextChanged
        If Status_Form = "From Transaksi TB" Then
            strSQLPiutang_Nasabah = "SELECT * FROM PIUTANG_B_Nasabah_Q Where " & cboCari.Text & " Like '%" & Replace(txtCari.Text, "'", "''") & "%' And Status =0"
        ElseIf Status_Form = "Penyesuaian" Then
            strSQLPiutang_Nasabah = "SELECT * FROM PIUTANG_B_Nasabah_Q Where " & cboCari.Text & " Like '%" & Replace(txtCari.Text, "'", "''") & "%' And Data_Lama=1"
        Else
            If chkLunas.CheckState = CheckState.Checked Then
                strSQLPiutang_Nasabah = "SELECT * FROM PIUTANG_B_Nasabah_Q Where " & cboCari.Text & " Like '%" & Replace(txtCari.Text, "'", "''") & "%'"
            Else
                strSQLPiutang_Nasabah = "SELECT * FROM PIUTANG_B_Nasabah_Q Where " & cboCari.Text & " Like '%" & Replace(txtCari.Text, "'", "''") & "%' And Status =1"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens PB_Nasabah with Status "New" as a child of this form's MDI parent.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click

        With PB_Nasabah
            .Status = "New"
            .MdiParent = Me.MdiParent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub DG_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        DG_Click()
    End Sub

    ''' <summary>
    ''' Enter behaves like a double-click. Delete is allowed only when Editing is set, no linked
    ''' transactions exist and the row is not posted, and it also requires a Yes answer.
    ''' </summary>
    Private Sub DG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        If DG.RowCount > 0 Then
            If e.KeyCode = Keys.Enter Then
                DG_Click()
            End If

            If e.KeyCode = Keys.Delete Then
                If Editing Then
                    CEK_TRX()
                    CEK_TB()
                    ' VB converts True to -1 in arithmetic, so the sum is 0 only when both flags
                    ' are False. For example, TRX True and TB False gives -1, which blocks the
                    ' delete.
                    If TRX + TB = 0 Then
                        CEK_Posted()
                        If Not Posted Then
                            Msg = MsgBox("Apakah anda akan menghapus Kredit No." & DG.Item(0, DG.CurrentRow.Index).Value & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                            If Msg = vbYes Then
                                DELETE_PB_Nasabah()
                                ' Stopping here keeps the journal rows and the log untouched when
                                ' the account delete failed.
                                If Not Terhapus Then Exit Sub
                                ' The grid still holds the deleted row until the refresh below
                                ' runs, which is why column 15, No_Rek and Pinjaman can still be
                                ' read here and on the LOG line.
                                If DG.Item(15, DG.CurrentRow.Index).Value <> "Auto" Then
                                    DELETE_Jurnal()
                                End If
                                LOG("Delete", "Data Kredit", DG.Item("No_Rek", DG.CurrentRow.Index).Value, DG.Item("Pinjaman", DG.CurrentRow.Index).Value, "")
                                MsgBox("Data Terhapus.", MsgBoxStyle.Information)
                                btnRefresh.PerformClick()
                            Else
                                Exit Sub
                            End If
                        Else
                            MsgBox("Transaksi Sudah Ditutup", MsgBoxStyle.Information)
                        End If
                    Else
                        MsgBox("Data Ini Tidak Dapat Dihapus. Terdapat Transaksi Penerimaan Angsuran atau Tabungan Wajib yang Terhubung dengan Nasabah ini", MsgBoxStyle.Exclamation)
                    End If
                Else
                    MsgBox("Anda Tidak Dapat Melakukan Perubahan Terhadap Data Ini. ", MsgBoxStyle.Exclamation)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the print menu at the click point, and only for the left button.
    ''' </summary>
    Private Sub btnPrint_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnPrint.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ContextMenu2.Show(btnPrint, e.Location)
        End If
    End Sub

    ''' <summary>
    ''' ReportType is set before Reports_General is shown. The form becomes an MDI child only when
    ''' Mode is not "Basic".
    ''' </summary>
    Private Sub DaftarNominatifToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DaftarNominatifToolStripMenuItem.Click
        ReportType = "PB Daftar Nominatif"
        With Reports_General
            If Not Mode = "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub EditDataToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditDataToolStripMenuItem.Click
        If DG.RowCount > 0 Then
            DG_Click()
        Else
            MsgBox("Data Kosong.", MsgBoxStyle.Information)
        End If

    End Sub

    ''' <summary>
    ''' The list form is shown first, then given the No_Rek and refreshed, so it opens already
    ''' filtered to the selected account.
    ''' </summary>
    Private Sub TampilkanTransaksiToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TampilkanTransaksiToolStripMenuItem.Click
        If DG.RowCount > 0 Then
            With PB_Angsuran_List
                If Not Mode = "Basic" Then
                    .MdiParent = MDI_Parent
                End If
                .Show()
                .Focus()
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                .CEK_Nasabah()
                .btnRefresh.PerformClick()
            End With
        Else
            MsgBox("Data Kosong.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub DaftarKreditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaftarKreditToolStripMenuItem.Click
        ReportType = "PB Daftar Nasabah"
        With Reports_General
            If Not Mode = "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DaftarKreditJaminanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaftarKreditJaminanToolStripMenuItem.Click
        ReportType = "PB Daftar Jaminan"
        With Reports_General
            If Not Mode = "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Returns focus to the search box after the search column changes, so typing can continue
    ''' straight away.
    ''' </summary>
    Private Sub cboCari_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCari.SelectedIndexChanged
        txtCari.Select()
    End Sub

    ''' <summary>
    ''' Routes the menu through the button so that both run the same handler.
    ''' </summary>
    Private Sub mnuInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsert.Click
        btnNew.PerformClick()
    End Sub

    Private Sub mnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnRefresh.Click
        btnRefresh.PerformClick()
    End Sub

    ''' <summary>
    ''' Right-click opens the row context menu at the cursor position within the grid.
    ''' </summary>
    Private Sub DG_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DG.MouseDown
        If e.Button = MouseButtons.Right Then
            ContextMenu.Show(DG, e.Location)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the report menus, this sets MdiParent without checking Mode.
    ''' </summary>
    Private Sub SetFixedKlasifikasiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetFixedKlasifikasiToolStripMenuItem.Click
        If DG.RowCount > 0 Then
            With Klasifikasi_Special
                .MdiParent = MDI_Parent
                .Show()
                .Focus()
                .txtNo_Rek.Text = DG.Item(0, DG.CurrentRow.Index).Value
                .CEK_Klasifikasi()
            End With
        End If
    End Sub
End Class
