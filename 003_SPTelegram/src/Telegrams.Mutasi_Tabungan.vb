' Builds and sends Telegram statement messages for the user in uid, one message per savings
' account. Each function finds the user in dsTBLNasabah by TelegramID. It takes the first column
' of that record as the customer ID and filters dsTBS_Nasabah for the accounts with that ID. For
' each account it queries TBS_Transaksi over a date range, formats the rows as fixed-width text
' and sends it with the RKM_Simpanan keyboard. The two functions differ only in that range: the
' current month up to today, or the whole previous month. Both overwrite the shared views
' dvTBLNasabah and dvTBS_Nasabah, and both read the module-level uid, which must be set before the
' call.
Imports System.Threading.Tasks
Imports System.Data.SqlClient
Imports SPTelegram.Public_Var
Imports SPTelegram.WebRequestPost
Imports Telegram.Bot
Imports Telegram.Bot.Args
Imports Telegram.Bot.Types
Imports Telegram.Bot.Types.Enums

Partial Module Telegrams

    ''' <summary>
    ''' Covers transactions from the first day of the current month through today. If the user has
    ''' no matching record or no account, one fallback message is sent instead of any statement.
    ''' </summary>
    Private Async Function CEK_Mutasi_Tabungan() As Task
' Cek Mutasi Simpanan Rekening Nasabah
        Dim dsSaldo_Simpanan As New DataSet
        Dim dtSaldo_Simpanan As New DataTable

        Dim stSQL As String
        stSQL = "TelegramID='" & uid & "'"
        ' If several customer rows carry the same TelegramID, the No_ID ascending sort decides
        ' which one is used: only row 0 is read below, so the smallest No_ID wins.
        dvTBLNasabah = New DataView(dsTBLNasabah.Tables(0), stSQL, "No_ID ASC", DataViewRowState.CurrentRows)
        If dvTBLNasabah.Count > 0 Then
            Dim stSQL_SP As String
            ' Row(0) is the first column of the matched customer row, and it is used here as the
            ' No_ID key into the account table.
            stSQL_SP = "No_ID='" & dvTBLNasabah(0).Row(0).ToString & "'"
            dvTBS_Nasabah = New DataView(dsTBS_Nasabah.Tables(0), stSQL_SP, "No_Rek ASC", DataViewRowState.CurrentRows)
            If dvTBS_Nasabah.Count > 0 Then
