Imports System.Data.SqlClient
Public Class DP_Tabungan


    ''' <summary>
    ''' These fields stay Nothing until SELECT_ESC runs, so it must be called before PrintBreak,
    ''' PrintBody or EndPrint builds a line.
    ''' </summary>
    Private eClear As String
    Private e10cpi As String
    Private e12cpi As String
    Private e15cpi As String
    Private eBold As String
    Private eDblStrk As String
    Private eDblWdth As String
    Private eItalic As String
    Private eUnderline As String
    Private eDraft As String
    Private eCentre As String
    Private eLeft As String
    Private eRight As String
    Private eEject As String
    Private LS As String

    ''' <summary>
    ''' This helper is shared by every job of this form. StartPrint opens it, Print writes through
    ''' it and EndPrint closes it.
    ''' </summary>
    Private prn As New RawPrinterHelper()

    Private cmdDP_Tabungan As SqlCommand
    Private daDP_Tabungan As SqlDataAdapter
    Private drDP_Tabungan As SqlDataReader
    Private dsDP_Tabungan As New DataSet
    Private dtDP_Tabungan As New DataTable
    Private dvDP_Tabungan As DataView

    ''' <summary>
    ''' Only the width sequences and LS depend on the "IBM" setting. Their values here differ from
    ''' the loan passbook form, while the remaining sequences are identical for both families.
    ''' </summary>
    Sub SELECT_ESC()
        If My.Settings.ESC_Command = "IBM" Then
            e10cpi = Chr(18)
            e12cpi = Chr(27) + Chr(103)
            e15cpi = Chr(15)
            LS = Chr(27) + Chr(51) + Chr(47) '3 enable 0, 4 enable 08, 24

        Else
            e10cpi = Chr(27) + Chr(33) + Chr(0)
            e12cpi = Chr(27) + Chr(33) + Chr(1)
            e15cpi = Chr(27) + Chr(33) + Chr(4)
            LS = Chr(27) + Chr(51) + Chr(40)
        End If

        eClear = Chr(27) + Chr(64)
        eBold = Chr(27) + Chr(69)
        eDblStrk = Chr(27) + Chr(71)
        eDblWdth = Chr(27) + Chr(33) + Chr(32)
        eItalic = Chr(27) + Chr(33) + Chr(64)
        eUnderline = Chr(27) + Chr(33) + Chr(28)
        eDraft = Chr(27) + Chr(33) + Chr(4)
        eCentre = Chr(27) + Chr(97) + Chr(49)
        eLeft = Chr(27) + Chr(97) + Chr(48)
        eRight = Chr(27) + Chr(97) + Chr(50)
        eEject = Chr(27) + Chr(25)
    End Sub

    ''' <summary>
    ''' The account number goes in as a parameter. Success leaves the filled table in dtDP_Tabungan,
    ''' and failure leaves Nothing there, which Print_To_Printer checks before opening the printer.
    ''' </summary>
    Private Sub SELECT_Transaksi()
        Try
            cmdDP_Tabungan = New SqlCommand
            cmdDP_Tabungan.Connection = CONN.Open
            cmdDP_Tabungan.CommandType = CommandType.Text
            cmdDP_Tabungan.CommandText = "SELECT * FROM TBS_Print WHERE No_Rek=@No_Rek AND No_Trx IS NOT NULL ORDER BY Baris ASC"
            cmdDP_Tabungan.Parameters.AddWithValue("@No_Rek", TBS_Transaksi_Per_Nasabah.txtNo_Rek.Text)
            daDP_Tabungan = New SqlDataAdapter(cmdDP_Tabungan)

            ' Clearing first stops rows from an earlier click from mixing in, because Fill reuses
            ' the same named table each time.
            dsDP_Tabungan.Clear()

            daDP_Tabungan.Fill(dsDP_Tabungan, "MDT_DP_Tabungan")
            dtDP_Tabungan = dsDP_Tabungan.Tables("MDT_DP_Tabungan")

        Catch ex As Exception
            ' Errors are shown here and the table is dropped, so nothing is printed.
            MsgBox("ERROR READING Transaksi " & ex.Message, MsgBoxStyle.Critical)
            dtDP_Tabungan = Nothing
        End Try
    End Sub

    Sub StartPrint()
        prn.OpenPrint(My.Settings.Printer_Passbook)
    End Sub

    ''' <summary>
    ''' Feeds blank lines to reach the first free passbook line: 1 for "IBM" or 3 otherwise, plus
    ''' the number typed in txtBarisMulai. For example, a non-IBM printer with 5 typed feeds 3 + 5 =
    ''' 8 lines.
    ''' </summary>
    Sub PrintBreak()
        Dim AwalBaris As Integer

        If My.Settings.ESC_Command = "IBM" Then
            AwalBaris = 1
        Else
            AwalBaris = 3
        End If

        For x As Integer = 1 To AwalBaris 'IBM 1, tm 3
            Print(LS & e15cpi & "")
        Next

        ' Text that is not a whole number within Int16 throws here, inside Print_To_Printer's Try.
        ' Zero or a negative value adds no lines.
        Dim Maju As Integer = Convert.ToInt16(TBS_Transaksi_Per_Nasabah.txtBarisMulai.Text)

        For y As Integer = 1 To Maju
            Print(LS & e15cpi & "")
        Next
    End Sub

    ''' <summary>
    ''' Builds one line per row in Baris order. Unlike the break lines, these lines carry no LS
    ''' prefix.
    ''' </summary>
    Sub PrintBody()
        Dim row As DataRow

        Dim var_Tgl_Trx As String
        Dim var_Debet As String
        Dim var_Kredit As String
        Dim var_Saldo As String
        Dim var_Baris As String
        Dim var_COD As String
        Dim var_User_Id As String

        For Each row In dtDP_Tabungan.Rows

            var_Tgl_Trx = Format(row.Item("Tgl_Trx"), "dd-MM-yy")
            ' "###,###" uses the current culture's group separator and yields an empty string for
            ' zero, so a zero amount prints as blanks.
            var_Debet = Format(row.Item("Debet"), "###,###") '20 spasi, rata kanan
            var_Kredit = Format(row.Item("Kredit"), "###,###") 'spasi 19, rata kann
            var_Saldo = Format(row.Item("Saldo"), "###,###") 'spasi 22
            var_Baris = row.Item("Baris").ToString
            var_COD = row.Item("COD").ToString 'spasi 6
            var_User_Id = row.Item("User_ID").ToString

            ' User ids are forced to exactly five characters: "ab" becomes three spaces plus "ab",
            ' and "abcdefg" becomes "abcde".
            If Len(var_User_Id) <= 5 Then 'user id tbs terlihat tidak rapi
                var_User_Id = Space(5 - Len(var_User_Id)) & var_User_Id
            Else
                var_User_Id = var_User_Id.Remove(5)
            End If

            ' Right-aligns the amount, so 250000 formats as "250,000" (7 characters) and gets 13
            ' leading spaces. Longer values are not cut and push later columns right.
            If Len(var_Debet) <= 20 Then
                var_Debet = Space(20 - Len(var_Debet)) & var_Debet
            End If

            If Len(var_Kredit) <= 19 Then
                var_Kredit = Space(19 - Len(var_Kredit)) & var_Kredit
            End If

            If Len(var_Saldo) <= 22 Then
                var_Saldo = Space(22 - Len(var_Saldo)) & var_Saldo
            End If

            If My.Settings.ESC_Command = "IBM" Then
                ' COD and Baris are not padded, so their length changes where the following text
                ' lands. The non-IBM layout shifts the line three columns right.
                Print(e15cpi & var_Tgl_Trx & "  " & var_COD & var_Debet & var_Kredit & var_Saldo & "   " & var_User_Id & " " & var_Baris)
            Else
                Print(e15cpi & "   " & var_Tgl_Trx & "  " & var_COD & var_Debet & var_Kredit & var_Saldo & "   " & var_User_Id & " " & var_Baris)
            End If
        Next
    End Sub

    ''' <summary>
    ''' "IBM" lines end with carriage return plus line feed, and other lines end with a line feed
    ''' alone.
    ''' </summary>
    Sub Print(ByVal Line As String)
        If My.Settings.ESC_Command = "IBM" Then
            prn.SendStringToPrinter(My.Settings.Printer_Passbook, Line & vbCrLf)
        Else
            prn.SendStringToPrinter(My.Settings.Printer_Passbook, Line & vbLf)
        End If
    End Sub

    Sub PrintDashes()
    End Sub

    Sub PrintDashesDouble()
    End Sub

    ''' <summary>
    ''' eEject is sent through Print, so it carries the same line ending as any other line.
    ''' </summary>
    Sub EndPrint()
        Print(eEject)
        prn.ClosePrint()
    End Sub

    Private Sub bnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnPrint.Click
        Print_To_Printer()
    End Sub

    ''' <summary>
    ''' A failed load exits before the printer is opened. The Finally still ejects and closes when
    ''' PrintBreak or PrintBody throws, after which the exception continues out through
    ''' bnPrint_Click.
    ''' </summary>
    Sub Print_To_Printer()
        SELECT_ESC()
        SELECT_Transaksi()
        If dtDP_Tabungan Is Nothing Then Exit Sub
        StartPrint()
        If prn.PrinterIsOpen = True Then
            Try
                PrintBreak()
                PrintBody()
            Finally
                EndPrint()
            End Try
        Else
            MsgBox("Printer is Closed", MsgBoxStyle.Critical)
        End If
    End Sub
End Class
