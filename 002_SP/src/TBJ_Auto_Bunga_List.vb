Imports System.Data.SqlClient
''' <summary>
''' Automatic deposit interest payments (TBJ_Bunga_Auto) of the period, optionally of one deposit
''' (txtNo_Rek; F5 picks it in TBJ_Nasabah_List, which calls CEK_Rekening). Cetak prints RG
''' "TBJ Beban Bunga" on the same period.
''' </summary>
Public Class TBJ_Auto_Bunga_List
    Sub SELECT_Transaksi()
        Dim Command As New SqlCommand
        With Command
            .Connection = CONN.Open
            .CommandText = "SELECT T.No_Trx, T.Tgl_Trx, T.No_Rek, N.Nama_Nasabah, T.Jumlah, T.Pajak, T.Splited, T.TBS_ID, " & _
                           "T.Jurnal_ID FROM TBJ_Bunga_Auto T LEFT OUTER JOIN TBJ_Nasabah_Q N ON T.No_Rek=N.No_Rek " & _
                           "WHERE T.Tgl_Trx Between @Dari AND @Sampai"
            ' An empty txtNo_Rek lists every account. Otherwise the account clause is appended
            ' before Order By, so the WHERE stays one condition chain and the sort remains the
            ' last clause.
            If txtNo_Rek.Text <> "" Then
                .CommandText &= " AND T.No_Rek=@No_Rek"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            End If
            .CommandText &= " Order By T.No_Trx"
            ' Both bounds are date-only values and Between includes both ends, so a period from
            ' the 1st to the 15th also covers rows dated on the 15th.
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
        End With
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(Command)
            da.Fill(dt)
            ' The adapter has already read every row into dt, so the connection can close before
            ' the grid is bound and formatted.
            CONN.Close()
            DG.DataSource = dt
            ' The three money columns show whole numbers with group separators, e.g. 1234567 shows
            ' as 1,234,567. A name missing from the SELECT list makes DG.Columns(Col) fail, which
            ' lands in the Catch below.
            For Each Col As String In New String() {"Jumlah", "Pajak", "Splited"}
                DG.Columns(Col).DefaultCellStyle.Format = "###,##0"
                DG.Columns(Col).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    Private Sub TBJ_Auto_Bunga_List_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' The default period is the current month up to today, and it is listed at once.
        dtDari.Value = GetFirstDayOfMonth(Date.Today.Date)
        dtSampai.Value = Date.Today.Date
        SELECT_Transaksi()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        SELECT_Transaksi()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub mnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnRefresh.Click
        ' The menu item reuses the button's handler, so both always refresh the same way.
        btnRefresh.PerformClick()
    End Sub

    ''' <summary>
    ''' Shows the deposit's name and lists only its payments; an unknown number clears the filter.
    ''' </summary>
    Public Sub CEK_Rekening()
        ' Public so the account picker can call it after writing the chosen number into txtNo_Rek.
        Dim Command As New SqlCommand
        With Command
            .Connection = CONN.Open
            .CommandText = "Select (Nama_Nasabah) From TBJ_Nasabah_Q Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        End With
        Try
            Reader = Command.ExecuteReader
            If Reader.Read Then
                ' Only the first matching row is read. Appending "" turns a NULL name into an
                ' empty string.
                txtNama.Text = Reader.GetValue(0) & ""
            Else
                MsgBox("Nasabah tidak ditemukan")
                ' Clearing the number removes the account filter, so the SELECT_Transaksi below
                ' lists every account for the period.
                txtNo_Rek.Text = ""
                txtNama.Text = ""
            End If
            CONN.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            CONN.Close()
        End Try
        ' Runs in every branch, after the connection is closed, because SELECT_Transaksi opens it
        ' again.
        SELECT_Transaksi()
    End Sub

    Private Sub txtNo_Rek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                txtNama.Text = ""
                SELECT_Transaksi()
            Else
                ' With AutoNum on, a short number is left-padded to eight digits, e.g. "42"
                ' becomes "00000042", before it is looked up.
                If My.Settings.AutoNum = True Then txtNo_Rek.Text = txtNo_Rek.Text.PadLeft(8, "0")
                CEK_Rekening()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            With TBJ_Nasabah_List
                ' Status_Form tells TBJ_Nasabah_List which form receives the picked account.
                .Status_Form = "TBJ Bunga Auto"
                ' In "Basic" mode the picker opens as a separate window, not as an MDI child.
                If Mode <> "Basic" Then .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' ReportType is set before Reports_General is shown, so the report screen finds "TBJ Beban
        ' Bunga" when it opens.
        ReportType = "TBJ Beban Bunga"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
End Class