' Save To MDT_
                For Each drvResult As DataRowView In dvTBS_Nasabah
                    Dim dtrResult As DataRow = drvResult.Row
                    Dim instSQL As String
                    ' Nominal adds Debet and Kredit into one amount, and Kode marks its direction.
                    ' A row with Debet 0 and Kredit 50000 gives Nominal 50000 and Kode K. Rows
                    ' with Kode_Trx 1002 are left out, and the newest transactions come first.
                    instSQL = "SELECT  No_Trx, No_Rek, Tgl_Trx, Debet + Kredit AS Nominal, " &
                        "CASE " & "WHEN (Debet > 0) THEN 'D' ELSE 'K' END AS Kode, Saldo" & " " &
                        "FROM TBS_Transaksi" & " " &
                        "WHERE No_Rek=@No_Rek" & " " &
                        "AND Kode_Trx<>1002 AND Tgl_Trx Between @TglAwal AND @TglAkhir" & " " &
                        "Order By Tgl_Trx DESC,No_Trx DESC"

                    ' An error here is logged and skips only this account's message, and the loop
                    ' goes on to the next account.
                    Try
                        Dim cmdMutasi As New SqlCommand
                        cmdMutasi.Connection = SQL_Conn.Open
                        cmdMutasi.CommandType = CommandType.Text
                        cmdMutasi.CommandText = instSQL
                        cmdMutasi.Parameters.AddWithValue("@No_Rek", dtrResult("No_Rek"))
                        cmdMutasi.Parameters.AddWithValue("@TglAwal", Fungsi.GetFirstDayOfMonth())
                        cmdMutasi.Parameters.AddWithValue("@TglAkhir", Date.Today.Date)

                        Dim odaMutasi As New SqlDataAdapter(cmdMutasi)

                        ' The DataSet is reused for every account. Clearing it keeps the previous
                        ' account's rows out of this account's statement.
                        dsSaldo_Simpanan.Clear()
                        odaMutasi.Fill(dsSaldo_Simpanan, "MDT_TBS_Transaksi")
                        dtSaldo_Simpanan = dsSaldo_Simpanan.Tables("MDT_TBS_Transaksi")

                        Dim teksMutasi As String
                        ' The header shows the balance stored in the account row, not the Saldo of
                        ' any transaction row listed below it.
                        teksMutasi = "No Rek   : " & dtrResult("No_Rek") & "" & vbCrLf &
                            "" & " Nama     : " & dtrResult("Nama_Nasabah") & "" & vbCrLf &
                            " " & "Saldo    : " & Format(dtrResult("Saldo"), "###,##0") & "" & vbCrLf &
                            "" & " Periode  : " & Format(Fungsi.GetFirstDayOfMonth, "dd.MM.yyy") & "" & vbCrLf &
                            "" & "            " & Format(Date.Today.Date, "dd.MM.yyy") & "" & vbCrLf &
                            "" & "---------------------------" & vbCrLf &
                            "" & "Tgl       Nominal     Saldo" & vbCrLf &
                            "" & "---------------------------" & vbCrLf & ""

                        ' An account with no transactions in the range still gets a message,
                        ' containing only the header.
                        For Each dtrodtbMutasi As DataRow In dtSaldo_Simpanan.Rows
                            Dim nomTrans As String = Format(dtrodtbMutasi("Nominal"), "###,##0")
                            ' Pads the amount to 9 characters so the columns line up. For example,
                            ' 50000 formats as 50,000 (6 characters) and gets 3 leading spaces.
                            ' Longer values are not cut, so they push the rest of the row to the
                            ' right.
                            If Len(nomTrans) < 9 Then nomTrans = Space(9 - Len(nomTrans)) + nomTrans
                            Dim nomSaldo As String = Format(dtrodtbMutasi("Saldo"), "###,##0")
                            ' The balance is padded to 10 characters in the same way. A full row
                            ' is then 26 characters wide: the 5-character date, a space, the
                            ' 1-character code, and the two amounts.
                            If Len(nomSaldo) < 10 Then nomSaldo = Space(10 - Len(nomSaldo)) + nomSaldo
                            teksMutasi &= Format(dtrodtbMutasi("Tgl_Trx"), "dd.MM") & " " & dtrodtbMutasi("Kode") & "" & nomTrans & "" & nomSaldo & "" & vbCrLf & ""
                        Next

                        ' The text is wrapped in triple-backtick fences so that, when read as
                        ' Telegram Markdown, it shows as a monospaced block and the padded columns
                        ' stay aligned.
                        Await sendMessage(uid, "``` " & teksMutasi & "```", RKM_Simpanan)
                    Catch ex As Exception
                        Logging(Now.ToString & ": ERROR Mutasi Tabungan " & dtrResult("No_Rek").ToString & " " & ex.Message)
                    End Try
                Next

            Else
                Await sendMessage(uid, "Oops, Anda belum mempunyai Rekening Tabungan", RKM_Default)
                Exit Function
            End If
        Else
            ' Reached when no customer row has this TelegramID; the message goes out with the
            ' RKM_Register keyboard.
            Await sendMessage(uid, "Oops, Anda belum Terdaftar." & vbCrLf & "Silahkan Mendaftar Terlebih Dahulu", RKM_Register)
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Same flow as CEK_Mutasi_Tabungan, but the range covers the whole previous month, from the
    ''' first day to the last day returned by the Fungsi helpers.
    ''' </summary>
    Private Async Function CEK_Mutasi_Tabungan_LastMonth() As Task
' Cek Mutasi Simpanan Rekening Nasabah
        Dim dsSaldo_Simpanan As New DataSet
        Dim dtSaldo_Simpanan As New DataTable

        Dim stSQL As String
        stSQL = "TelegramID='" & uid & "'"
        dvTBLNasabah = New DataView(dsTBLNasabah.Tables(0), stSQL, "No_ID ASC", DataViewRowState.CurrentRows)
        If dvTBLNasabah.Count > 0 Then
            Dim stSQL_SP As String
            stSQL_SP = "No_ID='" & dvTBLNasabah(0).Row(0).ToString & "'"
            dvTBS_Nasabah = New DataView(dsTBS_Nasabah.Tables(0), stSQL_SP, "No_Rek ASC", DataViewRowState.CurrentRows)
            If dvTBS_Nasabah.Count > 0 Then

