' Shows one account's transactions for a chosen date range, rebuilds their stored running
' balances, and stages passbook lines for printing. Pressing Enter in the account box runs
' CEK_Nasabah, which fills the name and calls DG_CALDATRO, which binds the grid and then calls
' FORMAT_DG. The passbook button copies grid rows, starting at the clicked row, into
' CALDATRO_Print, and then calls DP_CALDATRO.Print_To_Printer. Every routine opens CONN for its
' own work and closes it again, and they share the Reader, cryRpt and report-selection values held
' outside this class.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.EventArgs
Public Class CALDATRO_Transaksi_Per_Nasabah

    ''' <summary>
    ''' Looks up the account name using the account number exactly as it stands in the box, which
    ''' the key handler may already have zero-padded. When a row is found, the grid is loaded and
    ''' focus moves to the print button. When none is found, only a message is shown and the grid
    ''' keeps whatever it showed before. The connection is closed on both paths.
    ''' </summary>
    Sub CEK_Nasabah()
        cmdNasabah = New SqlCommand
        With cmdNasabah
            .Connection = CONN.Open
            .CommandText = "Select (Nama) From CALDATRO_Nasabah_Q Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        End With

        Try
            Reader = cmdNasabah.ExecuteReader
            If Reader.Read Then
                ' Only the first column of the first returned row is used, so if several rows
                ' match, the first one the query returns wins.
                txtNama.Text = Reader.GetValue(0)
                DG_CALDATRO()
                btnPrint.Focus()
            Else
                MsgBox("Nasabah tidak ditemukan. tekan F5 untuk mencari!")
            End If
            CONN.Close()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the stored running balance for every transaction of the account, whatever the date
    ''' range and including Kode_Trx '1002', which the grid hides. The starting balance is
    ''' Saldo_Awal, or 0 if the account row is missing or Saldo_Awal is null; a read error stops it.
    ''' </summary>
    Sub RECALCULATE()
        Dim ds As New DataSet
        Dim dt As New DataTable

        Try
            Dim No_Trx As String
            Dim Debet, Kredit, TotalSaldo, SaldoDB As Double

            Dim cms, cmt As SqlCommand

            cms = New SqlCommand
            With cms
                .Connection = CONN.Open
                .CommandText = "SELECT Saldo_Awal FROM CALDATRO_Nasabah " & _
                    "WHERE No_Rek=@No_Rek"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                Try
                    Reader = cms.ExecuteReader
                    ' AndAlso stops GetValue from being called when Read finds no row, so a
                    ' missing account and a null Saldo_Awal both start the balance at 0.
                    If Reader.Read AndAlso Not IsDBNull(Reader.GetValue(0)) Then
                        SaldoDB = Reader.GetValue(0)
                    Else
                        SaldoDB = 0
                    End If
                Catch ex As Exception
                    MsgBox("ERROR READING Saldo_Awal " & ex.Message, MsgBoxStyle.Critical)
                    CONN.Close()
                    Exit Sub
                End Try
            End With

            'Menghitung ulang Saldo Baris per baris
            cmt = New SqlCommand
            With cmt
                .Connection = CONN.Open
                .CommandType = CommandType.Text
                .CommandText = "Select * From CALDATRO_Transaksi Where No_Rek=@No_Rek" &
                         " Order By Tgl_Trx,No_Trx"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)

                Dim SDA As SqlDataAdapter = New SqlDataAdapter(cmt)

                ds.Clear()
                SDA.Fill(ds, "MDT_Recalculate")
                CONN.Close()

                dt = ds.Tables("MDT_Recalculate")

                ' With no transactions for the account, only "No Data" is shown: nothing is
                ' updated and the progress bar is left untouched.
                If dt.Rows.Count > 0 Then
                    Dim PBValue As Integer
                    PBValue = dt.Rows.Count
                    ' The maximum equals the row count and each successful update adds 1, so the
                    ' bar is full exactly when the last row is written.
                    PB.Maximum = PBValue
                    PB.Value = 0
                    Me.Cursor = Cursors.WaitCursor

                    For Each miRow As DataRow In dt.Rows
                        ' Lets the form handle pending messages between updates so the progress
                        ' bar and cursor repaint during a long run.
                        Application.DoEvents()

                        No_Trx = miRow.Item(0)

                        ' Item(4) and Item(5) are read by position from SELECT *, so they depend
                        ' on the column order of CALDATRO_Transaksi.
                        Debet = miRow.Item(4)
                        Kredit = miRow.Item(5)
                        ' Each row's balance is the previous balance minus Debet plus Kredit,
                        ' taken in Tgl_Trx then No_Trx order. For example, a start of 1,000,000,
                        ' then a row with Debet 200,000 gives 800,000, and a following row with
                        ' Kredit 50,000 gives 850,000.
                        TotalSaldo = SaldoDB - Debet + Kredit
                        SaldoDB = TotalSaldo

                        Dim cmdUpdate As New SqlCommand
                        With cmdUpdate
                            .Connection = CONN.Open
                            ' The row is matched by No_Trx alone, so this sets Saldo on every row
                            ' that carries that transaction number.
                            .CommandText = "UPDATE CALDATRO_Transaksi SET Saldo=@Saldo WHERE No_Trx=@No_Trx"
                            .Parameters.AddWithValue("@Saldo", TotalSaldo)
                            .Parameters.AddWithValue("@No_Trx", No_Trx)
                            Try
                                .ExecuteNonQuery()
                            Catch ex As Exception
                                MsgBox("ERROR ON UPDATING Transaksi " & ex.Message, MsgBoxStyle.Critical)
                                ' Rows updated before the failing one keep their new Saldo.
                                Me.Cursor = Cursors.Default
                                CONN.Close()
                                Exit Sub
                            End Try
                        End With
                        PB.Value += 1
                    Next miRow
                    CONN.Close()
                    Me.Cursor = Cursors.Default
                    MsgBox("Kalkulasi Ulang Rekening T.Berjangka No. " & txtNo_Rek.Text & " Sukses.", MsgBoxStyle.Information)
                Else
                    MsgBox("No Data", MsgBoxStyle.Exclamation)
                End If
            End With

        Catch ex As Exception
            ' Catches failures from opening the connection or filling the table. The message comes
            ' from the VB Err object rather than ex.
            MsgBox("Program Error" & vbCrLf & Err.Description)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the grid with the account's transactions dated between the two pickers, in the same
    ''' order RECALCULATE uses. The Saldo column shows stored balances, which already include rows
    ''' before the range and Kode_Trx '1002' rows that this query hides.
    ''' </summary>
    Sub DG_CALDATRO()
        Dim ds As New DataSet
        Dim dt As New DataTable

        Try
            Dim cmb As SqlCommand
            cmb = New SqlCommand
            With cmb
                .Connection = CONN.Open
                .CommandType = CommandType.Text
                .CommandText = "SELECT No_Trx,Tgl_Trx,Kode_Trx,Debet,Kredit,Saldo,User_ID FROM CALDATRO_Transaksi " & _
                    "WHERE No_Rek=@No_Rek AND Kode_Trx<>'1002' AND (Tgl_Trx BETWEEN @Dari AND @Sampai) " & _
                    "ORDER BY Tgl_Trx ASC,No_Trx ASC"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                ' Passing .Date sends midnight of each chosen day, and BETWEEN includes both ends.
                .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
                .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)

                Dim SDA As SqlDataAdapter = New SqlDataAdapter(cmb)
                ds.Clear()
                SDA.Fill(ds, "MDT_CALDATRO")
                CONN.Close()

                dt = ds.Tables("MDT_CALDATRO")

                With DG
                    ' The grid is bound through the view manager, and DataMember picks the named
                    ' table inside the DataSet.
                    .DataSource = ds.DefaultViewManager
                    .DataMember = "MDT_CALDATRO"
                End With

                ' Formatting must follow binding, because the grid's columns only exist once the
                ' data source is set.
                FORMAT_DG()
            End With
        Catch ex As Exception
            MsgBox("ERROR READING Transaksi " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Assumes the seven columns in the order DG_CALDATRO selects them.
    ''' </summary>
    Sub FORMAT_DG()
        ' Columns 3 to 5 are Debet, Kredit and Saldo. "###,##0" shows them with thousands
        ' separators and no decimals, so 1234567 appears as 1,234,567.
        With DG
            .Columns(0).Width = 120
            With .Columns(1)
                .Width = 70
                .DefaultCellStyle.Format = "dd-MM-yy"
            End With
            With .Columns(2)
                .Width = 40
                .HeaderText = "COD"
            End With
            With .Columns(3)
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns(4)
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns(5)
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            .Columns(6).Width = 50
        End With
    End Sub

    ''' <summary>
    ''' The period defaults to the first of the current month through today.
    ''' </summary>
    Private Sub Periode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour

        Tahun = Format(Date.Today, "yyyy")
        Bulan = Format(Date.Today, "MM")
        dtDari.Value = New Date(Date.Today.Year, Date.Today.Month, 1)
        dtSampai.Value = Date.Today

        ' The first passbook line defaults to 1, and the line count comes from the CALDATRO_Baris
        ' setting.
        txtBarisMulai.Text = 1
        txtJumlahBaris.Text = My.Settings.CALDATRO_Baris
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ReportType = "CALDATRO Transaksi Per Nasabah"
        With Reports_General
            ' Outside Basic mode the report form is opened as an MDI child of MDI_Parent; in Basic
            ' mode it opens as a separate window.
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Enter on an empty box, or F5 at any time, opens the account list marked with this form's
    ''' Status_Form text. Enter with text in the box runs the lookup.
    ''' </summary>
    Private Sub txtNoRek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                With CALDATRO_Nasabah_List
                    .Status_Form = "From CALDATRO Transaksi Per Nasabah"
                    If Mode <> "Basic" Then .MdiParent = MDI_Parent
                    .Show()
                    .Focus()
                End With
            Else
                If My.Settings.AutoNum = True Then
                    ' With AutoNum set, "123" becomes "00000123". Text of 8 or more characters is
                    ' left unchanged.
                    txtNo_Rek.Text = txtNo_Rek.Text.ToString.PadLeft(8, "0")
                End If
                CEK_Nasabah()
            End If
        Else
            If e.KeyCode = Keys.F5 Then
                With CALDATRO_Nasabah_List
                    .Status_Form = "From CALDATRO Transaksi Per Nasabah"
                    If Mode <> "Basic" Then .MdiParent = MDI_Parent
                    .Show()
                    .Focus()
                End With
            End If
        End If
    End Sub

    Private Sub btnRecalulate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecalulate.Click
        If txtNo_Rek.Text = "" Then
            Exit Sub
        End If
        ' The grid is not reloaded afterwards, so it keeps showing the old Saldo values until the
        ' account is looked up again.
        RECALCULATE()
        ' LOG runs even when RECALCULATE stopped early on an error or found no data.
        LOG("Recalculate", "Saldo CALDATRO", txtNo_Rek.Text, 0, "")
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    Private Sub dtDari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtDari.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNo_Rek.Select()
        End If
    End Sub

    Private Sub DG_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellClick
        ' Stores the No_Trx of the current row. Passbook printing requires this box to be filled
        ' and starts from the current row.
        txtNo_Trx.Text = DG.Item(0, DG.CurrentRow.Index).Value
    End Sub

    Private Sub txtBarisMulai_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBarisMulai.KeyPress
        ' Only digits and backspace (code 8) get through. Any other key is replaced so that
        ' nothing is typed.
        If (InStr("0123456789", e.KeyChar) = 0) And (Asc(e.KeyChar) <> 8) Then
            e.KeyChar = ""
        End If
    End Sub
    Private Sub txtBarisMulai_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBarisMulai.TextChanged
        ' OrElse keeps the numeric comparison from running on empty text. Empty text, "0" or "00"
        ' all reset the value to 1, so the first line is never below 1.
        If txtBarisMulai.Text = "" OrElse txtBarisMulai.Text = 0 Then
            txtBarisMulai.Text = 1
        End If
    End Sub

    Private Sub txtJumlahBaris_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJumlahBaris.KeyPress
        If (InStr("0123456789", e.KeyChar) = 0) And (Asc(e.KeyChar) <> 8) Then
            e.KeyChar = ""
        End If
    End Sub
    Private Sub txtJumlahBaris_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJumlahBaris.TextChanged
        ' Empty or zero falls back to the CALDATRO_Baris setting instead of 1.
        If txtJumlahBaris.Text = "" OrElse txtJumlahBaris.Text = 0 Then
            txtJumlahBaris.Text = My.Settings.CALDATRO_Baris
        End If
    End Sub

    ''' <summary>
    ''' Builds the staging rows for one passbook print: it clears the account's old rows, adds blank
    ''' lines up to the start line, then adds one line per grid row from the current row onward.
    ''' </summary>
    Private Sub btnPrintPassbook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintPassbook.Click
        If txtNo_Rek.Text = "" Then
            Exit Sub
        End If

        If txtNo_Trx.Text = "" Then
            MsgBox("Pilih Data Pertama yang akan dicetak.", MsgBoxStyle.Information)
            Exit Sub
        Else
            Dim InsertToPrint As New SqlCommand
            Dim i, a, z As Integer

            With InsertToPrint
                .Connection = CONN.Open
                ' Removes only this account's earlier staging rows, so lines from a previous print
                ' cannot mix into this one.
                .CommandText = "DELETE FROM CALDATRO_Print WHERE No_Rek=@No_Rek"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                .ExecuteNonQuery()
            End With

            'Insert Empty Lines
            For i = 1 To Convert.ToInt16(txtBarisMulai.Text) - 1
                Dim InsertData As New SqlCommand
                With InsertData
                    .Connection = CONN.Open
                    .CommandText = "INSERT INTO CALDATRO_Print (No_Rek,Baris) VALUES (@No_Rek,@Baris)"
                    .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                    .Parameters.AddWithValue("@Baris", i)
                    .ExecuteNonQuery()
                End With
            Next

            a = 0

            Try
                ' Passbook lines run from BarisMulai to JumlahBaris, or fewer when the grid runs
                ' out, taking grid rows from the current row onward. For example, 3 to 10 prints 8
                ' transactions.
                z = DG.RowCount - DG.CurrentRow.Index + Convert.ToInt16(txtBarisMulai.Text) - 1
                ' If the capped end is below BarisMulai, the loop does not run and only blank
                ' lines are staged. For example, a start of 3 with JumlahBaris 2 stages no
                ' transactions.
                If Convert.ToInt16(txtJumlahBaris.Text) < z Then z = txtJumlahBaris.Text
                For i = txtBarisMulai.Text To z
                    Dim InsertData As New SqlCommand
                    With InsertData
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                        .Parameters.AddWithValue("@Baris", i)
                        ' The offset a walks down from the current row. The values are read from
                        ' grid cells by position, so they follow the column order bound in
                        ' DG_CALDATRO.
                        .Parameters.AddWithValue("@No_Trx", DG(0, DG.CurrentRow.Index + a).Value)
                        .Parameters.AddWithValue("@Tgl_Trx", DG(1, DG.CurrentRow.Index + a).Value)
                        .Parameters.AddWithValue("@COD", DG(2, DG.CurrentRow.Index + a).Value)
                        .Parameters.AddWithValue("@Debet", DG(3, DG.CurrentRow.Index + a).Value)
                        .Parameters.AddWithValue("@Kredit", DG(4, DG.CurrentRow.Index + a).Value)
                        .Parameters.AddWithValue("@Saldo", DG(5, DG.CurrentRow.Index + a).Value)
                        .Parameters.AddWithValue("@User_ID", DG(6, DG.CurrentRow.Index + a).Value)
                        .Connection = CONN.Open
                        ' The insert has no column list, so it depends on the column order of
                        ' CALDATRO_Print.
                        .CommandText = "INSERT INTO CALDATRO_Print VALUES (@No_Rek,@Baris,@No_Trx,@Tgl_Trx,@COD,@Debet,@Kredit,@Saldo,@User_ID)"
                        .ExecuteNonQuery()
                    End With
                    a = a + 1
                Next
            Catch Ex As Exception
                MsgBox("ERROR ON INSERTING CALDATRO_Print " & Ex.Message, MsgBoxStyle.Critical)
                CONN.Close()
                Exit Sub
            End Try

            ' This runs only after every staging insert has succeeded; an insert error exits
            ' before printing.
            Call DP_CALDATRO.Print_To_Printer()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Reloads the passbook report from the application's Report folder. When SQL Server
    ''' Authentication is configured, it applies the saved login; a login error only shows a message
    ''' and the print goes on.
    ''' </summary>
    Sub Print_Crystal()
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\Passbook\CALDATRO.rpt")
        If My.Settings.Authentication = "SQL Server Authentication" Then
            Try
                Call cryRpt.SetDatabaseLogon(My.Settings.UserID, My.Settings.Password)
            Catch ex As Exception
                MsgBox("Set Manualy User ID = " & My.Settings.UserID & " ERROR LOGIN ODBC " & ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
        ' Limits the report to this account's CALDATRO_Print rows.
        cryRpt.RecordSelectionFormula = "{CALDATRO_Print.No_Rek} = '" & txtNo_Rek.Text & "'"
        Call CrDBLogin()
        CR.ReportSource = cryRpt
        cryRpt.PrintOptions.PrinterName = My.Settings.Printer_Passbook
        ' Prints one uncollated copy, starting at page 1, to the printer named in
        ' Printer_Passbook.
        cryRpt.PrintToPrinter(1, False, 1, 0)
    End Sub

    ''' <summary>
    ''' Opens the passbook report file through the shell, using whatever program is associated with
    ''' .rpt files, so its layout can be edited.
    ''' </summary>
    Private Sub btnLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLayout.Click
        Dim prs As New System.Diagnostics.Process
        Dim sti As New System.Diagnostics.ProcessStartInfo(Application.StartupPath & "\Report\Passbook\CALDATRO.rpt")
        sti.UseShellExecute = True
        sti.WindowStyle = ProcessWindowStyle.Normal
        prs.StartInfo = sti
        prs.Start()
    End Sub
End Class
