' Lets an operator pick an account number and a month, checks the account holder, and opens a
' report after reading the balance at the end of that month. It can also rebuild the running
' balance stored on every transaction of the account. CEK_Nasabah fills in the holder's name.
' RECALCULATE reads the opening balance, walks the transactions in date, time and number order,
' and writes each cumulative balance back. The print handler turns the two combo boxes into a
' month range and stores Last_Saldo before showing the report form. Database work goes through the
' shared CONN and Reader objects, which are opened per command and closed afterwards.
Imports System.Data.SqlClient
Imports System.Reflection

Public Class KRK_Rekening_Koran
    ''' <summary>
    ''' Holds the balance of the latest transaction inside the chosen month, or 0 when the month has
    ''' no transactions. It is set by the print handler just before the report form is shown.
    ''' </summary>
    Public Last_Saldo As Double

    ''' <summary>
    ''' Looks up the holder's name for the number in txtNo_Rek. On a match it fills txtNama and
    ''' moves focus to the print button; otherwise it tells the user to press F5 to search.
    ''' </summary>
    Sub CEK_Nasabah()
        cmdNasabah = New SqlCommand
        With cmdNasabah
            .Connection = CONN.Open
            .CommandText = "Select (Nama) From KRK_Nasabah_Q Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            Try
                Reader = cmdNasabah.ExecuteReader
                If Reader.Read Then
                    txtNama.Text = Reader.GetValue(0)
                    btnPrint.Focus()
                Else
                    MsgBox("Nasabah tidak ditemukan. tekan F5 untuk mencari!")
                End If
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the Saldo column for one account. For example, with an opening balance of 100, a
    ''' row with debit 50 and credit 0 gets 150, and a following row with debit 0 and credit 30 gets
    ''' 120.
    ''' </summary>
    Sub RECALCULATE()
        Dim DT As New DataSet
        Dim DT_SaldoAwal As New DataTable
        Dim cmdGetSaldo As SqlCommand
        Dim DAGetSaldo As SqlDataAdapter
        Dim Rdr As SqlDataReader
        Dim DV As DataView
        Dim NoTrx As String
        Dim Kredit, Debet, SaldoAwal, NewSaldo As Double


        'get last saldo
        Try
            Dim cmdSaldoAwal As New SqlCommand
            With cmdSaldoAwal
                .Connection = CONN.Open
                .CommandText = "SELECT Saldo_Awal FROM KRK_Nasabah WHERE No_Rek=@No_Rek"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                Try
                    Reader = cmdSaldoAwal.ExecuteReader
                    ' With no account row, the running balance starts from 0.
                    If Reader.Read Then
                        SaldoAwal = Reader.GetValue(0)
                    Else
                        SaldoAwal = 0
                    End If
                Catch ex As Exception
                    Throw
                End Try
            End With

            cmdGetSaldo = New SqlCommand
            With cmdGetSaldo
                .Connection = CONN.Open
                .CommandType = CommandType.Text
                ' The running balance depends on this order. The print handler reverses the same
                ' three keys, so that its TOP 1 row is the last balance of the period.
                .CommandText = "Select * From KRK_Transaksi " & _
                                "Where No_Rek=@No_Rek " & _
                                "Order By Tgl_Trx,Jam,No_Trx"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                DAGetSaldo = New SqlDataAdapter(cmdGetSaldo)
                DT.Clear()
                DAGetSaldo.Fill(DT, "MDT_Recalculate")
                CONN.Close()
            End With
            DT_SaldoAwal = DT.Tables("MDT_Recalculate")
            With DT_SaldoAwal
                If .Rows.Count > 0 Then
                    Dim Jmlh_Rec As Integer = DT_SaldoAwal.Rows.Count
                    PB.Maximum = Jmlh_Rec
                    PB.Value = 0
                    Me.Cursor = Cursors.WaitCursor
                    For Each I As DataRow In .Rows
                        ' Lets the progress bar and the form repaint while the row updates run one
                        ' by one.
                        Application.DoEvents()
                        ' Columns are read by position: 0 is the transaction number, 4 the debit
                        ' and 5 the credit. Because the query selects *, this relies on the
                        ' table's column order.
                        NoTrx = I(0)
                        Debet = I(4)
                        Kredit = I(5)
                        ' Debits add to the balance and credits subtract from it; the result
                        ' carries over to the next row.
                        NewSaldo = SaldoAwal + Debet - Kredit
                        SaldoAwal = NewSaldo
                        Dim cmdSaldoBaru As New SqlCommand
                        With cmdSaldoBaru
                            .Connection = CONN.Open
                            .CommandText = "UPDATE KRK_Transaksi " & _
                                            "SET Saldo=@Saldo " & _
                                            "WHERE No_Trx=@No_Trx"
                            .Parameters.AddWithValue("@Saldo", NewSaldo)
                            .Parameters.AddWithValue("@No_Trx", NoTrx)
                            Try
                                .ExecuteNonQuery()
                            Catch ex As Exception
                                MsgBox("ERROR ON UPDATING Transaksi " & ex.Message, MsgBoxStyle.Critical)
                                CONN.Close()
                                Me.Cursor = Cursors.Default
                                ' Stops at the first failed update. Rows already updated keep
                                ' their new balance and later rows keep their old one, because the
                                ' updates are not grouped.
                                Exit Sub
                            End Try
                        End With
                        PB.Value += 1
                    Next
                    CONN.Close()
                    Me.Cursor = Cursors.Default
                    MsgBox("Kalkulasi Ulang Rekening Koran No. " & txtNo_Rek.Text & " Sukses.", MsgBoxStyle.Information)
                Else
                    MsgBox("No Data", MsgBoxStyle.Exclamation)
                End If
            End With
        Catch ex As Exception
            ' Also catches the rethrow from the opening-balance read, so any failure ends here
            ' with the connection closed.
            MsgBox("Program Error" & vbCrLf & Err.Description)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the month list with 01 to 12 and the year list with the ten years on either side of
    ''' the current one. It then selects the current month and year, sets both date pickers to the
    ''' current month, and puts the cursor in the account number box.
    ''' </summary>
    Private Sub Periode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim ix As Integer
        'Setting Skin
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour

        Tahun = Format(Date.Today, "yyyy")
        Bulan = Format(Date.Today, "MM")
        With cboBulan
            .Items.Clear()
            For ix = 1 To 12
                cboBulan.Items.Add(ix.ToString.PadLeft(2, "0"))
            Next
            .Text = Bulan.ToString.PadLeft(2, "0")
        End With
        With cboTahun
            .Items.Clear()
            Dim miny As Integer = Tahun - 10
            Dim maxy As Integer = Tahun + 10
            For x As Integer = miny To maxy
                cboTahun.Items.Add(x)
            Next
            .Text = Tahun
        End With
        dtDari.Value = GetFirstDayOfMonth(Date.Today.Date)
        dtSampai.Value = GetLastDayOfMonth(Date.Today.Date)
        txtNo_Rek.Select()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        ' The first of the chosen month and year, independent of the current culture.
        dtDari.Value = New Date(CInt(cboTahun.Text), CInt(cboBulan.Text), 1)
        ' The end date is the last day of the same month, so the range always covers exactly one
        ' calendar month.
        dtSampai.Value = GetLastDayOfMonth(dtDari.Value.Date)

        ' With no account number the customer list is opened instead of the report.
        If txtNo_Rek.Text = "" Then
            With KRK_Nasabah_List
                .Status_Form = "From KRK Rekening Koran"
                If Mode <> "Basic" Then .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        Else
            ReportType = "KRK Rekening Koran"
            '----get last saldo in between dates-------

            Dim cmdLastSaldo As New SqlCommand
            With cmdLastSaldo
                .Connection = CONN.Open
                ' Reads Saldo as stored, which RECALCULATE writes. The descending sort makes TOP 1
                ' the latest transaction within the range.
                .CommandText = "SELECT TOP 1 Saldo FROM KRK_Transaksi " & _
                                "WHERE No_Rek=@No_Rek " & _
                                "AND Tgl_Trx Between @Dari" & _
                                " AND @Sampai" & _
                                " Order By Tgl_Trx DESC, Jam DESC, No_Trx DESC"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
                .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
                Try
                    Reader = cmdLastSaldo.ExecuteReader
                    If Reader.Read Then
                        Last_Saldo = Reader.GetValue(0)
                    Else
                        Last_Saldo = 0
                    End If
                Catch ex As Exception
                    ' On failure the report is not opened; the Finally block still closes the
                    ' reader and the connection.
                    MsgBox(MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
                    Exit Sub
                Finally
                    If Reader IsNot Nothing Then Reader.Close()
                    CONN.Close()
                End Try

            End With

            ' Shown only after ReportType and Last_Saldo have been set.
            With Reports_General
                If Mode <> "Basic" Then .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Enter with an empty box or F5 opens the customer list. Enter with text optionally pads the
    ''' number and then checks it.
    ''' </summary>
    Private Sub txtNoRek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        'Find a valid customer id
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                With KRK_Nasabah_List
                    .Status_Form = "From KRK Rekening Koran"
                    If Mode <> "Basic" Then .MdiParent = MDI_Parent
                    .Show()
                    .Focus()
                End With
            Else
                If My.Settings.AutoNum = True Then
                    ' When AutoNum is on, the number is left-padded with zeros to 8 characters, so
                    ' "123" becomes "00000123" before the lookup.
                    txtNo_Rek.Text = txtNo_Rek.Text.ToString.PadLeft(8, "0")
                End If
                CEK_Nasabah()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            With KRK_Nasabah_List
                .Status_Form = "From KRK Rekening Koran"
                If Mode <> "Basic" Then .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Does nothing without an account number.
    ''' </summary>
    Private Sub btnRecalulate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecalulate.Click
        If txtNo_Rek.Text = "" Then
            Exit Sub
        End If
        RECALCULATE()
        ' The log entry is written after RECALCULATE returns, whatever its outcome was.
        LOG("Recalculate", "Saldo RC", txtNo_Rek.Text, 0, "")
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

End Class