' Save To MDT_
                For Each drvResult As DataRowView In dvTBS_Nasabah
                    Dim dtrResult As DataRow = drvResult.Row
                    Dim instSQL As String
                    instSQL = "SELECT  No_Trx, No_Rek, Tgl_Trx, Debet + Kredit AS Nominal, " &
                        "CASE " & "WHEN (Debet > 0) THEN 'D' ELSE 'K' END AS Kode, Saldo" & " " &
                        "FROM TBS_Transaksi" & " " &
                        "WHERE No_Rek=@No_Rek" & " " &
                        "AND Kode_Trx<>1002 AND Tgl_Trx Between @TglAwal AND @TglAkhir" & " " &
                        "Order By Tgl_Trx DESC,No_Trx DESC"

                    Try
                        Dim cmdMutasi As New SqlCommand
                        cmdMutasi.Connection = SQL_Conn.Open
                        cmdMutasi.CommandType = CommandType.Text
                        cmdMutasi.CommandText = instSQL
                        cmdMutasi.Parameters.AddWithValue("@No_Rek", dtrResult("No_Rek"))
                        cmdMutasi.Parameters.AddWithValue("@TglAwal", Fungsi.GetFirstDayOfLastMonth())
                        cmdMutasi.Parameters.AddWithValue("@TglAkhir", Fungsi.GetLastDayOfLastMonth())

                        Dim odaMutasi As New SqlDataAdapter(cmdMutasi)

                        dsSaldo_Simpanan.Clear()
                        odaMutasi.Fill(dsSaldo_Simpanan, "MDT_TBS_Transaksi")
                        dtSaldo_Simpanan = dsSaldo_Simpanan.Tables("MDT_TBS_Transaksi")

                        Dim teksMutasi As String
                        teksMutasi = "No Rek   : " & dtrResult("No_Rek") & "" & vbCrLf &
                            "" & " Nama     : " & dtrResult("Nama_Nasabah") & "" & vbCrLf &
                            " " & "Saldo    : " & Format(dtrResult("Saldo"), "###,##0") & "" & vbCrLf &
                            "" & " Periode  : " & Format(Fungsi.GetFirstDayOfLastMonth, "dd.MM.yyy") & "" & vbCrLf &
                            "" & "            " & Format(Fungsi.GetLastDayOfLastMonth, "dd.MM.yyy") & "" & vbCrLf &
                            "" & "---------------------------" & vbCrLf &
                            "" & "Tgl       Nominal     Saldo" & vbCrLf &
                            "" & "---------------------------" & vbCrLf & ""

                        For Each dtrodtbMutasi As DataRow In dtSaldo_Simpanan.Rows
                            Dim nomTrans As String = Format(dtrodtbMutasi("Nominal"), "###,##0")
                            If Len(nomTrans) < 9 Then nomTrans = Space(9 - Len(nomTrans)) + nomTrans
                            Dim nomSaldo As String = Format(dtrodtbMutasi("Saldo"), "###,##0")
                            If Len(nomSaldo) < 10 Then nomSaldo = Space(10 - Len(nomSaldo)) + nomSaldo
                            teksMutasi &= Format(dtrodtbMutasi("Tgl_Trx"), "dd.MM") & " " & dtrodtbMutasi("Kode") & "" & nomTrans & "" & nomSaldo & "" & vbCrLf & ""
                        Next

                        Await sendMessage(uid, "``` " & teksMutasi & "```", RKM_Simpanan)
                    Catch ex As Exception
                        Logging(Now.ToString & ": ERROR Mutasi Bulan Lalu " & dtrResult("No_Rek").ToString & " " & ex.Message)
                    End Try
                Next

            Else
                Await sendMessage(uid, "Oops, Anda belum mempunyai Rekening Tabungan", RKM_Default)
                Exit Function
            End If
        Else
            Await sendMessage(uid, "Oops, Anda belum Terdaftar." & vbCrLf & "Silahkan Mendaftar Terlebih Dahulu", RKM_Register)
            Exit Function
        End If
    End Function

End Module
