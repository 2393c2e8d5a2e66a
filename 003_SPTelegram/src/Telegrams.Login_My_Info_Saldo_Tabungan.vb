' Answers three bot requests for the Telegram user held in uid: a login greeting, that user's
' stored customer details, and a list of their savings accounts. Each one filters the in-memory
' customer table dsTBLNasabah on TelegramID and then replies through sendMessage with a reply
' keyboard. Found fields are copied into module-level variables such as IDLogin and NamaLogin. A
' user with no matching row gets the registration prompt with RKM_Register.
Imports Telegram.Bot
Imports Telegram.Bot.Exceptions
Imports Telegram.Bot.Types
Imports Telegram.Bot.Types.Enums
Imports Telegram.Bot.Types.ReplyMarkups
Imports Telegram.Bot.Args
Imports System.Data.OleDb

Partial Module Telegrams


    Private Async Function LOGIN() As Task
        Dim sCek As String = "TelegramID='" & uid & "'"
        ' The rows are sorted by No_ID ascending, and CurrentRows leaves deleted rows out of the
        ' view.
        dvTBLNasabah = New DataView(dsTBLNasabah.Tables(0), sCek, "No_ID ASC", DataViewRowState.CurrentRows)
        If dvTBLNasabah.Count > 0 Then
            ' Each pass overwrites the shared login fields, so if several rows share this
            ' TelegramID, the one with the highest No_ID is what remains.
            For Each foundRow As DataRowView In dvTBLNasabah
                Dim row As DataRow = foundRow.Row
                IDLogin = row("No_ID")
                NamaLogin = row("Nama_Nasabah")
                AlamatLogin = row("Alamat")
                IdentitasLogin = row("No_Identitas")
                PhoneLogin = row("Telephone")
                SexLogin = row("Sex")
                ' Turns the stored sex into a form of address: Pria becomes Bapak, Wanita becomes
                ' Ibu, and any other value, including an empty one, becomes Bapak/Ibu.
                If SexLogin = "Pria" Then
                    SexLogin = "Bapak"
                ElseIf SexLogin = "Wanita" Then
                    SexLogin = "Ibu"
                Else
                    SexLogin = "Bapak/Ibu"
                End If
            Next

            ' The greeting is kept in the module-level Wellcome field and includes the Dalsatro
            ' application setting.
            Wellcome = "Selamat Datang" & vbCrLf & " " & SexLogin & " " & NamaLogin & vbCrLf & " Saya adalah Robot" & vbCrLf & " " & My.Settings.Dalsatro & vbCrLf & " Apa yang bisa saya bantu?"
            Await sendMessage(uid, "``` " & Wellcome & "```", RKM_Default)
        Else
            Await sendMessage(uid, "Oops, Anda belum Terdaftar." & vbCrLf & "Silahkan Mendaftar Terlebih Dahulu", RKM_Register)
        End If

    End Function

    Private Async Function My_Info() As Task
        Dim sCek As String = "TelegramID='" & uid & "'"
        dvTBLNasabah = New DataView(dsTBLNasabah.Tables(0), sCek, "No_ID ASC", DataViewRowState.CurrentRows)
        If dvTBLNasabah.Count > 0 Then
            For Each foundRow As DataRowView In dvTBLNasabah
                Dim row As DataRow = foundRow.Row
                ' Sex is not read here, so SexLogin keeps whatever value an earlier LOGIN left in
                ' it.
                IDLogin = row("No_ID")
                NamaLogin = row("Nama_Nasabah")
                AlamatLogin = row("Alamat")
                IdentitasLogin = row("No_Identitas")
                PhoneLogin = row("Telephone")
            Next


            Dim InfoNasabah As String = vbCrLf & "INFO SAYA" & vbCrLf &
                                    "ID Nasabah    : " & IDLogin & vbCrLf &
                                    "Nama          : " & NamaLogin & vbCrLf &
                                    "Alamat        : " & AlamatLogin & vbCrLf &
                                    "No. Identitas : " & IdentitasLogin & vbCrLf &
                                    "Phone         : " & PhoneLogin & ""
            Await sendMessage(uid, "``` " & InfoNasabah & "```", RKM_Default)
        Else
            Await sendMessage(uid, "Oops, Anda belum Terdaftar." & vbCrLf & "Silahkan Mendaftar Terlebih Dahulu", RKM_Register)
        End If
    End Function

    Private Async Function CEK_Saldo_Tabungan() As Task
        Dim sCek As String = "TelegramID='" & uid & "'"
        dvTBLNasabah = New DataView(dsTBLNasabah.Tables(0), sCek, "No_ID ASC", DataViewRowState.CurrentRows)
        If dvTBLNasabah.Count > 0 Then
            ' Only the first column of the lowest-sorted customer row is used as the key, unlike
            ' LOGIN and My_Info, which keep the last row.
            Dim sIDNasabah As String = "No_ID='" & dvTBLNasabah.Item(0).Row(0).ToString & "'"
            dvTBS_Nasabah = New DataView(dsTBS_Nasabah.Tables(0), sIDNasabah, "No_Rek ASC", DataViewRowState.CurrentRows)
            If dvTBS_Nasabah.Count > 0 Then
                ' Each account is sent as a separate message, in No_Rek order.
                For Each foundRow As DataRowView In dvTBS_Nasabah
                    Dim row2 As DataRow = foundRow.Row
                    ' Saldo is grouped with no decimals, so 1234567 shows as 1,234,567 under a
                    ' culture that uses commas for grouping.
                    Await sendMessage(uid, "``` Rekening   : " & row2("No_Rek") & " " & vbCrLf & " Nama       : " & row2("Nama_Nasabah") & "" & vbCrLf & " Jenis      : " & row2("Jenis") & "" & vbCrLf & " Suku Bunga : " & Format(row2("Suku_Bunga"), "###,##0.#0") & "%" & vbCrLf & " Saldo      : " & Format(row2("Saldo"), "###,##0") & "```", RKM_Simpanan)
                Next
            Else
                ' This reply only goes to a registered customer who has no savings rows, so it
                ' uses the default keyboard rather than the registration one.
                Await sendMessage(uid, "Oops, Anda belum mempunyai Rekening Tabungan", RKM_Default)
            End If
        Else
            Await sendMessage(uid, "Oops, Anda belum Terdaftar." & vbCrLf & "Silahkan Mendaftar Terlebih Dahulu", RKM_Register)
        End If
    End Function


End Module
