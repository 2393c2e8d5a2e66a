''' <summary>
''' Prints one account's TBS_Print rows onto a passbook using the TBS_Transaksi_Per_Nasabah form's
''' account number and start line. Print_To_Printer calls SELECT_ESC and SELECT_Transaksi, then
''' opens the printer, sends feed lines and row lines, and always closes it. A single set of public
''' control strings is used whatever the ESC_Command setting is. The bTransaksiOK flag, not a
''' Nothing table, tells the caller whether loading worked.
''' </summary>
Public Class DP_Tabungan_IBM

    Public eClear As String
    Public e10cpi As String
    Public e12cpi As String
    Public e15cpi As String
    Public eBold As String
    Public eDblStrk As String
    Public eDblWdth As String
    Public eItalic As String
    Public eUnderline As String
    Public eDraft As String
    Public eCentre As String
    Public eLeft As String
    Public eRight As String
    Public eEject As String
    Public LS As String

    Dim prn As New RawPrinterHelper

    Dim cmdDP_Tabungan As System.Data.SqlClient.SqlCommand
    Dim daDP_Tabungan As System.Data.SqlClient.SqlDataAdapter
    Dim drDP_Tabungan As System.Data.SqlClient.SqlDataReader
    Dim dsDP_Tabungan As New DataSet
    Dim dtDP_Tabungan As New DataTable
    Dim dvDP_Tabungan As DataView
    Dim bTransaksiOK As Boolean

    ''' <summary>
    ''' The same codes are set on every call. LS is prefixed only to the feed lines in PrintBreak.
    ''' </summary>
    Sub SELECT_ESC()
        eClear = Chr(27) & Chr(64)
        e10cpi = Chr(18)
        e12cpi = Chr(27) & Chr(103)
        e15cpi = Chr(15)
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
        LS = Chr(27) & Chr(51) & "/"
    End Sub

    Private Sub SELECT_Transaksi()
        ' The flag is reset here and set only after Fill completes, so a failed query leaves it
        ' False and Print_To_Printer stops. The earlier table is kept, but nothing uses it.
        bTransaksiOK = False
        Try
            cmdDP_Tabungan = New System.Data.SqlClient.SqlCommand
            cmdDP_Tabungan.Connection = CONN.Open
            cmdDP_Tabungan.CommandType = CommandType.Text
            cmdDP_Tabungan.CommandText = "SELECT * FROM TBS_Print WHERE No_Rek=@No_Rek AND No_Trx IS NOT NULL " & _
                                    "ORDER BY Baris ASC"
            cmdDP_Tabungan.Parameters.AddWithValue("@No_Rek", TBS_Transaksi_Per_Nasabah.txtNo_Rek.Text)
            daDP_Tabungan = New System.Data.SqlClient.SqlDataAdapter(cmdDP_Tabungan)

            dsDP_Tabungan.Clear()
            daDP_Tabungan.Fill(dsDP_Tabungan, "MDT_DP_Tabungan")

            dtDP_Tabungan = dsDP_Tabungan.Tables("MDT_DP_Tabungan")
            bTransaksiOK = True

        Catch ex As Exception
            MsgBox("ERROR READING Transaksi " & ex.Message, MsgBoxStyle.Critical)

        End Try

    End Sub

    Public Sub StartPrint()
        prn.OpenPrint(My.Settings.Printer_Passbook)
    End Sub
    ''' <summary>
    ''' Sends one fixed feed line, then one for each line in the start-line box. This text is not
    ''' checked beforehand. Convert.ToInt16 throws on non-numeric text, and the Finally in
    ''' Print_To_Printer still closes the printer.
    ''' </summary>
    Public Sub PrintBreak()
        Dim i As Integer
        For i = 1 To 1
            Print(LS & e15cpi)
        Next

        Dim jumlahbaris As Integer
        jumlahbaris = Convert.ToInt16(TBS_Transaksi_Per_Nasabah.txtBarisMulai.Text)
        For i = 1 To jumlahbaris
            Print(LS & e15cpi)
        Next
    End Sub

    Public Sub PrintBody()
        Dim row As DataRow
        Dim Tanggal, Debet, Kredit, Saldo, Baris, COD, USER As String

        ' Each row is printed with e15cpi but without LS. COD is inserted unpadded, so its length
        ' shifts the columns after it.
        For Each row In dtDP_Tabungan.Rows

            'read the contents
            Tanggal = Format(row.Item("Tgl_Trx"), "dd-MM-yy")
            Debet = Format(row.Item("Debet"), "###,###")
            Kredit = Format(row.Item("Kredit"), "###,###")
            Saldo = Format(row.Item("Saldo"), "###,###")
            Baris = row.Item("Baris").ToString
            COD = row.Item("COD").ToString
            USER = row.Item("User_ID").ToString


            ' The user ID is padded or cut to exactly five characters, so Baris always starts at
            ' the same column.
            If Len(USER) > 5 Then
                USER = USER.Remove(5)
            Else
                USER = Space(5 - Len(USER)) & USER
            End If
            ' Here the debit comes before the credit, right-aligned in 20 and 19 columns, with the
            ' balance in 22. For example, "250,000" becomes 13 spaces followed by the figure.
            If Not Len(Debet) > 20 Then
                Debet = Space(20 - Len(Debet)) & Debet
            End If
            If Not Len(Kredit) > 19 Then
                Kredit = Space(19 - Len(Kredit)) & Kredit
            End If
            If Not Len(Saldo) > 22 Then
                Saldo = Space(22 - Len(Saldo)) & Saldo
            End If

            'print it
            Print(e15cpi & Tanggal & "  " & COD & Debet & Kredit & Saldo & "   " & USER & " " & Baris)
        Next
    End Sub

    ''' <summary>
    ''' Every line ends with CR+LF, whatever the ESC_Command setting is.
    ''' </summary>
    Public Sub Print(ByVal Line As String)
        'send this line
        prn.SendStringToPrinter(My.Settings.Printer_Passbook, Line + vbCrLf)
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
    ''' Finally makes sure EndPrint closes the printer even if PrintBreak or PrintBody throws.
    ''' </summary>
    Public Sub Print_To_Printer()
        SELECT_ESC()
        SELECT_Transaksi()
        If Not bTransaksiOK Then Exit Sub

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
