Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Threading
Imports System.Timers
Imports Bunifu
Imports Telegram.Bot
Imports Telegram.Bot.Args
Imports Telegram.Bot.Types
Imports Telegram.Bot.Types.Enums
Imports Telegram.Bot.Types.InlineQueryResults
Imports Telegram.Bot.Types.ReplyMarkups
Imports Timer = System.Timers.Timer

Partial Module Telegrams
    ''' <summary>
    ''' Loads this operator's price list into the shared dsPrepaidOP/dtPrepaidOP, hides eight fixed
    ''' Kode entries and sends the rest as an inline keyboard. The first selection made from it
    ''' comes back to OnCallbackQuery in its "Request Nominal" step.
    ''' </summary>
    Public Async Function PilihNominal(destID As String, Text As String, PulsaOP As String) As Task
        Dim Array_NOM() As DataRow
        ' Ordering by Harga puts the cheapest nominal first on the keyboard.
        Public_Var.strSQLPrepaidOP = "SELECT Kode,Nominal,Harga,HPP,Operator FROM MoPulPriceList WHERE Operator=@Operator Order By Harga"
        Try
            cmdPrepaidOP = New SqlCommand
            cmdPrepaidOP.Connection = Public_Var.SQL_Conn.Open()
            cmdPrepaidOP.CommandType = CommandType.Text
            cmdPrepaidOP.CommandText = strSQLPrepaidOP
            cmdPrepaidOP.Parameters.AddWithValue("@Operator", If(PulsaOP, ""))
            daPrepaidOP = New SqlDataAdapter(cmdPrepaidOP)
            ' dsPrepaidOP is shared and refilled on every call, so clearing it first keeps rows
            ' from an earlier operator out of this table.
            dsPrepaidOP.Clear()
            daPrepaidOP.Fill(dsPrepaidOP, "MDT_PrepaidOP")
            dtPrepaidOP = dsPrepaidOP.Tables("MDT_PrepaidOP")
            ' Select returns only current rows. Delete on a freshly filled row marks it Deleted
            ' instead of removing it, so it stays in dtPrepaidOP.Rows.
            Array_NOM = dtPrepaidOP.Select("Kode='htelkomselTEL3HR'")
            For Each rowdr In Array_NOM
                rowdr.Delete()
            Next
            Array_NOM = dtPrepaidOP.Select("Kode='xld150AN30'")
            For Each rowdr In Array_NOM
                rowdr.Delete()
            Next
            Array_NOM = dtPrepaidOP.Select("Kode='xld250AN30'")
            For Each rowdr In Array_NOM
                rowdr.Delete()
            Next
            Array_NOM = dtPrepaidOP.Select("Kode='xld300AN90'")
            For Each rowdr In Array_NOM
                rowdr.Delete()
            Next
            Array_NOM = dtPrepaidOP.Select("Kode='xld325AN30'")
            For Each rowdr In Array_NOM
                rowdr.Delete()
            Next
            Array_NOM = dtPrepaidOP.Select("Kode='xld400AN7'")
            For Each rowdr In Array_NOM
                rowdr.Delete()
            Next
            Array_NOM = dtPrepaidOP.Select("Kode='xld500AN30'")
            For Each rowdr In Array_NOM
                rowdr.Delete()
            Next
            Array_NOM = dtPrepaidOP.Select("Kode='xld500AN90'")
            For Each rowdr In Array_NOM
                rowdr.Delete()
            Next


        Catch ex As Exception
            ' When the query fails, the user gets no reply and the error is only logged.
            Logging(Now.ToString & ": ERROR PriceList " & ex.Message & "")
            Exit Function
        End Try

        Dim Keyboard_List As New List(Of String)
        Dim Data_List As New List(Of String)
        For Each rowdr As DataRow In dtPrepaidOP.Rows
            ' The current values of a Deleted row cannot be read and reading them throws, so the
            ' hidden Kode rows must be skipped here.
            If rowdr.RowState = DataRowState.Deleted Then Continue For
            ' Indexes follow the SELECT: 1 is Nominal, 2 is Harga and 3 is HPP. With Nominal
            ' 10000, Harga 11500 and HPP 11000 the label is "10000#Rp.11,500" and the data is
            ' "10000#11500#11000". That "#" layout matches the split in the "Request Nominal"
            ' step: Nominal, then Harga, then HPP.
            Keyboard_List.Add(rowdr(1).ToString & "" & "#" & "" & "Rp." & Format(rowdr(2), "###,##0").ToString)
            Data_List.Add(rowdr(1).ToString & "" & "#" & "" & rowdr(2).ToString & "" & "#" & "" & rowdr(3).ToString)
        Next


        Dim RKM As InlineKeyboardMarkup = GetInlineKeyboard(Keyboard_List.ToArray, Data_List.ToArray)
        Try
            ' The triple backticks show the prompt as a Markdown code block.
            Await BOT.SendTextMessageAsync(destID, "``` " & (Text & "```"), parseMode:=ParseMode.Markdown, replyMarkup:=RKM)
        Catch ex As Exception
            Logging(Now.ToString & ": ERROR Send " & ex.Message & "")
        End Try

    End Function

    ''' <summary>
    ''' Lists the caller's savings accounts with their balances. The same strings are passed as
    ''' labels and as data, so a choice returns "No_Rek#Saldo : 1,250,000", which the "Request
    ''' TBS_Rek" step splits.
    ''' </summary>
    Public Async Function PilihTBS(destID As String, Text As String) As Task
        Dim Keyboard_List As New List(Of String)
        Dim DsView, DsView2 As String
        DsView = "TelegramID='" & destID & "'"
        ' The filter runs against the cached member table, sorted by No_ID. When several members
        ' share this Telegram ID, item 0 is the lowest No_ID.
        dvTBLNasabah = New DataView(dsTBLNasabah.Tables(0), DsView, "No_ID ASC", DataViewRowState.CurrentRows)
        If dvTBLNasabah.Count > 0 Then

            ' Column 0 of the member row is taken as No_ID.
            DsView2 = "No_ID='" & dvTBLNasabah(0).Row.Item(0).ToString & "'"
            dvTBS_Nasabah = New DataView(dsTBS_Nasabah.Tables(0), DsView2, "No_Rek ASC", DataViewRowState.CurrentRows)
            If dvTBS_Nasabah.Count > 0 Then
                For Each ROWS As DataRowView In dvTBS_Nasabah
                    Dim dtRowView As DataRow = ROWS.Row
                    Keyboard_List.Add(dtRowView.Item("No_Rek").ToString & "" & "#" & "" & "Saldo : " & Format(dtRowView.Item("Saldo"), "###,##0"))
                Next

                Dim RKM As InlineKeyboardMarkup = GetInlineKeyboard(Keyboard_List.ToArray, Keyboard_List.ToArray)
                Try
                    Await BOT.SendTextMessageAsync(destID, "``` " & (Text & "```"), parseMode:=ParseMode.Markdown, replyMarkup:=RKM)
                Catch ex As Exception
                    Logging(Now.ToString & ": ERROR Send " & ex.Message & "")
                End Try
            Else
                ' A registered member without savings accounts gets the default keyboard. An
                ' unknown Telegram ID, below, gets the register keyboard.
                Await sendMessage(destID, "Oops, Anda belum mempunyai Rekening Tabungan", RKM_Default)
            End If
        Else
            Await sendMessage(destID, "Oops, Anda belum Terdaftar." & vbCrLf & "Silahkan Mendaftar Terlebih Dahulu", RKM_Register)
        End If

    End Function


    ''' <summary>
    ''' Links the current uid to the single member whose Telephone matches the shared msg. Zero
    ''' matches and several matches are both refused with the register keyboard.
    ''' </summary>
    Private Async Function REGISTER() As Task
        Dim DsView As String
        ' Single quotes are doubled so the number stays one literal inside the filter. For example
        ' 0812'3 becomes Telephone='0812''3'.
        DsView = "Telephone='" & msg.ToUpper.Replace("'", "''") & "'"
        dvTBLNasabah = New DataView(dsTBLNasabah.Tables(0), DsView, "No_ID ASC", DataViewRowState.CurrentRows)
        If dvTBLNasabah.Count > 0 Then
            If dvTBLNasabah.Count > 1 Then
                Await sendMessage(uid, "Oops, Lebih dari 1 Nasabah ditemukan dengan No.HP " & msg & "." & vbCrLf & "Mohon hubungi " & My.Settings.Dalsatro & " untuk info lebih lanjut", RKM_Register)

            Else
                Dim No_ID, Nama_Nasabah, Alamat, No_Identitas As String
                ' Exactly one row is in the view here, so each field is assigned once.
                For Each ROWS As DataRowView In dvTBLNasabah
                    Dim dtRowView As DataRow = ROWS.Row
                    No_ID = dtRowView.Item("No_ID")
                    Nama_Nasabah = dtRowView.Item("Nama_Nasabah")
                    Alamat = dtRowView.Item("Alamat")
                    No_Identitas = dtRowView.Item("No_Identitas")
                Next
                Dim cmdNasabah As New SqlClient.SqlCommand()
                Dim Gagal As Boolean = False
                Try
                    With cmdNasabah
                        .Connection = SQL_Conn.Open
                        .CommandText = "UPDATE TBLNasabah SET TelegramID=@TelegramID WHERE No_ID=@No_ID"
                        .Parameters.AddWithValue("@TelegramID", If(uid, ""))
                        .Parameters.AddWithValue("@No_ID", If(No_ID, ""))
                        .ExecuteNonQuery()
                    End With

                    ' The cached member table is reloaded so that later TelegramID lookups see the
                    ' new link.
                    Call Load_TBLNasabah()
                    ' RegisteringID is cleared on success and on failure alike, so the
                    ' registration attempt ends either way.
                    RegisteringID = Nothing
                    Await sendMessage(uid, "``` " & vbCrLf & "Nasabah dengan" & vbCrLf & vbCrLf & "Nomor HP     : " & msg & vbCrLf & "Nama         : " & Nama_Nasabah & vbCrLf & "Alamat       : " & Alamat & vbCrLf & "No Identitas : " & No_Identitas & vbCrLf & vbCrLf & "Berhasil didaftarkan.```", RKM_Default)
                Catch ex As Exception
                    RegisteringID = Nothing
                    Logging(Now.ToString & ": ERROR Register " & ex.Message & "")
                    Gagal = True
                End Try
                ' The failure reply is sent after the Try block because Visual Basic does not
                ' allow Await inside a Catch, and Gagal carries the failure out.
                If Gagal Then Await sendMessage(uid, "Oops, Pendaftaran gagal diproses." & vbCrLf & "Silahkan coba lagi", RKM_Register)
            End If
        Else
            Await sendMessage(uid, "Oops, Nasabah dengan No.HP " & msg & " tidak ditemukan." & vbCrLf & "Mohon lebih teliti", RKM_Register)

        End If
    End Function

End Module
