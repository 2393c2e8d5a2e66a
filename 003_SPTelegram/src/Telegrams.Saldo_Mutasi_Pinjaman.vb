' Answers a registered chat user's requests about their loan accounts, either as a balance summary
' or as a table of repayment history. Both functions use the module's shared uid to find the
' customer in dsTBLNasabah by TelegramID. They then list that customer's accounts from
' dsPB_Nasabah and send one message per account. They overwrite the shared dvTBLNasabah and
' dvPB_Nasabah views on each call. Unregistered users get a prompt with RKM_Register, and
' customers without loans get a reply with RKM_Default.
Imports Telegram.Bot
Imports Telegram.Bot.Args
Imports Telegram.Bot.Types
Imports Telegram.Bot.Types.Enums
Imports Telegram.Bot.Types.ReplyMarkups
Imports MetroFramework.Components
Imports MetroFramework
Imports MetroFramework.Controls
Imports MetroFramework.Forms
Imports Bunifu.Framework
Imports Bunifu
Imports System.Data.SqlClient
Partial Module Telegrams
    ''' <summary>
    ''' Sends one summary message per loan account, ordered by No_Rek; the data comes only from the
    ''' cached dsPB_Nasabah table, with no database query.
    ''' </summary>
    Private Async Function CEK_Saldo_Pinjaman() As Task

        Dim where As String = "TelegramID='" & uid & "'"
        dvTBLNasabah = New DataView(dsTBLNasabah.Tables(0), where, "No_ID ASC", DataViewRowState.CurrentRows)
        If dvTBLNasabah.Count > 0 Then
            ' Only the first matching customer row (lowest No_ID) is used, and its first column is
            ' taken as the No_ID key for the account lookup.
            Dim where2 As String = "No_ID='" & dvTBLNasabah.Item(0).Row(0).ToString & "'"
            dvPB_Nasabah = New DataView(dsPB_Nasabah.Tables(0), where2, "No_Rek ASC", DataViewRowState.CurrentRows)
            If dvPB_Nasabah.Count > 0 Then
                For Each MyItem As DataRowView In dvPB_Nasabah
                    Dim row As DataRow = MyItem.Row

                    ' The rate format keeps two decimals, so 12.5 shows as "12.50%", followed by
                    ' the Jenis value.
                    Await sendMessage(uid, "``` Rekening      : " & row("No_Rek") & " " & vbCrLf _
                                                                & " " & "Nama          : " & row("Nama_Nasabah") & "" & vbCrLf _
                                                                & " " & "Pinjaman Awal : " & Format(row("Pinjaman"), "###,##0") & "" & vbCrLf _
                                                                & " " & "Suku Bunga    : " & Format(row("Bunga"), "###,##0.#0") & "% " & row("Jenis") & "" & vbCrLf _
                                                                & " " & "Saldo         : " & Format(row("Sisa"), "###,##0") & "```", RKM_Pinjaman)
                Next
            Else
                Await sendMessage(uid, "Oops, Anda belum mempunyai Rekening Pinjaman", RKM_Default)
            End If
        Else
            Await sendMessage(uid, "Oops, Anda belum Terdaftar." & vbCrLf & "Silahkan Mendaftar Terlebih Dahulu", RKM_Register)
        End If

    End Function
    ''' <summary>
    ''' Unlike the balance check, this function queries the database once per loan account and
    ''' builds a fixed-width text table from the result.
    ''' </summary>
    Private Async Function CEK_Mutasi_Pinjaman() As Task
        Dim ds As New DataSet
        Dim dtTable As New DataTable

        Dim where As String = "TelegramID='" & uid & "'"
        dvTBLNasabah = New DataView(dsTBLNasabah.Tables(0), where, "No_ID ASC", DataViewRowState.CurrentRows)
        If dvTBLNasabah.Count > 0 Then
            Dim where2 As String = "No_ID='" & dvTBLNasabah.Item(0).Row(0).ToString & "'"
            dvPB_Nasabah = New DataView(dsPB_Nasabah.Tables(0), where2, "No_Rek ASC", DataViewRowState.CurrentRows)
            If dvPB_Nasabah.Count > 0 Then
                For Each MyItem As DataRowView In dvPB_Nasabah
                    Dim row As DataRow = MyItem.Row

                    ' Bunga in the result is interest plus penalty, and rows come newest first,
                    ' with No_Trx breaking ties on the same payment date.
                    Dim strSql As String = "SELECT No_Trx, No_Rek,Nama_Nasabah, No_Angsuran,Tgl_Bayar, Pokok,(Bunga+Denda) AS Bunga,Jumlah " _
                                & "FROM Piutang_B_Header_Q " _
                                & "WHERE No_Rek=@No_Rek Order By Tgl_Bayar DESC,No_Trx DESC"

                    ' The failure message is sent after End Try because VB does not allow Await
                    ' inside a Catch block.
                    Dim gagal As Boolean = False
                    Try
                        Dim Command As New SqlCommand
                        Command.Connection = SQL_Conn.Open
                        Command.CommandType = CommandType.Text
                        Command.CommandText = strSql
                        Command.Parameters.AddWithValue("@No_Rek", row("No_Rek"))
                        Dim DA As New SqlDataAdapter(Command)

                        ' ds is reused across accounts, and Fill appends to an existing table, so
                        ' clearing here stops earlier accounts' rows from showing up again.
                        ds.Clear()
                        DA.Fill(ds, "MDT_PB_Header")
                        dtTable = ds.Tables("MDT_PB_Header")

                        Dim outtext As String = "No Rek: " & row("No_Rek") & "" & vbCrLf _
                                & "" & " Nama  : " & row("Nama_Nasabah") & "" & vbCrLf _
                                & "" & " Dalam Ribuan Rupiah" & vbCrLf _
                                & "" & "-----------------------------" & vbCrLf _
                                & "" & "No Tgl    Pokok Bunga Jumlah " & vbCrLf _
                                & "" & "-----------------------------" & vbCrLf _
                                & ""
                        For Each row2 As DataRow In dtTable.Rows
                            Dim m1 As String = row2("No_Angsuran")
                            ' Each column is right-aligned by left-padding with spaces, so
                            ' instalment "7" becomes " 7".
                            If Len(m1) < 2 Then m1 = Space(2 - Len(m1)) & m1
                            ' Amounts are shown in thousands; for example, Pokok 1250000 gives
                            ' 1250, formatted as "1,250" and padded to six characters.
                            Dim m2 As String = Format(row2("Pokok") / 1000, "###,##0")
                            If Len(m2) < 6 Then m2 = Space(6 - Len(m2)) & m2
                            Dim m3 As String = Format(row2("Bunga") / 1000, "###,##0")
                            If Len(m3) < 6 Then m3 = Space(6 - Len(m3)) & m3
                            Dim m4 As String = Format(row2("Jumlah") / 1000, "###,##0")
                            If Len(m4) < 7 Then m4 = Space(7 - Len(m4)) & m4

                            ' With widths 2+1+6+6+6+7, every detail row is 28 characters, so the
                            ' columns line up under the header in the code block.
                            outtext = outtext & "" & m1 & " " & Format(row2("Tgl_Bayar"), "ddMMyy") & "" & m2 & m3 & m4 & vbCrLf

                        Next


                        Await sendMessage(uid, "``` " & outtext & "```", RKM_Pinjaman)

                    Catch ex As Exception
                        gagal = True

                    End Try
                    If gagal Then
                        ' A failure for one account does not stop the loop, so the remaining
                        ' accounts are still reported.
                        Await sendMessage(uid, "Oops, Mutasi Rekening " & row("No_Rek") & " belum dapat ditampilkan." & vbCrLf & "Silahkan coba lagi", RKM_Pinjaman)
                    End If


                Next
            Else
                Await sendMessage(uid, "Oops, Anda belum mempunyai Rekening Pinjaman", RKM_Default)
            End If
        Else
            Await sendMessage(uid, "Oops, Anda belum Terdaftar." & vbCrLf & "Silahkan Mendaftar Terlebih Dahulu", RKM_Register)
        End If

    End Function

End Module
