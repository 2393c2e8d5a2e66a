' Builds and prints the loan-payment passbook for one account. Looking up an account fills its
' name, loan and balance, then rebuilds PB_Header from that account's payments in
' Piutang_B_Header, adding a running remaining-balance column, and binds those rows to the grid.
' The two print buttons share one flow. The user picks a starting grid row and a starting print
' line, and PB_Print is refilled with blank lines up to that start, followed by grid rows. Then
' either the general report form opens or the result goes straight to the printer. The whole form
' shares the CONN connection, which each step opens and closes in turn.
Imports System.Data.SqlClient
Public Class PB_Angsuran_Per_Nasabah
    ''' <summary>
    ''' Looks up the account typed in txtNo_Rek. It must fill txtPinjaman before calling
    ''' COPY_PB_Header, because that method starts its running balance from this text. If no row
    ''' matches, the grid and PB_Header are left as they were and only a message is shown.
    ''' </summary>
    Sub CEK_Nasabah()
        cmdNasabah = New SqlCommand
        With cmdNasabah
            .Connection = CONN.Open
            .CommandText = "Select * From Piutang_B_Nasabah_Q Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        End With
        Try
            Reader = cmdNasabah.ExecuteReader
            If Reader.Read Then
                txtNama.Text = Reader!Nama_Nasabah
                ' Loan and balance are shown with thousands separators, for example 1500000 shows
                ' as 1,500,000.
                txtPinjaman.Text = Format(CDec(Reader!Pinjaman), "###,##0")
                txtSisa.Text = Format(CDec(Reader!Sisa), "###,##0")

                COPY_PB_Header()
                DG_PB_Header()
                btnPrint.Focus()

            Else
                MsgBox("Nasabah tidak ditemukan. tekan F5 untuk mencari!")
            End If
            CONN.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            CONN.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Regenerates PB_Header for the account. It reads the payments oldest first, deletes the
    ''' account's existing PB_Header rows, and then inserts one row per payment carrying the balance
    ''' left after that payment. Rebuilding on every lookup keeps Sisa consistent with the current
    ''' payment list and loan amount.
    ''' </summary>
    Sub COPY_PB_Header()
        Try
            Dim cmdPBH As New SqlCommand
            With cmdPBH
                .Connection = CONN.Open
                .CommandType = CommandType.Text
                ' The order by date and then No_Trx decides the order in which principal is
                ' subtracted, so it fixes each row's Sisa.
                .CommandText = "SELECT No_Trx,Tgl_Bayar,Pokok,Bunga,Denda,Jumlah,User_ID " & _
                               "FROM Piutang_B_Header " & _
                               "WHERE No_Rek=@No_Rek " & _
                               "ORDER BY Tgl_Bayar ASC,No_Trx ASC"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            End With
            Dim daPBH As New SqlDataAdapter(cmdPBH)
            Dim dsPBH As New DataSet
            dsPBH.Clear()
            daPBH.Fill(dsPBH, "MDT_PBH")
            ' The payments are held in memory, so the shared connection can be closed and reused
            ' for the delete and inserts below.
            CONN.Close()

            Dim dtPBH As New DataTable
            dtPBH = dsPBH.Tables("MDT_PBH")

            Dim drPBH As DataRow

            Dim cmdDelPB_Hdr As New SqlCommand
            With cmdDelPB_Hdr
                .Connection = CONN.Open
                .CommandText = "DELETE FROM PB_Header WHERE No_Rek=@No_Rek"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                .ExecuteNonQuery()
            End With

            Dim sisa_Pinjaman_GAK_dipakeA As Double
            ' Parses back the formatted loan text written by CEK_Nasabah. The same culture's
            ' separators are used both ways, so "1,500,000" becomes 1500000.
            sisa_Pinjaman_GAK_dipakeA = Convert.ToDouble(Convert.ToDecimal(txtPinjaman.Text))


            For Each drPBH In dtPBH.Rows

                Dim cmdPB_Hdr As New SqlCommand
                With cmdPB_Hdr
                    .Connection = CONN.Open
                    ' There is no column list, so PB_Header's columns must be in exactly this
                    ' parameter order: account, transaction, date, principal, interest, penalty,
                    ' total, balance, user.
                    .CommandText = "INSERT INTO PB_Header " & _
                                        "VALUES(@No_Rek," & _
                                               "@No_Trx," & _
                                               "@Tgl_Bayar," & _
                                               "@Pokok," & _
                                               "@Bunga," & _
                                               "@Denda," & _
                                               "@Jumlah," & _
                                               "@Sisa," & _
                                               "@User_ID)"
                    .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                    .Parameters.AddWithValue("@No_Trx", drPBH(0))
                    .Parameters.AddWithValue("@Tgl_Bayar", drPBH(1))
                    .Parameters.AddWithValue("@Pokok", drPBH(2))
                    .Parameters.AddWithValue("@Bunga", drPBH(3))
                    .Parameters.AddWithValue("@Denda", drPBH(4))
                    .Parameters.AddWithValue("@Jumlah", drPBH(5))
                    ' Sisa is the balance after this payment's principal (Pokok). Interest and
                    ' penalty do not reduce it. For example, with a loan of 1,500,000 and
                    ' principals of 500,000 then 300,000, the rows get 1,000,000 then 700,000.
                    .Parameters.AddWithValue("@Sisa", sisa_Pinjaman_GAK_dipakeA - (drPBH(2)))
                    .Parameters.AddWithValue("@User_ID", drPBH(6))

                    .ExecuteNonQuery()

                End With

                ' Carries the reduced balance forward to the next payment row.
                sisa_Pinjaman_GAK_dipakeA = sisa_Pinjaman_GAK_dipakeA - (drPBH(2))

            Next
        Catch ex As Exception
            MsgBox("ERROR READING Transaksi " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the rebuilt PB_Header rows for the account and binds them to DG through the
    ''' "MDT_PB_Header" table name. The SELECT column order is what FORMAT_DG and both print
    ''' handlers address by index, 0 to 7.
    ''' </summary>
    Sub DG_PB_Header()

        Try
            Dim cmdPBH As New SqlCommand
            With cmdPBH
                .Connection = CONN.Open
                .CommandType = CommandType.Text
                .CommandText = "SELECT No_Trx,Tgl_Bayar,Pokok,Bunga,Denda,Jumlah,Sisa,User_ID " & _
                               "FROM PB_Header " & _
                               "WHERE No_Rek=@No_Rek " & _
                               "ORDER BY Tgl_Bayar ASC,No_Trx ASC"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            End With
            Dim daPBH As New SqlDataAdapter(cmdPBH)
            Dim dsPBH As New DataSet
            dsPBH.Clear()
            daPBH.Fill(dsPBH, "MDT_PB_Header")
            CONN.Close()

            Dim dtPBH As New DataTable
            dtPBH = dsPBH.Tables("MDT_PB_Header")

            With DG
                .DataSource = dsPBH.DefaultViewManager
                .DataMember = "MDT_PB_Header"
            End With

            FORMAT_DG()
        Catch ex As Exception
            MsgBox("ERROR READING Transaksi " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Sets widths and number/date formats by column position. It assumes the eight columns
    ''' produced by DG_PB_Header's SELECT, in that order.
    ''' </summary>
    Sub FORMAT_DG()
        With DG
            .Columns(0).Width = 85 'No_Trx
            With .Columns(1) 'Tgl_Bayar
                .Width = 55
                .DefaultCellStyle.Format = "dd-MM-yy"
            End With

            With .Columns(2) 'pokok
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns(3) 'bunga
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns(4) 'denda
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns(5) 'jumlah
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns(6) 'SISA
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            .Columns(7).Width = 50 'User_ID

        End With
    End Sub

    ''' <summary>
    ''' The print start line defaults to 1, and the line count comes from the PB_Baris setting.
    ''' </summary>
    Private Sub Periode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        BackColor = My.Settings.FormColour
        txtNo_Rek.Select()

        With txtBarisMulai
            .Text = 1
        End With
        txtJumlahBaris.Text = My.Settings.PB_Baris
    End Sub
    ''' <summary>
    ''' Fills PB_Print for the account and opens the general report viewer on it. Both txtNo_Rek and
    ''' txtNo_Trx must be set. txtNo_Trx is only filled by clicking a grid cell, which also makes
    ''' that row the current row the copy starts from.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If txtNo_Rek.Text = "" Then
            Exit Sub
        End If
        If txtNo_Trx.Text = "" Then
            MsgBox("Pilih Data Pertama yang akan dicetak.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Clearing PB_Print first means each print holds only this run's lines for the account.
        Dim cmdDel As New SqlCommand
        Dim n_Baris, i_Data, ii_Data As Integer
        With cmdDel
            .Connection = CONN.Open
            .CommandText = "DELETE FROM PB_Print WHERE No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .ExecuteNonQuery()
        End With

        For n_Baris = 1 To Convert.ToInt16(txtBarisMulai.Text) - 1
            Dim cmdPrint As New SqlCommand
            With cmdPrint
                .Connection = CONN.Open
                .CommandText = "INSERT INTO PB_Print (No_Rek,Baris) VALUES (@No_Rek," & _
                               n_Baris & ")"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                .ExecuteNonQuery()
            End With
        Next

        i_Data = DG.RowCount
        If Convert.ToInt16(txtJumlahBaris.Text) <= DG.RowCount Then
            i_Data = txtJumlahBaris.Text
        Else
            i_Data = DG.RowCount
        End If
        ii_Data = 0

        Try
            Dim n_BarisMulai, t_Baris As Integer
            n_BarisMulai = txtBarisMulai.Text
            t_Baris = txtJumlahBaris.Text
            For n_Baris = n_BarisMulai To t_Baris
                Dim cmdPrint As New SqlCommand
                With cmdPrint
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                    .Parameters.AddWithValue("@Baris", n_Baris)
                    ' The grid row used is the current row plus the number of lines already
                    ' filled. Each column index matches the DG_PB_Header SELECT order.
                    .Parameters.AddWithValue("@No_Trx", DG.Item(0, DG.CurrentRow.Index + ii_Data).Value)
                    .Parameters.AddWithValue("@Tgl_Bayar", DG.Item(1, DG.CurrentRow.Index + ii_Data).Value)
                    .Parameters.AddWithValue("@Pokok", DG.Item(2, DG.CurrentRow.Index + ii_Data).Value)
                    .Parameters.AddWithValue("@Bunga", DG.Item(3, DG.CurrentRow.Index + ii_Data).Value)
                    .Parameters.AddWithValue("@Denda", DG.Item(4, DG.CurrentRow.Index + ii_Data).Value)
                    .Parameters.AddWithValue("@Jumlah", DG.Item(5, DG.CurrentRow.Index + ii_Data).Value)
                    .Parameters.AddWithValue("@Sisa", DG.Item(6, DG.CurrentRow.Index + ii_Data).Value)
                    .Parameters.AddWithValue("@User_ID", DG.Item(7, DG.CurrentRow.Index + ii_Data).Value)

                    .Connection = CONN.Open
                    ' There is no column list, so PB_Print's columns must follow this parameter
                    ' order. The blank-line inserts above fill only No_Rek and Baris.
                    .CommandText = "INSERT INTO PB_Print VALUES (" & _
                                   "@No_Rek," & _
                                   "@Baris," & _
                                   "@No_Trx," & _
                                   "@Tgl_Bayar," & _
                                   "@Pokok," & _
                                   "@Bunga," & _
                                   "@Denda," & _
                                   "@Jumlah," & _
                                   "@Sisa," & _
                                   "@User_ID)"

                    .ExecuteNonQuery()
                End With
                ii_Data = ii_Data + 1
            Next
        Catch ex As Exception

        End Try


        ' ReportType tells Reports_General which report to show. The form is docked in MDI_Parent
        ' unless Mode is "Basic".
        ReportType = "PB Angsuran Per Nasabah"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Enter on an empty box opens the account search, and otherwise runs the lookup. F5 always
    ''' opens the search.
    ''' </summary>
    Private Sub txtNoRek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                btnCari.PerformClick()
            Else
                If My.Settings.AutoNum Then
                    ' With AutoNum on, short account numbers are left-padded with zeros to eight
                    ' characters, so "123" becomes "00000123".
                    txtNo_Rek.Text = txtNo_Rek.Text.ToString.PadLeft(8, "0")
                End If
                CEK_Nasabah()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Opens the account list. Status_Form tells that list it was opened from this form.
    ''' </summary>
    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        With PB_Nasabah_List
            .Status_Form = "From Angsuran Per Nasabah"
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Records the clicked row's transaction number. The print handlers only check that it is
    ''' non-empty. They start from DG.CurrentRow itself.
    ''' </summary>
    Private Sub DG_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellClick
        txtNo_Trx.Text = DG.Item(0, DG.CurrentRow.Index).Value.ToString
    End Sub

    Private Sub txtBarisMulai_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBarisMulai.KeyPress
        ' Only digits and backspace (character code 8) are kept. Any other key is blanked so it
        ' doesn't reach the box.
        If InStr("0123456789", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ""
        End If
    End Sub
    Private Sub txtBarisMulai_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBarisMulai.TextChanged
        ' The comparison with 0 converts the text to a number, so "0" or "00" as well as an empty
        ' box reset the start line to 1.
        If txtBarisMulai.Text = "" OrElse txtBarisMulai.Text = 0 Then
            txtBarisMulai.Text = 1
        End If
    End Sub
    Private Sub txtJumlahBaris_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJumlahBaris.KeyPress
        ' Same digit-and-backspace filter as the start-line box.
        If InStr("0123456789", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ""
        End If
    End Sub
    Private Sub txtJumlahBaris_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJumlahBaris.TextChanged
        If txtJumlahBaris.Text = "" OrElse txtJumlahBaris.Text = 0 Then
            ' An empty or zero count falls back to PB_Baris, the same setting the form loads with.
            txtJumlahBaris.Text = My.Settings.PB_Baris
        End If
    End Sub
    ''' <summary>
    ''' Follows exactly the same PB_Print filling steps as btnPrint_Click. It then prints directly
    ''' through DP_Kredit instead of opening the report viewer.
    ''' </summary>
    Private Sub btnPrintPassbook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPassbook.Click
        If txtNo_Rek.Text = "" Then
            Exit Sub
        End If
        If txtNo_Trx.Text = "" Then
            MsgBox("Pilih Data Pertama yang akan dicetak.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim cmdDel As New SqlCommand
        Dim n_Baris, i_Data, ii_Data As Integer
        With cmdDel
            .Connection = CONN.Open
            .CommandText = "DELETE FROM PB_Print WHERE No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .ExecuteNonQuery()
        End With

        ' Blank lines before the chosen start line, as in btnPrint_Click.
        For n_Baris = 1 To Convert.ToInt16(txtBarisMulai.Text) - 1
            Dim cmdPrint As New SqlCommand
            With cmdPrint
                .Connection = CONN.Open
                .CommandText = "INSERT INTO PB_Print (No_Rek,Baris) VALUES (@No_Rek," & _
                               n_Baris & ")"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                .ExecuteNonQuery()
            End With
        Next

        i_Data = DG.RowCount
        If Convert.ToInt16(txtJumlahBaris.Text) <= DG.RowCount Then
            i_Data = txtJumlahBaris.Text
        Else
            i_Data = DG.RowCount
        End If
        ii_Data = 0

        Try
            Dim n_BarisMulai, t_Baris As Integer
            n_BarisMulai = txtBarisMulai.Text
            t_Baris = txtJumlahBaris.Text
            ' Copies grid rows from the current row onto lines start through count. An exception
            ' stops the copy without a message, and printing still goes ahead.
            For n_Baris = n_BarisMulai To t_Baris
                Dim cmdPrint As New SqlCommand
                With cmdPrint
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                    .Parameters.AddWithValue("@Baris", n_Baris)
                    .Parameters.AddWithValue("@No_Trx", DG.Item(0, DG.CurrentRow.Index + ii_Data).Value)
                    .Parameters.AddWithValue("@Tgl_Bayar", DG.Item(1, DG.CurrentRow.Index + ii_Data).Value)
                    .Parameters.AddWithValue("@Pokok", DG.Item(2, DG.CurrentRow.Index + ii_Data).Value)
                    .Parameters.AddWithValue("@Bunga", DG.Item(3, DG.CurrentRow.Index + ii_Data).Value)
                    .Parameters.AddWithValue("@Denda", DG.Item(4, DG.CurrentRow.Index + ii_Data).Value)
                    .Parameters.AddWithValue("@Jumlah", DG.Item(5, DG.CurrentRow.Index + ii_Data).Value)
                    .Parameters.AddWithValue("@Sisa", DG.Item(6, DG.CurrentRow.Index + ii_Data).Value)
                    .Parameters.AddWithValue("@User_ID", DG.Item(7, DG.CurrentRow.Index + ii_Data).Value)

                    .Connection = CONN.Open
                    .CommandText = "INSERT INTO PB_Print VALUES (" & _
                                   "@No_Rek," & _
                                   "@Baris," & _
                                   "@No_Trx," & _
                                   "@Tgl_Bayar," & _
                                   "@Pokok," & _
                                   "@Bunga," & _
                                   "@Denda," & _
                                   "@Jumlah," & _
                                   "@Sisa," & _
                                   "@User_ID)"

                    .ExecuteNonQuery()
                End With
                ii_Data = ii_Data + 1
            Next
        Catch ex As Exception

        End Try

        ' Printing happens after the Try, so it runs whether or not every line was filled.
        DP_Kredit.Print_To_Printer()

    End Sub
    ''' <summary>
    ''' Prints PB.rpt from the Report\Passbook folder under the application directory straight to
    ''' the passbook printer. Closing the report first releases any report loaded by a previous
    ''' call.
    ''' </summary>
    Sub Print_Crystal()
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\Passbook\PB.rpt")
        With My.Settings
            ' The explicit logon runs only under SQL Server authentication. If it fails, a warning
            ' is shown and printing continues.
            If .Authentication = "SQL Server Authentication" Then
                'login manual user & password
                Try
                    cryRpt.SetDatabaseLogon(.UserID, .Password)
                Catch ex As Exception
                    MsgBox("Set Manualy User ID = " & .UserID & " ERROR LOGIN ODBC " & ex.Message, MsgBoxStyle.Exclamation)
                End Try
            End If
        End With
        ' Limits the report to this account's PB_Print rows. The account number is placed inside
        ' single quotes in the formula.
        cryRpt.RecordSelectionFormula = "{PB_Print.No_Rek} = '" & txtNo_Rek.Text & "'"
        Call CrDBLogin()
        CR.ReportSource = cryRpt
        With cryRpt
            .PrintOptions.PrinterName = My.Settings.Printer_Passbook
            ' Prints one uncollated copy, starting at page 1.
            .PrintToPrinter(1, False, 1, 0)
        End With
    End Sub
    ''' <summary>
    ''' Opens the PB.rpt layout file with whatever program the shell associates with it, so the
    ''' passbook layout can be edited outside the application.
    ''' </summary>
    Private Sub btnLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLayout.Click
        Dim prcStart As New Process
        Dim inStart As New ProcessStartInfo(Application.StartupPath & "\Report\Passbook\PB.rpt")
        inStart.UseShellExecute = True
        inStart.WindowStyle = ProcessWindowStyle.Normal
        prcStart.StartInfo = inStart
        prcStart.Start()
    End Sub

End Class
