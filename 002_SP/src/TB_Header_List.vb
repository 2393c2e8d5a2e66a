' Lists savings withdrawal headers from TB_Header_Q for a date range, filtered by this branch and
' computer, all computers of the branch, or all branches, and lets the user delete unposted
' entries. btnRefresh builds the list query from the two check boxes, then SELECT_TB_Header fills
' dsTB_Head, DG_TB_Head binds it, FORMAT_DG styles it and SUM_DG totals Penarikan with a matching
' filter. Deleting runs CEK_Posted, then DELETE_TB_Header, then DELETE_Jurnal_Head, all against
' the current grid row. Each database method opens CONN itself and closes it on both the success
' and the error path.
Imports System.Data.SqlClient

Public Class TB_Header_List
    Public Sub SELECT_TB_Header()
        cmdTB_Head = New SqlClient.SqlCommand
        With cmdTB_Head
            .Connection = CONN.Open
            .CommandType = CommandType.Text
            ' strSQLTB_Head must already be set by btnRefresh; .Date drops the time part, so the
            ' range runs from midnight of dtDari to midnight of dtSampai.
            .CommandText = strSQLTB_Head
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
        End With
        Try
            daTB_Head = New SqlClient.SqlDataAdapter(cmdTB_Head)
            ' Clearing first makes a refresh replace the rows instead of adding them to the
            ' earlier result.
            dsTB_Head.Clear()
            daTB_Head.Fill(dsTB_Head, "MDT_TB_Head")
            dtTB_Head = dsTB_Head.Tables("MDT_TB_Head")
            CONN.Close()
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub
    Public Sub DG_TB_Head()
        With DG
            ' Binding through the view manager plus DataMember shows the MDT_TB_Head table filled
            ' above.
            .DataSource = dsTB_Head.DefaultViewManager
            .DataMember = "MDT_TB_Head"
        End With
    End Sub
    Public Sub FORMAT_DG()
        With DG
            ' Expects at least five bound columns, so it must run after DG_TB_Head has bound the
            ' data.
            .Columns(0).Width = 90
            .Columns(1).Width = 90
            .Columns(2).Width = 90
            .Columns(3).Width = 350
            With .Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Shows whole numbers with thousands separators, e.g. 1234567.5 displays as
                ' 1,234,568.
                .DefaultCellStyle.Format = "###,##0"
                .Width = 120
            End With
        End With
    End Sub
    Public Sub SUM_DG()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            ' Uses the same three filter cases as btnRefresh so the total matches the rows listed;
            ' e.g. with KodeCabang 01 and IDKomputer 02 the first case uses the pattern 0102%.
            If chkAllCabang.Checked = False And chkAllKomputer.Checked = False Then
                .CommandText = "Select SUM([Penarikan]) From TB_Header_Q Where No_Trx LIKE @Kode AND Tgl_Transaksi Between @Dari And @Sampai"
                .Parameters.AddWithValue("@Kode", My.Settings.KodeCabang & My.Settings.IDKomputer & "%")
            ElseIf chkAllKomputer.Checked = True And chkAllCabang.Checked = False Then
                .CommandText = "Select SUM([Penarikan]) From TB_Header_Q Where No_Trx LIKE @Kode AND Tgl_Transaksi Between @Dari And @Sampai"
                .Parameters.AddWithValue("@Kode", My.Settings.KodeCabang & "%")
            ElseIf chkAllCabang.Checked = True Then
                .CommandText = "Select SUM([Penarikan]) From TB_Header_Q Where Tgl_Transaksi Between @Dari And @Sampai"
            End If
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
        End With
        Reader = cmd.ExecuteReader
        Try
            ' SUM returns a single row; if nothing matches its value is NULL, CDec of DBNull
            ' throws, and the Catch shows 0.
            While Reader.Read
                Me.txtPokok.Text = Format(CDec(Reader.GetValue(0)), "###,##0")
            End While
            CONN.Close()
        Catch ex As Exception
            Me.txtPokok.Text = Format(0D, "###,##0")
            CONN.Close()
        End Try
    End Sub
    Public Sub CEK_Posted()
        cmdJurnal_Head = New SqlClient.SqlCommand
        With cmdJurnal_Head
            .Connection = CONN.Open
            .CommandText = "Select (Posted) From Jurnal_Head Where No_Trx=@No_Trx"
            ' The journal key comes from grid column 5, while DELETE_TB_Header uses column 0.
            .Parameters.AddWithValue("@No_Trx", DG.Item(5, DG.CurrentRow.Index).Value)
            Try
                Reader = cmdJurnal_Head.ExecuteReader
                Posted = False
                While Reader.Read
                    ' If more than one journal row matches, the last row read decides Posted.
                    Posted = Reader.GetBoolean(0)
                End While
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try
        End With
    End Sub
    Public Sub DELETE_TB_Header()
        Dim cmdDelete As New SqlClient.SqlCommand
        With cmdDelete
            .Connection = CONN.Open
            .CommandText = "DELETE FROM TB_Header Where No_Trx=@No_Trx"
            ' The error is passed on after closing the connection, so the caller can stop before
            ' deleting the journal or writing the log.
            .Parameters.AddWithValue("@No_Trx", CStr(DG.Item(0, DG.CurrentRow.Index).Value))
            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                CONN.Close()
                Throw
            End Try
        End With
    End Sub
    Public Sub DELETE_Jurnal_Head()
        Try
            Dim cmdDELETE As New SqlClient.SqlCommand
            With cmdDELETE
                .Connection = CONN.Open()
                ' The single @No_Trx parameter serves both statements, so the journal head and
                ' then its detail rows are removed for the same key.
                .Parameters.AddWithValue("@No_Trx", DG.Item(5, DG.CurrentRow.Index).Value)
                .CommandText = "DELETE FROM Jurnal_Head Where No_Trx=@No_Trx"
                .ExecuteNonQuery()
                .CommandText = "DELETE FROM Jurnal_Detail Where No_Trx=@No_Trx"
                .ExecuteNonQuery()
                CONN.Close()
            End With
        Catch ex As Exception
            CONN.Close()
            Throw
        End Try
    End Sub
    Private Sub TB_Header_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        Bulan = Format(Date.Today, "MM")
        Tahun = Format(Date.Today, "yyyy")
        ' Sets the start date to the first day of the current month, and the end date to today.
        Me.dtDari.Value = Bulan & "/01/ " & Tahun & ""
        Me.dtSampai.Text = Date.Today
        ' Pusat forces the widest filter; the refresh below then loads the grid right away.
        If My.Settings.Pusat = True Then
            Me.chkAllCabang.Checked = True
            Me.chkAllKomputer.Checked = True
        Else
            Me.chkAllCabang.Checked = False
            Me.chkAllKomputer.Checked = False
        End If
        Me.btnRefresh.PerformClick()
    End Sub
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click
        With TB_Transaksi_Penarikan
            ' The entry form reads Status to open as a new transaction; it becomes an MDI child
            ' unless Mode is Basic.
            .Status = "New"
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' chkAllCabang takes precedence: once it is checked, the computer check box no longer
        ' matters.
        If Me.chkAllCabang.Checked = False And Me.chkAllKomputer.Checked = False Then
            strSQLTB_Head = "Select * From TB_Header_Q Where No_Trx LIKE '" & My.Settings.KodeCabang & My.Settings.IDKomputer & "%' AND Tgl_Transaksi Between @Dari And @Sampai Order By No_Trx"
        ElseIf Me.chkAllKomputer.Checked = True And Me.chkAllCabang.Checked = False Then
            strSQLTB_Head = "Select * From TB_Header_Q Where No_Trx LIKE '" & My.Settings.KodeCabang & "%' AND Tgl_Transaksi Between @Dari And @Sampai Order By No_Trx"
        ElseIf Me.chkAllCabang.Checked = True Then
            strSQLTB_Head = "Select * From TB_Header_Q Where Tgl_Transaksi Between @Dari And @Sampai Order By No_Trx"
        End If
        ' Order matters: the query text is set before the fill, binding follows the fill,
        ' formatting needs the bound columns, and the total runs its own query.
        SELECT_TB_Header()
        DG_TB_Head()
        FORMAT_DG()
        SUM_DG()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub DG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        If DG.RowCount > 0 Then
            If e.KeyCode = Keys.Delete Then
                ' Posted is reset first, so with no matching journal it is False.
                CEK_Posted()
                ' Only unposted transactions can be deleted, and only when Editing allows changes.
                If Posted = False Then
                    If Editing = True Then
                        Msg = MsgBox("Apakah anda akan menghapus transaksi Penarikan Tabungan Wajib No." & DG.Item(0, DG.CurrentRow.Index).Value & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                        If Msg = vbYes Then
                            Try
                                ' The header is deleted first; if either delete throws, the
                                ' message is shown and the log and refresh are skipped.
                                DELETE_TB_Header()
                                DELETE_Jurnal_Head()
                            Catch ex As Exception
                                MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                            ' Logging reads the current row before the refresh, while the grid
                            ' still shows the deleted transaction.
                            LOG("Delete", "Penarikan Tabungan Wajib Kredit", CStr(DG.Item(0, DG.CurrentRow.Index).Value), CDbl(DG.Item("Penarikan", DG.CurrentRow.Index).Value), "")
                            MsgBox("Data Terhapus.", MsgBoxStyle.Information)
                            btnRefresh.PerformClick()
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

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        With Reports_General
            ' ReportType is set before the report form is shown so it knows which report to build.
            ReportType = "PB_TB Header"
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub chkAllCabang_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllCabang.CheckedChanged
        ' Checking all branches also checks all computers; unchecking it leaves the computer check
        ' box as it is.
        If Me.chkAllCabang.Checked = True Then
            Me.chkAllKomputer.Checked = True
        End If
    End Sub
    Private Sub mnuInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsert.Click
        ' The menu items reuse the button handlers, so both paths run the same code.
        btnNew.PerformClick()
    End Sub

    Private Sub mnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnRefresh.Click
        btnRefresh.PerformClick()
    End Sub
End Class
