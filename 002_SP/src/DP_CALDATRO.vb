''' <summary>
''' Prints one account's transactions onto a passbook as raw printer text. Clicking bnPrint runs
''' Print_To_Printer, which works in this order: SELECT_ESC fills the shared control-string fields
''' from the ESC_Command setting, and SELECT_Transaksi loads the account's CALDATRO_Print rows into
''' dtDP_CALDATRO. If both succeed and the start line on the CALDATRO_Transaksi_Per_Nasabah form is
''' valid, the printer is opened. PrintBreak then sends feed lines, PrintBody sends one line per
''' row, and EndPrint closes the printer. A Nothing table is the signal that loading failed.
''' </summary>
Public Class DP_CALDATRO

    Dim eClear As String
    Dim e10cpi As String
    Dim e12cpi As String
    Dim e15cpi As String
    Dim eBold As String
    Dim eDblStrk As String
    Dim eDblWdth As String
    Dim eItalic As String
    Dim eUnderline As String
    Dim eDraft As String
    Dim eCentre As String
    Dim eLeft As String
    Dim eRight As String
    Dim eEject As String
    Dim LS As String

    Dim prn As New RawPrinterHelper

    Dim cmdDP_CALDATRO As System.Data.SqlClient.SqlCommand
    Dim daDP_CALDATRO As System.Data.SqlClient.SqlDataAdapter
    Dim drDP_CALDATRO As System.Data.SqlClient.SqlDataReader
    Dim dsDP_CALDATRO As New DataSet
    Dim dtDP_CALDATRO As New DataTable
    Dim dvDP_CALDATRO As DataView

    ''' <summary>
    ''' Must run before PrintBreak and PrintBody, because every line they send starts with LS and
    ''' e15cpi. Only the pitch codes and LS differ between "IBM" and any other setting value.
    ''' </summary>
    Sub SELECT_ESC()
        If My.Settings.ESC_Command = "IBM" Then
            e10cpi = Chr(18)
            e12cpi = Chr(27) & Chr(103)
            e15cpi = Chr(15)
            LS = Chr(27) & Chr(51) & Chr(52)
        Else
            e10cpi = Chr(27) & Chr(33) & Chr(0)
            e12cpi = Chr(27) & Chr(33) & Chr(1)
            e15cpi = Chr(27) & Chr(33) & Chr(4)
            LS = Chr(27) & Chr(51) & Chr(43)
        End If

        eClear = Chr(27) & Chr(64)
        eBold = Chr(27) & Chr(69)
        eDblStrk = Chr(27) & Chr(71)
        eDblWdth = Chr(27) & Chr(33) & Chr(32)
        eItalic = Chr(27) & Chr(33) & Chr(64)
        eUnderline = Chr(27) & Chr(33) & Chr(28)
        eDraft = Chr(27) & Chr(33) & Chr(4)
        eCentre = Chr(27) & Chr(97) & Chr(49)
        eLeft = Chr(27) & Chr(97) & Chr(48)
        eRight = Chr(27) & Chr(97) & Chr(50)
        eEject = Chr(27) & Chr(25)
    End Sub

    ''' <summary>
    ''' Clearing the dataset first stops rows from an earlier print being printed again. The rows
    ''' come back in ascending Baris order. On any error a message is shown and the table is set to
    ''' Nothing, so Print_To_Printer stops before opening the printer.
    ''' </summary>
    Private Sub SELECT_Transaksi()
        Try
            cmdDP_CALDATRO = New System.Data.SqlClient.SqlCommand
            cmdDP_CALDATRO.Connection = CONN.Open
            cmdDP_CALDATRO.CommandType = CommandType.Text
            cmdDP_CALDATRO.CommandText = "SELECT * FROM CALDATRO_Print WHERE No_Rek=@No_Rek AND No_Trx IS NOT NULL " & _
                                    "ORDER BY Baris ASC"
            cmdDP_CALDATRO.Parameters.AddWithValue("@No_Rek", CALDATRO_Transaksi_Per_Nasabah.txtNo_Rek.Text)
            daDP_CALDATRO = New System.Data.SqlClient.SqlDataAdapter(cmdDP_CALDATRO)

            dsDP_CALDATRO.Clear()
            daDP_CALDATRO.Fill(dsDP_CALDATRO, "MDT_DP_CALDATRO")

            dtDP_CALDATRO = dsDP_CALDATRO.Tables("MDT_DP_CALDATRO")

        Catch ex As Exception
            MsgBox("ERROR READING Transaksi " & ex.Message, MsgBoxStyle.Critical)
            dtDP_CALDATRO = Nothing

        End Try

    End Sub

    Public Sub StartPrint()
        prn.OpenPrint(My.Settings.Printer_Passbook)
    End Sub

    ''' <summary>
    ''' Sends a fixed number of feed lines (9 for "IBM", 11 otherwise), then one more for each line
    ''' in the form's start-line box. For example, "IBM" with a start line of 3 sends 12 lines. A
    ''' start line of zero or below adds none.
    ''' </summary>
    Public Sub PrintBreak()
        Dim i As Integer
        Dim jumlah As Integer
        If My.Settings.ESC_Command = "IBM" Then
            jumlah = 9
        Else
            jumlah = 11
        End If

        For i = 1 To jumlah
            Print(LS & e15cpi)
        Next

        Dim jumlahbaris As Integer
        ' Print_To_Printer has already checked this text with Short.TryParse, so this conversion
        ' gets a valid number.
        jumlahbaris = Convert.ToInt16(CALDATRO_Transaksi_Per_Nasabah.txtBarisMulai.Text)
        For i = 1 To jumlahbaris
            Print(LS & e15cpi)
        Next
    End Sub

    Public Sub PrintBody()
        Dim row As DataRow
        Dim Tanggal, Debet, Kredit, Saldo, Baris, USER As String

        For Each row In dtDP_CALDATRO.Rows

            'read the contents
            Tanggal = Format(row.Item("Tgl_Trx"), "dd-MM-yyyy")
            ' With the "###,###" format, a zero amount becomes an empty string and prints as blank
            ' columns.
            Debet = Format(row.Item("Debet"), "###,###")
            Kredit = Format(row.Item("Kredit"), "###,###")
            Saldo = Format(row.Item("Saldo"), "###,###")
            Baris = row.Item("Baris").ToString
            USER = row.Item("User_ID").ToString

            ' A user ID is cut to five characters. Shorter IDs are not padded, and they end the
            ' line.
            If Len(USER) > 5 Then USER = USER.Remove(5)

            ' The credit is right-aligned in 15 columns, so "1,500,000" (9 characters) gets 6
            ' leading spaces. A value longer than 15 characters is left as it is and pushes the
            ' later columns right.
            If Not Len(Kredit) > 15 Then
                Kredit = Space(15 - Len(Kredit)) & Kredit
            End If
            ' The debit takes the 15 columns between the credit and the balance.
            If Not Len(Debet) > 15 Then
                Debet = Space(15 - Len(Debet)) & Debet
            End If
            ' The balance is right-aligned in 12 columns, the same way as the amounts.
            If Not Len(Saldo) > 12 Then
                Saldo = Space(12 - Len(Saldo)) & Saldo
            End If

            'print it
            If My.Settings.ESC_Command = "IBM" Then
                Print(LS & eDblStrk & e15cpi & "              " & Tanggal & "      " & Kredit & Debet & Saldo & "     " & USER)
            Else
                Print(LS & eDblStrk & e15cpi & "               " & Tanggal & "      " & Kredit & Debet & Saldo & "     " & USER)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Every line goes through this method: "IBM" lines end with CR+LF, and all others end with a
    ''' line feed only.
    ''' </summary>
    Public Sub Print(ByVal Line As String)
        'send this line
        If My.Settings.ESC_Command = "IBM" Then
            prn.SendStringToPrinter(My.Settings.Printer_Passbook, Line + vbCrLf)
        Else
            prn.SendStringToPrinter(My.Settings.Printer_Passbook, Line + Chr(10))
        End If
    End Sub

    Public Sub PrintDashes()
    End Sub

    Public Sub PrintDashesDouble()
    End Sub

    Public Sub EndPrint()
        'close the printer
        prn.ClosePrint()
    End Sub

    Private Sub bnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnPrint.Click
        Print_To_Printer()
    End Sub

    ''' <summary>
    ''' The order matters. Codes, data and the start line are all checked before StartPrint, so a
    ''' failure leaves the printer unopened. Once it is open, Finally makes sure EndPrint runs even
    ''' if PrintBreak or PrintBody throws.
    ''' </summary>
    Public Sub Print_To_Printer()
        SELECT_ESC()
        SELECT_Transaksi()
        If dtDP_CALDATRO Is Nothing Then Exit Sub

        Dim barisMulai As Short
        If Not Short.TryParse(CALDATRO_Transaksi_Per_Nasabah.txtBarisMulai.Text, barisMulai) Then
            MsgBox("Baris Mulai is not valid", MsgBoxStyle.Critical)
            Exit Sub
        End If

        StartPrint()
        If prn.PrinterIsOpen Then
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
