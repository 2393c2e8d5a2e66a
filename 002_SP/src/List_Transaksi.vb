Imports System.Data.SqlClient
''' <summary>
''' Journals of the period whose Jenis_Trx is the global List_Type ("BKM", "BKK", "MUT", "JUM" or
''' "Auto"); the caller sets List_Type and the caption before the refresh. Insert opens the entry
''' screen of that type, which refreshes this list when it closes.
''' </summary>
Public Class List_Transaksi
    ''' <summary>
    ''' Fills DG with Jurnal_Head rows of the chosen period whose Jenis_Trx equals List_Type when
    ''' the refresh runs.
    ''' </summary>
    Sub SELECT_Transaksi()
        Dim Command As New SqlCommand
        With Command
            .Connection = CONN.Open
            .CommandText = "SELECT No_Trx, Tanggal, Jenis_Trx, Nominal, Posted FROM Jurnal_Head " & _
                           "WHERE Tanggal Between @Dari AND @Sampai AND Jenis_Trx=@Jenis_Trx"
            ' List_Type is read on each refresh rather than kept, so changing it and refreshing
            ' switches the list to another journal type.
            .Parameters.AddWithValue("@Jenis_Trx", List_Type)
            .CommandText &= " Order By No_Trx"
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
        End With
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(Command)
            da.Fill(dt)
            CONN.Close()
            ' Columns exist only after binding, so Nominal is formatted afterwards with group
            ' separators.
            DG.DataSource = dt
            For Each Col As String In New String() {"Nominal"}
                DG.Columns(Col).DefaultCellStyle.Format = "###,##0"
                DG.Columns(Col).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    Private Sub List_Transaksi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' The default period runs from the first of this month to today.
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
        btnRefresh.PerformClick()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' Automatic journals come only from Proses_Jurnal, so "Auto" has no entry screen.
        Dim Entry As Form
        ' Each known type sets its form's Status to "New" before it is shown. Any other List_Type
        ' leaves at Case Else, so Entry is never used without a value.
        Select Case List_Type
            Case "BKM"
                Transaksi_Kas_Masuk.Status = "New"
                Entry = Transaksi_Kas_Masuk
            Case "BKK"
                Transaksi_Kas_Keluar.Status = "New"
                Entry = Transaksi_Kas_Keluar
            Case "MUT"
                Transaksi_Mutasi.Status = "New"
                Entry = Transaksi_Mutasi
            Case "JUM"
                Transaksi_Jurnal.Status = "New"
                Entry = Transaksi_Jurnal
            Case Else
                Exit Sub
        End Select
        ' The MDI parenting is done once after the Select, for whichever form was chosen.
        If Mode <> "Basic" Then Entry.MdiParent = MDI_Parent
        Entry.Show()
        Entry.Focus()
    End Sub

    Private Sub mnuInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsert.Click
        btnNew.PerformClick()
    End Sub
End Class
