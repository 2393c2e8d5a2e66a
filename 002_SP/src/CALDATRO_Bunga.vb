' Posts one credit transaction per qualifying account for the current month and shows what will be
' posted. Refreshing reads CALDATRO_Bunga_Bulanan rows with Bunga above zero, binds them to the DG
' grid, and totals Bunga into txtBebanBunga with the same filter. Saving runs PROSES_Bunga, which
' walks the loaded table and hands each row to GET_NUM_CALDATRO and INSERT_CALDATRO_Transaksi
' through shared fields, so those two must run in that order for every row. The print menu fills a
' Crystal report from the System table and the month key Bulan, and cancelling checks
' Jurnal_Head.Posted for that key.
Imports System.Data.SqlClient
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class CALDATRO_Bunga
    ''' <summary>
    ''' Bulan is today's year and month as "yyyyMM", set on Load and used as the Jurnal_Head No_Trx
    ''' and as the report's No_Trx and Jurnal_ID. CALDATRO_NoTrx carries the number built by
    ''' GET_NUM_CALDATRO into the next insert.
    ''' </summary>
    Dim Bulan, CALDATRO_NoTrx As String
    Dim strNoRek As String
    Dim strNama As String
    ''' <summary>
    ''' Jumlah and Saldo_Lalu hold the current row's Bunga and Saldo_Lalu while PROSES_Bunga walks
    ''' the table.
    ''' </summary>
    Dim Jumlah As Double
    Dim JID As String
    Dim Saldo_Lalu, Saldo As Double

    Sub SELECT_CALDATRO_Bunga()
        Try
            cmdCALDATRO_Bunga = New SqlCommand
            cmdCALDATRO_Bunga.Connection = CONN.Open
            cmdCALDATRO_Bunga.CommandType = CommandType.Text
            cmdCALDATRO_Bunga.CommandText = "Select * From CALDATRO_Bunga_Bulanan Where Bunga>0 AND JT> @LastDay AND Tgl_Buka<@FirstDay Order By No_Rek"
            cmdCALDATRO_Bunga.Parameters.AddWithValue("@LastDay", GetLastDayOfMonth(Date.Today.Date))
            cmdCALDATRO_Bunga.Parameters.AddWithValue("@FirstDay", GetFirstDayOfMonth(Date.Today.Date))
            daCALDATRO_Bunga = New SqlDataAdapter(cmdCALDATRO_Bunga)
            ' Fill appends to an existing table, so clearing first keeps a second refresh from
            ' doubling the rows.
            dsCALDATRO_Bunga.Clear()
            daCALDATRO_Bunga.Fill(dsCALDATRO_Bunga, "MDT_CALDATRO_Bunga")
            CONN.Close()
            ' PROSES_Bunga walks this reference, so it sees exactly the rows the grid shows.
            dtCALDATRO_Bunga = dsCALDATRO_Bunga.Tables("MDT_CALDATRO_Bunga")
        Catch ex As Exception
            ' On failure dtCALDATRO_Bunga keeps whatever table it pointed to before.
            MsgBox("Program error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The grid gets its columns from this binding, so FORMAT_DG can only run after it.
    ''' </summary>
    Sub DG_CALDATRO_Bunga()
        With DG
            .DataSource = dsCALDATRO_Bunga.DefaultViewManager
            .DataMember = "MDT_CALDATRO_Bunga"
        End With
    End Sub

    ''' <summary>
    ''' Columns are addressed by position, so they follow the column order of CALDATRO_Bunga_Bulanan
    ''' returned by Select *.
    ''' </summary>
    Sub FORMAT_DG()
        With DG
            .Columns(0).Width = 70
            .Columns(1).Width = 150
            With .Columns(2)
                .HeaderText = "Saldo Lalu"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns(3)
                .HeaderText = "Saldo"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns(4)
                .HeaderText = "Int"
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Int keeps its fraction, while the money columns are rounded to whole numbers;
                ' for example, 1234.6 shows as "1,235" under "###,##0".
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns(5)
                .HeaderText = "Bunga"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns(6)
                .Width = 80
            End With
            ' Tgl_Buka is found by name, so its width holds even if its position changes.
            .Columns("Tgl_Buka").Width = 80
        End With
    End Sub
    ''' <summary>
    ''' The WHERE clause matches SELECT_CALDATRO_Bunga, so the total is the sum of the grid's Bunga
    ''' column.
    ''' </summary>
    Sub SUM_DG()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            ' SUM over no rows returns NULL, which is shown as 0 below.
            .CommandText = "Select SUM([Bunga])From CALDATRO_Bunga_Bulanan WHERE Bunga>0 AND JT> @LastDay AND Tgl_Buka<@FirstDay"
            .Parameters.AddWithValue("@LastDay", GetLastDayOfMonth(Date.Today.Date))
            .Parameters.AddWithValue("@FirstDay", GetFirstDayOfMonth(Date.Today.Date))
        End With
        Try
            Reader = cmd.ExecuteReader
            While Reader.Read
                If Reader.GetValue(0) Is DBNull.Value Then
                    txtBebanBunga.Text = Format(0D, "###,##0")
                Else
                    txtBebanBunga.Text = Format(CDec(Reader.GetValue(0)), "###,##0")
                End If
            End While
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Posted takes the value from the last matching row. If no Jurnal_Head row has No_Trx = Bulan,
    ''' Posted keeps whatever value it had before.
    ''' </summary>
    Sub CEK_Posted()
        cmdJurnal_Head = New SqlCommand
        With cmdJurnal_Head
            .Connection = CONN.Open
            .CommandText = "Select (Posted) From Jurnal_Head Where No_Trx=@No_Trx"
            ' Appending "" turns a Nothing Bulan into an empty string, so the parameter is never
            ' null.
            .Parameters.AddWithValue("@No_Trx", Bulan & "")
        End With
        Try
            Reader = cmdJurnal_Head.ExecuteReader
            While Reader.Read
                Posted = Reader.GetBoolean(0)
            End While
            CONN.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            CONN.Close()
        End Try
    End Sub

    Sub PROSES_Bunga()
        Dim Rec As Integer
        Try
            ' An empty table stops here before any button is disabled or any row is written.
            If dtCALDATRO_Bunga.Rows.Count <= 0 Then
                MsgBox("No Data", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            Rec = dtCALDATRO_Bunga.Rows.Count
            PB.Maximum = Rec
            PB.Value = 0
            lblRemaining.Text = Rec & " Record Remaining"
            Cursor = Cursors.WaitCursor
            ' Closing and refreshing are blocked while rows are posted, because DoEvents below lets
            ' the form process clicks during the loop, and a refresh refills the table it walks.
            btnTutup.Enabled = False
            btnRefresh.Enabled = False
            ' Each insert is its own statement, so rows posted before an exception that reaches
            ' the Catch stay in CALDATRO_Transaksi.
            For Each rows As DataRow In dtCALDATRO_Bunga.Rows
                Application.DoEvents()
                ' A DBNull in these columns fails the conversion and ends the whole loop in the
                ' Catch.
                strNoRek = rows.Item("No_Rek")
                strNama = rows.Item("Nama")
                Saldo_Lalu = rows.Item("Saldo_Lalu")
                Jumlah = rows.Item("Bunga")
                ' Order matters here. GET_NUM_CALDATRO reads the maximum that the previous
                ' INSERT_CALDATRO_Transaksi just wrote.
                GET_NUM_CALDATRO()
                INSERT_CALDATRO_Transaksi()
                ' The remaining count is Rec minus rows done; for example, Rec = 10 after three
                ' rows shows "7 Record Remaining".
                PB.Value += 1
                lblProcess.Text = strNoRek & " : " & strNama & " ----> " & Format(CDec(Jumlah), "###,##0") & ""
                lblRemaining.Text = CStr(Rec - PB.Value) & " Record Remaining"
            Next
            ' btnTutup is re-enabled here only on success. btnRefresh is re-enabled in Finally on
            ' every path.
            Cursor = Cursors.Default
            btnTutup.Enabled = True
            MsgBox("Penambahan Bunga Bulan " & Format(Date.Today.Date, "MMM yy") & " Sukses.", MsgBoxStyle.Information)
            ' The list form is filtered to Status_Transaksi "Bunga" and refreshed, so the new rows
            ' appear at once.
            With CALDATRO_Transaksi_List
                .Status_Transaksi = "Bunga"
                If Mode <> "Basic" Then .MdiParent = MDI_Parent
                .Show()
                .Focus()
                .btnRefresh.PerformClick()

            End With
            ' The logged amount is parsed back from the formatted total text, so its group
            ' separators must match the current culture.
            Call LOG("Insert", "Bunga TBJ", "Multi", CDbl(txtBebanBunga.Text), "")
            Me.Close()
        Catch ex As Exception
            MsgBox("Program Error" & vbNewLine & Err.Description)
            CONN.Close()
        Finally
            btnRefresh.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' The number is the prefix KodeCabang &amp; IDKomputer &amp; yyMMdd plus a four-digit counter
    ''' that restarts each day.
    ''' </summary>
    Sub GET_NUM_CALDATRO()
        Dim Banyak As Integer
        Dim Nol As String
        ' MAX compares strings, which orders correctly only because every counter is zero-padded
        ' to the same width.
        Dim cmd As New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM CALDATRO_Transaksi WHERE No_Trx LIKE @Prefix", CONN.Open)
        cmd.Parameters.AddWithValue("@Prefix", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd") & "%")
        Dim Int_NumOnly As Integer
        Dim sResult As String
        Dim MaxID = cmd.ExecuteScalar
        ' MAX over no matching rows gives DBNull, so the first number of the day gets counter 1,
        ' written as "0001".
        If MaxID Is DBNull.Value Then
            Int_NumOnly = 1
            sResult = CStr(1)
        Else
            ' Remove(0, 8) assumes the prefix is exactly eight characters: six for yyMMdd and two
            ' for KodeCabang & IDKomputer together. The rest is parsed as the counter. For
            ' example, a counter of "0042" gives 42, then 43, then "0043".
            Int_NumOnly = MaxID.Remove(0, 8)
            Int_NumOnly = Int_NumOnly + 1
            sResult = Int_NumOnly.ToString
        End If
        Banyak = sResult.Length
        If Banyak = 1 Then
            Nol = "000"
        ElseIf Banyak = 2 Then
            Nol = "00"
        ElseIf Banyak = 3 Then
            Nol = "0"
        ElseIf Banyak = 4 Then
            Nol = ""
        End If
        sResult = My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Date.Today, "yyMMdd") & Nol & Int_NumOnly.ToString
        CALDATRO_NoTrx = sResult
        CONN.Close()
    End Sub

    ''' <summary>
    ''' The new balance is the row's Saldo_Lalu plus Bunga; for example, 1,000,000 + 5,000 gives a
    ''' Saldo of 1,005,000.
    ''' </summary>
    Sub INSERT_CALDATRO_Transaksi()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", CALDATRO_NoTrx)
            .Parameters.AddWithValue("@No_Rek", strNoRek)
            .Parameters.AddWithValue("@Tgl_Trx", Date.Today.Date)
            .Parameters.AddWithValue("@Kode_Trx", 4001)
            .Parameters.AddWithValue("@Debet", 0)
            .Parameters.AddWithValue("@Kredit", Jumlah)
            .Parameters.AddWithValue("@Saldo", Saldo_Lalu + Jumlah)
            .Parameters.AddWithValue("@Keterangan", "Bunga T.Berjangka Bulan " & Format(Date.Today.Date, "MMM yy") & "")
            .Parameters.AddWithValue("@Jurnal_ID", "Auto")
            .Parameters.AddWithValue("@User_ID", User_ID)
            .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)
            ' VALUES has no column list, so the parameter order must match the column order of
            ' CALDATRO_Transaksi exactly.
            .CommandText = "INSERT INTO CALDATRO_Transaksi VALUES (@No_Trx,@No_Rek,@Tgl_Trx,@Kode_trx,@Debet,@Kredit,@Saldo,@Keterangan,@Jurnal_ID,@User_ID,@Kas_ID)"
        End With
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is only shown, so PROSES_Bunga goes on with the next row.
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Sub GET_PARAMETER()
        ' Each Item name must match a parameter defined in rptCALDATRO_BM.rpt.
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        ' Dalsatro, Alamat and Telpon must be filled before the first three parameters read them.
        GET_System()
        ' Each block follows the same pattern: it takes the field's current values, adds one
        ' discrete value and applies them back to the field.
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Dalsatro")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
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

        crParameterFieldLocation = crParameterFieldDefinitions.Item("No_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Bulan
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Tgl_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Date.Today.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Akun_Debet")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = MDI_Parent.By_Bunga_SS
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Debet")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Debet and Kredit both get the formatted total text, for example "1,234,567", not a
        ' number.
        crParameterDiscreteValue.Value = txtBebanBunga.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Akun_Kredit")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = MDI_Parent.Simpanan_Sukarela
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Kredit")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtBebanBunga.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Jurnal_ID")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Bulan
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

    End Sub

    ''' <summary>
    ''' Only the first three columns are read, and with several System rows the last one wins.
    ''' </summary>
    Sub GET_System()
        cmdSystem = New SqlCommand
        With cmdSystem
            .Connection = CONN.Open
            .CommandText = "SELECT (NamaPerusahaan),(Alamat),(Tlp),(Promo) FROM System"
        End With
        ' ExecuteReader is outside the Try, so a failure there goes to the caller, and the "-"
        ' defaults are not set.
        Reader = cmdSystem.ExecuteReader
        Try
            While Reader.Read
                Dalsatro = Reader.GetValue(0)
                Alamat = Reader.GetValue(1)
                Telpon = Reader.GetValue(2)
            End While
        Catch ex As Exception
            Dalsatro = "-"
            Alamat = "-"
            Telpon = "-"
            CONN.Close()
        End Try
        CONN.Close()
    End Sub


    Private Sub CALDATRO_Bunga_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' Bulan must be set before refresh, since cancel and printing both read it.
        Bulan = Format(Date.Today.Date, "yyyyMM")
        ' Performing the click runs the refresh handler, so the grid and total load when the form
        ' opens.
        btnRefresh.PerformClick()
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        lblDate.Text = Format(Date.Today.Date, "MMMM yy")
        SELECT_CALDATRO_Bunga()
        DG_CALDATRO_Bunga()
        FORMAT_DG()
        ' The order is select, bind, format, then sum, because FORMAT_DG needs the columns that
        ' the binding creates.
        SUM_DG()
    End Sub
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' Posting runs only when My.Settings.Pusat is true.
        If My.Settings.Pusat = False Then
            MsgBox("Transaksi Bunga Tabungan Hanya Dapat Dilakukan Di Server Pusat.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' btnSimpan is disabled before posting and is not re-enabled in this class, so the month
        ' cannot be posted twice from one open form.
        btnSimpan.Enabled = False
        PROSES_Bunga()
    End Sub
    Private Sub btnPrint_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnPrint.MouseClick
        If e.Button = MouseButtons.Left Then
            ' A left click opens ContextMenu at the click point, inside btnPrint.
            ContextMenu.Show(btnPrint, e.Location)
        End If
    End Sub
    Private Sub CetakLaporanBebanBungaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CetakLaporanBebanBungaToolStripMenuItem.Click
        ReportType = "CALDATRO Bunga Bulanan"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub CetakBuktiMemorialToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CetakBuktiMemorialToolStripMenuItem.Click
        GET_System()
        ' Closing the report first lets the same cryRpt object load the file again on every print.
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\rptCALDATRO_BM.rpt")
        ' GET_PARAMETER calls GET_System again, so the System table is read twice per print.
        GET_PARAMETER()
        CrDBLogin()
        CR.ReportSource = cryRpt
        ' The report goes straight to the printer as one uncollated copy, with no preview.
        cryRpt.PrintToPrinter(1, False, 1, 0)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Msg = MsgBox("Transaksi ini akan membatalkan bunga bulan ini ke semua nasabah tabungan. Apakah akan dilanjutkan?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Msg = vbYes Then
            CEK_Posted()
            ' When Posted is false, this branch clears only the grid binding and the total on
            ' screen. No statement here changes stored rows.
            If Posted = False Then
                With DG
                    .DataSource = Nothing
                End With
                ' The integer 0 is converted to the text "0".
                txtBebanBunga.Text = 0
                MsgBox("Pembatalan transaksi sukses.", MsgBoxStyle.Information)
            Else
                MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class
