' Prints the savings transaction rows of one account onto a passbook printer as raw text.
' Print_To_Printer drives the job. SELECT_ESC fills the control-sequence fields for the printer
' family named in My.Settings.ESC_Command. SELECT_Transaksi loads the TBS_Print rows for the
' account number typed on TBS_Transaksi_Per_Nasabah, and the job stops early if that load fails.
' Blank lines then move the head down, each row is written as one fixed-width line, and EndPrint
' sends eEject before closing the printer in My.Settings.Printer_Passbook.
Imports System.Data.SqlClient
Public Class DP_Kredit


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

    Private prn As New RawPrinterHelper()

    Private cmdDP_Kredit As SqlCommand
    Private daDP_Kredit As SqlDataAdapter
    Private drDP_Kredit As SqlDataReader
    Private dsDP_Kredit As New DataSet
    Private dtDP_Kredit As New DataTable
    Private dvDP_Kredit As DataView

    Sub SELECT_ESC()
        If My.Settings.ESC_Command = "IBM" Then
            e10cpi = Chr(18)
            e12cpi = Chr(27) + Chr(103)
            e15cpi = Chr(15)
            LS = Chr(27) + Chr(51) + Chr(60) '3 enable 0, 4 enable 08, 24

        Else
            e10cpi = Chr(27) + Chr(33) + Chr(0)
            e12cpi = Chr(27) + Chr(33) + Chr(1)
            e15cpi = Chr(27) + Chr(33) + Chr(4)
            LS = Chr(27) + Chr(51) + Chr(49)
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

    Private Sub SELECT_Transaksi()
        Try
            cmdDP_Kredit = New SqlCommand
            cmdDP_Kredit.Connection = CONN.Open
            cmdDP_Kredit.CommandType = CommandType.Text
            cmdDP_Kredit.CommandText = "SELECT * FROM PB_Print WHERE No_Rek=@No_Rek AND No_Trx IS NOT NULL ORDER BY Baris ASC"
            cmdDP_Kredit.Parameters.AddWithValue("@No_Rek", PB_Angsuran_Per_Nasabah.txtNo_Rek.Text)
            daDP_Kredit = New SqlDataAdapter(cmdDP_Kredit)

            dsDP_Kredit.Clear()

            daDP_Kredit.Fill(dsDP_Kredit, "MDT_DP_Kredit")
            dtDP_Kredit = dsDP_Kredit.Tables("MDT_DP_Kredit")

        Catch ex As Exception
            ' Errors are only shown here, and the table is emptied; Print_To_Printer still goes
            ' on but prints no rows, never those of an earlier run.
            dsDP_Kredit.Clear()
            MsgBox("ERROR READING Transaksi " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Sub StartPrint()
        prn.OpenPrint(My.Settings.Printer_Passbook)
    End Sub

    Sub PrintBreak()
        Dim AwalBaris As Integer

        If My.Settings.ESC_Command = "IBM" Then
            AwalBaris = 9
        Else
            AwalBaris = 11
        End If

        For x As Integer = 1 To AwalBaris 'IBM 9, tm 11
            Print(LS & e10cpi & "")
        Next

        Dim Maju As Integer = Convert.ToInt16(PB_Angsuran_Per_Nasabah.txtBarisMulai.Text)

        For y As Integer = 1 To Maju
            Print(LS & e10cpi & "")
        Next
    End Sub

    Sub PrintBody()
        Dim row As DataRow

        Dim var_Tgl_Trx As String 'tgl_bayar
        Dim var_Debet As String 'pokok
        Dim var_Kredit As String 'bunga
        Dim var_Saldo As String 'denda
        Dim var_Jumlah As String 'jumlah
        Dim var_Sisa As String 'sisa
        Dim var_Baris As String
        Dim var_User_Id As String

        For Each row In dtDP_Kredit.Rows

            var_Tgl_Trx = Format(row.Item("Tgl_Bayar"), "dd-MM-yy")
            var_Debet = Format(row.Item("Pokok"), "###,###") 'pokok
            var_Kredit = Format(row.Item("Bunga"), "###,###") 'bunga
            var_Saldo = Format(row.Item("Denda"), "###,###") 'denda
            var_Jumlah = Format(row.Item("Jumlah"), "###,###") 'jumlah
            var_Sisa = Format(row.Item("Sisa"), "###,###") 'sisa
            var_Baris = row.Item("Baris").ToString
            var_User_Id = row.Item("User_ID").ToString

            If Len(var_User_Id) > 4 Then 'user id tbs terlihat tidak rapi
                var_User_Id = var_User_Id.Remove(4)
            End If

            If Len(var_Baris) <= 2 Then
                var_Baris = Space(2 - Len(var_Baris)) & var_Baris
            End If

            If Len(var_Debet) <= 16 Then
                var_Debet = Space(16 - Len(var_Debet)) & var_Debet
            End If

            If Len(var_Kredit) <= 16 Then
                var_Kredit = Space(16 - Len(var_Kredit)) & var_Kredit
            End If

            If Len(var_Saldo) <= 14 Then
                var_Saldo = Space(14 - Len(var_Saldo)) & var_Saldo
            End If

            If Len(var_Jumlah) <= 17 Then
                var_Jumlah = Space(17 - Len(var_Jumlah)) & var_Jumlah
            End If

            If Len(var_Sisa) <= 17 Then
                var_Sisa = Space(17 - Len(var_Sisa)) & var_Sisa
            End If

            If My.Settings.ESC_Command = "IBM" Then
                Print(LS & eDblStrk & e15cpi & var_Baris & " " & var_Tgl_Trx & "  " & var_Debet & var_Kredit & var_Saldo & var_Jumlah & var_Sisa & "   " & var_User_Id)
            Else
                Print(LS & eDblStrk & e15cpi & "  " & var_Baris & "  " & var_Tgl_Trx & "  " & var_Debet & var_Kredit & var_Saldo & var_Jumlah & var_Sisa & "   " & var_User_Id)
            End If
        Next
    End Sub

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

    Sub EndPrint()
        prn.ClosePrint()
    End Sub

    Private Sub bnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnPrint.Click
        Print_To_Printer()
    End Sub

    Sub Print_To_Printer()
        SELECT_ESC()
        SELECT_Transaksi()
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
