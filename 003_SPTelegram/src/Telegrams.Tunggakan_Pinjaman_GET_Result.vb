' Answers a Telegram user's loan-arrears query and handles a supplier's XML reply to a top-up or
' status check. CEK_Tunggakan_Pinjaman finds the sender by uid in cached customer and account
' tables, queries arrears per loan account and sends each result as a fixed-width text block.
' GET_Result reads status, message, sn, balance and tr_id from the module-level doc, books or
' updates the transaction by Source and status, replies to the user, then calls Save_Status. Both
' methods share module fields (uid, doc, status, message, sn, balance, tr_id, Result, TBSTrx), so
' doc must hold the reply before GET_Result runs.
Imports Telegram.Bot
Imports Telegram.Bot.Args
Imports Telegram.Bot.Types
Imports Telegram.Bot.Types.Enums
Imports Telegram.Bot.Types.InputMessageContents
Imports Telegram.Bot.Types.ReplyMarkups
Imports System.Data.SqlClient

Partial Module Telegrams
#Region "Pengecekan CEK TELEGRAM"
    Private Async Function CEK_Tunggakan_Pinjaman() As Task
        Dim ds As DataSet = New DataSet
        Dim dt As DataTable = New DataTable
        Dim PB_Nasabah As String = "TelegramID='" & uid & "'"
        ' The view is sorted by No_ID, so if several rows share this Telegram ID, item 0 below is
        ' the one with the lowest No_ID.
        Public_Var.dvTBLNasabah = New DataView(Public_Var.dsTBLNasabah.Tables(0), PB_Nasabah, "No_ID ASC", DataViewRowState.CurrentRows)
        If Public_Var.dvTBLNasabah.Count > 0 Then
            ' The first column of that row is taken as the customer ID used to find loan accounts.
            Dim ID As String = "No_ID='" & Public_Var.dvTBLNasabah.Item(0).Row.Item(0).ToString & "'"
            ' Each loan account of the customer is handled in No_Rek order, with one query and one
            ' message per account.
            Public_Var.dvPB_Nasabah = New DataView(Public_Var.dsPB_Nasabah.Tables(0), ID, "No_Rek ASC", DataViewRowState.CurrentRows)
            If Public_Var.dvPB_Nasabah.Count > 0 Then
                For Each drv As DataRowView In Public_Var.dvPB_Nasabah
                    Dim dr As DataRow = drv.Row
                    ' The LEFT OUTER JOIN keeps accounts that have no row in Piutang_B_Kurang_Sum,
                    ' and for those TLalu is NULL. Pokok, Bunga_Rp, Denda and TLalu are turned
                    ' into 0 when NULL, but Jumlah is not.
                    Dim sSQL As String = "SELECT PIUTANG_B_Tunggakan_Bln_2.No_Rek , PIUTANG_B_Tunggakan_Bln_2.Nama_Nasabah, " & _
                                         "PIUTANG_B_Tunggakan_Bln_2.Pinjaman, PIUTANG_B_Tunggakan_Bln_2.Bunga," & _
                                         "PIUTANG_B_Tunggakan_Bln_2.Jenis, " & _
                                         "PIUTANG_B_Tunggakan_Bln_2.Sisa, " & _
                                         "PIUTANG_B_Tunggakan_Bln_2.Bulan," & _
                                         "ISNULL( PIUTANG_B_Tunggakan_Bln_2.Pokok_Rp,0) AS Pokok," & _
                                         "ISNULL( PIUTANG_B_Tunggakan_Bln_2.Bunga_Rp,0) AS Bunga_Rp," & _
                                         "ISNULL( PIUTANG_B_Tunggakan_Bln_2.Denda,0) as Denda, " & _
                                         "PIUTANG_B_Tunggakan_Bln_2.Jumlah, " & _
                                         "PIUTANG_B_Tunggakan_Bln_2.Hari, " & _
                                         "ISNULL( Piutang_B_Kurang_Sum.Jumlah,0) AS TLalu FROM PIUTANG_B_Tunggakan_Bln_2 " & _
                                         "LEFT OUTER JOIN Piutang_B_Kurang_Sum Piutang_B_Kurang_Sum " & _
                                         "ON PIUTANG_B_Tunggakan_Bln_2.No_Rek = Piutang_B_Kurang_Sum.No_Rek " & _
                                         "WHERE PIUTANG_B_Tunggakan_Bln_2.No_Rek=@No_Rek"
                    ' An exception for one account is caught and logged. Nothing is sent for that
                    ' account and the loop goes on to the next one.
                    Try
                        Dim cmdToExecute As SqlCommand = New SqlCommand()
                        cmdToExecute.Connection = Public_Var.SQL_Conn.Open
                        cmdToExecute.CommandType = CommandType.Text
                        cmdToExecute.CommandText = sSQL
                        ' The account number goes in as a parameter, so the query text stays the
                        ' same for every account.
                        cmdToExecute.Parameters.AddWithValue("@No_Rek", dr.Item("No_Rek"))
                        Dim da As SqlDataAdapter = New SqlDataAdapter(cmdToExecute)
                        ' ds is shared across the account loop, so clearing it keeps the previous
                        ' account's rows out of this fill.
                        ds.Clear()
                        da.Fill(ds, "MDT_PB_Tunggakan")
                        dt = ds.Tables("MDT_PB_Tunggakan")
                        Dim Pesan As String
                        Dim dr_ As DataRow
                        ' Pesan is overwritten on each row, so only the last row's text is sent;
                        ' with no rows it stays Nothing.
                        For Each dr_ In dt.Rows
                            Dim Norek As String = dr_.Item("No_Rek")
                            Dim Nama As String = dr_.Item("Nama_Nasabah")
                            Dim Jenis As String = dr_.Item("Jenis")
                            ' "###,##0" groups thousands with no decimals, e.g. 1500000 becomes
                            ' "1,500,000" (separator follows the current culture); the Bunga
                            ' pattern below keeps two decimals, e.g. 12.5 becomes "12.50".
                            Dim Pinjaman As String = Format(dr_.Item("Pinjaman"), "###,##0")
                            Dim Bunga As String = Format(dr_.Item("Bunga"), "###,##0.#0")
                            Dim Sisa As String = Format(dr_.Item("Sisa"), "###,##0")
                            Dim Pokok As String = Format(dr_.Item("Pokok"), "###,##0")
                            Dim Bunga_Rp As String = Format(dr_.Item("Bunga_Rp"), "###,##0")
                            Dim Denda As String = Format(dr_.Item("Denda"), "###,##0")
                            Dim Jumlah As String = Format(dr_.Item("Jumlah"), "###,##0")
                            Dim TLalu As String = Format(dr_.Item("Tlalu"), "###,##0")
                            ' Arrears carried from before plus this bill, e.g. TLalu 200000 and
                            ' Jumlah 350000 give "550,000"; TLalu is 0 when the account has no row
                            ' in Piutang_B_Kurang_Sum.
                            Dim Total As String = Format(dr_.Item("Tlalu") + dr_.Item("Jumlah"), "###,##0")
                            Dim Bulan As String = Format(dr_.Item("Bulan"), "###,##0")
                            ' Triple backticks mark a Markdown code block, so the padded labels
                            ' line up in a fixed-width font.
                            Pesan = "``` Rekening        : " & Norek & _
                                                                    vbNewLine & " Nama            : " & Nama & _
                                                                    vbNewLine & " Pinjaman Awal   : " & Pinjaman & _
                                                                    vbNewLine & " Suku Bunga      : " & Bunga & "% " & Jenis & _
                                                                    vbNewLine & " Sisa Kredit     : " & Sisa & _
                                                                    vbNewLine & "    Jumlah Angsuran : " & Bulan & " Kali" & vbNewLine & _
                                                                    "    Pokok           : " & Pokok & _
                                                                    vbNewLine & "    Bunga           : " & Bunga_Rp & _
                                                                    vbNewLine & "    Tunggakan Lalu  : " & TLalu & _
                                                                    vbNewLine & "    Tagihan Total   : " & Total & _
                                                                    "```"
                        Next
                        Await sendMessage(uid, Pesan, RKM_Pinjaman)

                    Catch ex As Exception
                        Logging(Now.ToString & ": ERROR Tagihan " & dr.Item("No_Rek").ToString & " " & ex.Message)
                    End Try
                Next
            Else

                ' The customer is registered but has no loan account rows.
                Await sendMessage(uid, "Oops, Anda belum mempunyai Rekening Pinjaman", RKM_Default)
            End If
        Else
            ' No customer row matches this Telegram ID, so the user gets the registration
            ' keyboard.
            Await sendMessage(uid, "Oops, Anda belum Terdaftar." & vbNewLine & "Silahkan Mendaftar Terlebih Dahulu", RKM_Register)

        End If
    End Function
#End Region

    ''' <summary>
    ''' Only sends the expiry notice; it does not stop the caller from going on.
    ''' </summary>
    Private Async Function isExpired() As Task
        If Public_Var.Expired = True Then
            Await sendMessage(uid, Expired_Message, RKM_Default)
        End If


    End Function
    ''' <summary>
    ''' Harga is the sale price and HPP the cost, so Harga - HPP passed to INSERT_Transaksi is the
    ''' margin, e.g. 10500 - 10000 = 500.
    ''' </summary>
    Private Async Function GET_Result(ByVal Source As String, ByVal ReffID As String, ByVal PulsaOP As String, ByVal Number As String, ByVal Harga As Double, ByVal HPP As Double, ByVal Kode As String, ByVal TBSRek As String, ByVal Saldo As Double) As Task
        ' Each value keeps a trailing vbNewLine, and status is compared with 1 and 0 through VB's
        ' implicit string-to-number conversion; if an element is missing, item (0) is Nothing and
        ' reading InnerText throws.
        status = doc.DocumentElement.GetElementsByTagName("status")(0).InnerText.ToString & vbNewLine
        If status = 1 Then
            message = doc.DocumentElement.GetElementsByTagName("message")(0).InnerText.ToString & vbNewLine
            sn = doc.DocumentElement.GetElementsByTagName("sn")(0).InnerText.ToString & vbNewLine
            balance = doc.DocumentElement.GetElementsByTagName("balance")(0).InnerText.ToString & vbNewLine
            tr_id = doc.DocumentElement.GetElementsByTagName("tr_id")(0).InnerText.ToString & vbNewLine
            If PulsaOP = "PLN" Then
                CekCount = 0
                ' sn is split on "/" and read as token, name, two tariff parts and kWh (indexes 0
                ' to 4); fewer than five parts throws IndexOutOfRangeException, and info(4) keeps
                ' the trailing newline added to sn.
                Dim info As String() = sn.Split("/")
                If Source = "Topup" Then
                    Dim Detil As String = ""
                    Detil &= vbNewLine & "IDPEL       : " & [Number] & vbNewLine
                    Detil &= "NAMA        : " & info(1) & vbNewLine
                    Detil &= "TARIF       : " & info(2) & "/" & info(3) & vbNewLine
                    Detil &= "KWH         : " & info(4) & vbNewLine & vbNewLine
                    Detil &= "TOKEN       : " & info(0) & ""
                    Await sendMessage(uid, "``` " & Detil & "```", RKM_Default)
                    ' Booking order: save the transaction record, run GET_NUM and INS_NUM, update
                    ' the account balance with Harga, then insert the ledger entry that uses
                    ' TBSTrx.
                    SAVE_Trx("SAVE", ReffID, [Number], Kode)
                    GET_NUM()
                    INS_NUM()
                    UPDATE_TBS_Transaksi(TBSRek, Harga, Saldo)
                    INSERT_Transaksi(HPP, Harga, Harga - HPP, Kode, TBSRek, TBSTrx)
                Else
                    ' A PLN reply for another source only updates the record and sends the user no
                    ' message.
                    SAVE_Trx("UPDATE", ReffID, [Number], Kode)
                End If
            Else
                ' A non-PLN top-up runs the same booking steps as PLN, and any other source only
                ' updates the record.
                If Source = "Topup" Then
                    SAVE_Trx("SAVE", ReffID, [Number], Kode)
                    GET_NUM()
                    INS_NUM()
                    UPDATE_TBS_Transaksi(TBSRek, Harga, Saldo)
                    INSERT_Transaksi(HPP, Harga, Harga - HPP, Kode, TBSRek, TBSTrx)
                Else
                    SAVE_Trx("UPDATE", ReffID, [Number], Kode)
                End If
                ' For non-PLN products the success text is sent for every source, after the record
                ' is booked or updated.
                Await sendMessage(uid, "Transaksi Sukses", RKM_Default)

            End If
            ' Message, sn and tr_id already end in vbNewLine, so these labels land on separate
            ' lines.
            Result = message & "SN : " & sn & vbNewLine & "TR_ID : " & tr_id & "SALDO : " & balance
        ElseIf status = 0 Then
            message = doc.DocumentElement.GetElementsByTagName("message")(0).InnerText.ToString & vbNewLine
            sn = ""
            balance = ""
            tr_id = doc.DocumentElement.GetElementsByTagName("tr_id")(0).InnerText.ToString & vbNewLine
            If Source = "Topup" Then
                SAVE_Trx("SAVE", ReffID, [Number], Kode)
                GET_NUM()
                INS_NUM()
                UPDATE_TBS_Transaksi(TBSRek, Harga, Saldo)
                INSERT_Transaksi(HPP, Harga, Harga - HPP, Kode, TBSRek, TBSTrx)
                Await sendMessage(uid, "Transaksi Sedang Diproses", RKM_Default)
            End If
        Else
            ' Any other status is a failure: a top-up saves only the record with no balance update
            ' or ledger entry, and other sources update it.
            message = doc.DocumentElement.GetElementsByTagName("message")(0).InnerText.ToString & vbNewLine
            balance = ""
            tr_id = ""
            sn = ""
            Result = message & "SN : " & sn & vbNewLine & "TR_ID : " & tr_id & "SALDO : " & balance
            If Source = "Topup" Then
                SAVE_Trx("SAVE", ReffID, [Number], Kode)
            Else
                SAVE_Trx("UPDATE", ReffID, [Number], Kode)
            End If
            Await sendMessage(uid, "Transaksi Gagal", RKM_Default)
        End If
        ' Runs on every path that does not throw, after the user has been answered.
        Save_Status(uid)
    End Function

End Module
