' Runs a Telegram bot that sells prepaid items, paid from a savings account, and keeps each
' purchase in the database. InitBot creates the client, attaches the event handlers, starts
' polling and builds the reply keyboards. A purchase is drafted as one Telegram_Prepaid row per
' UID with Status 0. Save_PulsaOP creates the row, the other Save_ methods fill it step by step,
' CEK_Steps reads it back, and Save_Status or DELETE_UsucessTrx ends it. Topup signs and posts an
' XML request and hands the reply to GET_Result. Savings postings need GET_NUM, then INS_NUM, then
' UPDATE_TBS_Transaksi, because all three share the number held in TBSTrx.
Imports Telegram.Bot
Imports Telegram.Bot.Types.Enums
Imports Telegram.Bot.Args
Imports MetroFramework
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Security.Cryptography
Imports System.Text
Imports System.IO
Imports System.Xml
Imports System.Net
Imports System.Net.Http

Partial Module Telegrams
    ''' <summary>
    ''' Built from the executable's folder, so the log sits next to the program. Logging appends to
    ''' it.
    ''' </summary>
    Private LogFile As String = Application.StartupPath & "\ErrorLog.txt"
    ''' <summary>
    ''' Stays Nothing until InitBot succeeds.
    ''' </summary>
    Private BOT As TelegramBotClient
    Private uid As String
    Private msg As String
    Private msgid As Integer
    Private Wellcome As String
    Private signature As String
    ''' <summary>
    ''' Topup clears this at the start of each call and returns whatever it holds at the end.
    ''' </summary>
    Private Result As String
    Private InquiryResult As DataTable
    Private PaymentResponse As String
    ''' <summary>
    ''' Holds the parsed provider reply from the latest Topup. Topup resets it to Nothing before
    ''' each request.
    ''' </summary>
    Private doc As XmlDocument
    Private dtResponse As DataTable
    Private dtResponsePrepaid As DataTable
    Private CekCount As Integer
    Private SexLogin As String = ""
    Private IDLogin As String = ""
    Private NamaLogin As String = ""
    Private AlamatLogin As String = ""
    Private IdentitasLogin As String = ""
    Private PhoneLogin As String = ""
    Private RegisteringID As String = Nothing
    ''' <summary>
    ''' Built once when the module is initialised, so a later change to My.Settings.Dalsatro appears
    ''' only after a restart.
    ''' </summary>
    Private Expired_Message As String = "Oops.. Terjadi Kesalahan pada server" & vbNewLine & "Silahkan hubungi" & vbNewLine & My.Settings.Dalsatro & vbNewLine & "untuk info lebih lanjut"
    ''' <summary>
    ''' SAVE_Trx writes status, message, sn, balance and tr_id from these shared fields rather than
    ''' from parameters, so they must be filled before it is called. INSERT_Transaksi also uses
    ''' tr_id as its No_Trx.
    ''' </summary>
    Private status As String = ""
    Private message As String = ""
    Private tr_id As String = ""
    Private balance As String = ""
    Private sn As String = ""
    Private sn2 As String = ""
    Private response_code As String = ""
    ''' <summary>
    ''' Written only by GET_NUM and read by INS_NUM and UPDATE_TBS_Transaksi. INSERT_Transaksi takes
    ''' a parameter of the same name, which hides this field inside that method.
    ''' </summary>
    Private TBSTrx As String
    ''' <summary>
    ''' Topup and Save_Nominal declare parameters with these names, so inside those methods the
    ''' parameters hide the fields.
    ''' </summary>
    Private Harga As Double
    Private HPP As Double
    ''' <summary>
    ''' Lets one update be handled at a time. The handlers keep the sender, the text and the price in
    ''' the fields above, and the client raises the next update while a handler awaits a send.
    ''' </summary>
    Private UpdateGate As New SemaphoreSlim(1, 1)
    ''' <summary>
    ''' These are public so that other code can attach them to replies. Their buttons are set only
    ''' in InitBot, so they are empty until it runs.
    ''' </summary>
    Public RKM_Default As New Telegram.Bot.Types.ReplyMarkups.ReplyKeyboardMarkup
    Public RKM_Simpanan As New Telegram.Bot.Types.ReplyMarkups.ReplyKeyboardMarkup
    Public RKM_Pinjaman As New Telegram.Bot.Types.ReplyMarkups.ReplyKeyboardMarkup
    Public RKM_Register As New Telegram.Bot.Types.ReplyMarkups.ReplyKeyboardMarkup
    Public RKM_YesNo As New Telegram.Bot.Types.ReplyMarkups.ReplyKeyboardMarkup
    Public RKM_ECommerce As New Telegram.Bot.Types.ReplyMarkups.ReplyKeyboardMarkup
    Public IRKM_ECommerce As Telegram.Bot.Types.ReplyMarkups.InlineKeyboardMarkup


    Public Sub InitBot()
        Try
            ' Replaces the enabled protocols for the whole process with TLS 1.2 alone, which also
            ' covers the HttpWebRequest that Topup makes.
            ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            Dim Token As String = My.Settings.TelegramToken
            BOT = New Telegram.Bot.TelegramBotClient(Token)
            ' Handlers are attached before StartReceiving, so the first polled updates already
            ' reach them.
            AddHandler BOT.OnUpdate, AddressOf OnUpdate
            AddHandler BOT.OnMessage, AddressOf OnMessageReceived
            AddHandler BOT.OnMessageEdited, AddressOf OnMessageEdited
            AddHandler BOT.OnCallbackQuery, AddressOf OnCallbackQuery
            AddHandler BOT.OnInlineQuery, AddressOf BotOnInlineQueryReceived
            AddHandler BOT.OnInlineResultChosen, AddressOf BotOnChosenInlineResultReceived
            AddHandler BOT.OnReceiveError, AddressOf BotOnReceiveError
            ' Polling starts only when the client is not already receiving.
            If BOT.IsReceiving = False Then BOT.StartReceiving()
            Logging(Now.ToString & ": Bot Started")
        Catch ex As Exception
            ' The message box is modal and blocks this thread until it is closed. The keyboard
            ' setup below still runs afterwards.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Logging(Now.ToString & ": " & ex.Message.ToString)
        End Try

        ' Each inner array is one keyboard row, so every button here sits on its own line.
        RKM_Default.Keyboard = New Telegram.Bot.Types.ReplyMarkups.KeyboardButton()() _
        {
            New Telegram.Bot.Types.ReplyMarkups.KeyboardButton() _
            {
                "E-COMMERCE"
            },
            New Telegram.Bot.Types.ReplyMarkups.KeyboardButton() _
            {
                "SIMPANAN"
            },
            New Telegram.Bot.Types.ReplyMarkups.KeyboardButton() _
            {
                "PINJAMAN"
            },
            New Telegram.Bot.Types.ReplyMarkups.KeyboardButton() _
            {
                "INFO SAYA"
            },
            New Telegram.Bot.Types.ReplyMarkups.KeyboardButton() _
            {
                "RESTART"
            }
        }

        RKM_Simpanan.Keyboard = New Telegram.Bot.Types.ReplyMarkups.KeyboardButton()() _
        {
            New Telegram.Bot.Types.ReplyMarkups.KeyboardButton() _
            {
                "SALDO TABUNGAN"
            },
            New Telegram.Bot.Types.ReplyMarkups.KeyboardButton() _
            {
                "MUTASI TABUNGAN"
            },
            New Telegram.Bot.Types.ReplyMarkups.KeyboardButton() _
            {
                "MUTASI BULAN LALU"
            },
            New Telegram.Bot.Types.ReplyMarkups.KeyboardButton() _
            {
                "KEMBALI"
            }
        }

        RKM_Pinjaman.Keyboard = New Telegram.Bot.Types.ReplyMarkups.KeyboardButton()() _
        {
            New Telegram.Bot.Types.ReplyMarkups.KeyboardButton() _
            {
                "SALDO PINJAMAN"
            },
            New Telegram.Bot.Types.ReplyMarkups.KeyboardButton() _
            {
                "MUTASI PINJAMAN"
            },
            New Telegram.Bot.Types.ReplyMarkups.KeyboardButton() _
            {
                "TAGIHAN"
            },
            New Telegram.Bot.Types.ReplyMarkups.KeyboardButton() _
            {
                "KEMBALI"
            }
        }

        RKM_Register.Keyboard = New Telegram.Bot.Types.ReplyMarkups.KeyboardButton()() _
        {
            New Telegram.Bot.Types.ReplyMarkups.KeyboardButton() _
            {
                "LOGIN"
            },
            New Telegram.Bot.Types.ReplyMarkups.KeyboardButton() _
            {
                "DAFTAR"
            }
        }

        RKM_ECommerce.Keyboard = New Telegram.Bot.Types.ReplyMarkups.KeyboardButton()() _
        {
            New Telegram.Bot.Types.ReplyMarkups.KeyboardButton() _
            {
                "BELI"
            },
            New Telegram.Bot.Types.ReplyMarkups.KeyboardButton() _
            {
                "BAYAR"
            },
            New Telegram.Bot.Types.ReplyMarkups.KeyboardButton() _
            {
                "KEMBALI"
            }
        }

        ' Two rows: BELI and BAYAR side by side, then KEMBALI alone.
        IRKM_ECommerce = New Telegram.Bot.Types.ReplyMarkups.InlineKeyboardButton()() _
        {
            New Telegram.Bot.Types.ReplyMarkups.InlineKeyboardButton() _
            {
                "BELI",
                "BAYAR"
            },
            New Telegram.Bot.Types.ReplyMarkups.InlineKeyboardButton() _
            {
                "KEMBALI"
            }
        }


        ' Lets Telegram clients shrink each keyboard to fit its buttons instead of showing it at
        ' full height.
        RKM_Default.ResizeKeyboard = True
        RKM_Simpanan.ResizeKeyboard = True
        RKM_Pinjaman.ResizeKeyboard = True
        RKM_Register.ResizeKeyboard = True
        RKM_ECommerce.ResizeKeyboard = True
    End Sub

    Private Sub BotOnReceiveError(sender As Object, e As ReceiveErrorEventArgs)
        ' Only the fact of the error is written; details from the event arguments are not logged.
        Logging(Now.ToString & ": " & "BotOnReceiveError")
    End Sub

    Private Sub BotOnChosenInlineResultReceived(sender As Object, e As ChosenInlineResultEventArgs)

    End Sub

    Private Sub BotOnInlineQueryReceived(sender As Object, e As InlineQueryEventArgs)

    End Sub

    Private Sub OnMessageEdited(sender As Object, e As MessageEventArgs)

    End Sub

    Private Sub OnUpdate(sender As Object, e As UpdateEventArgs)

    End Sub

    ''' <summary>
    ''' If the write itself fails, the error goes to a message box and not back into the log, so a
    ''' broken log path cannot call Logging again and again.
    ''' </summary>
    Public Sub Logging(ByVal Text As String)
        Try
            File.AppendAllText(LogFile, Text & Environment.NewLine)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one button per row. Text comes from stringArray and callback data from stringArray2
    ''' at the same index, so stringArray2 needs at least as many entries. For example, {"A","B"}
    ''' and {"a","b"} give [[A→a],[B→b]]. An empty stringArray returns an empty array of rows.
    ''' </summary>
    Private Function GetInlineKeyboard(stringArray As String(), stringArray2 As String()) As Telegram.Bot.Types.ReplyMarkups.InlineKeyboardButton()()
        Dim jumlahbaris As Integer
        Dim buttons As Telegram.Bot.Types.ReplyMarkups.InlineKeyboardButton() = New Telegram.Bot.Types.ReplyMarkups.InlineKeyboardButton(stringArray.Length - 1) {}
        Dim rows As Telegram.Bot.Types.ReplyMarkups.InlineKeyboardButton()() = New Telegram.Bot.Types.ReplyMarkups.InlineKeyboardButton(stringArray.Length - 1)() {}
        For hh As Integer = 0 To stringArray.Length - 1
            buttons(hh) = New Telegram.Bot.Types.ReplyMarkups.InlineKeyboardButton With {.Text = stringArray(hh), .CallbackData = stringArray2(hh)}
        Next hh
        ' Each pass moves the first remaining button into the next row: Take(1) copies it and
        ' Skip(1) drops it from the pool.
        For gg As Integer = 1 To stringArray.Length
            rows(gg - 1) = buttons.Take(1).ToArray
            buttons = buttons.Skip(1).ToArray
        Next gg
        Return rows
    End Function
    ''' <summary>
    ''' Removes every open draft (Status 0) for the user so that a new purchase starts from nothing.
    ''' Closed rows are left alone.
    ''' </summary>
    Private Sub DELETE_UsucessTrx(ByVal UID As String)
        Dim Cmd As New SqlCommand
        With Cmd
            .Connection = SQL_Conn.Open
            .CommandText = "DELETE FROM Telegram_Prepaid WHERE UID=@UID AND Status=0"
            .Parameters.AddWithValue("@UID", UID)
            .ExecuteNonQuery()
        End With
    End Sub
    ''' <summary>
    ''' Starts a draft with Status 0. Tanggal is stored as the text of the current time. The later
    ''' Save_ updates match only open rows, so this must run first; otherwise they change zero rows
    ''' and raise no error.
    ''' </summary>
    Private Sub Save_PulsaOP(ByVal UID As String, ByVal PulsaOP As String, ByVal Steps As String)
        Dim Cmd As New SqlCommand
        With Cmd
            .Connection = SQL_Conn.Open
            .CommandText = "INSERT INTO Telegram_Prepaid (Tanggal,UID,PulsaOP,Status,Steps) VALUES (@Tanggal,@UID,@PulsaOP,0,@Steps)"
            .Parameters.AddWithValue("@Tanggal", CStr(Now))
            .Parameters.AddWithValue("@UID", UID)
            .Parameters.AddWithValue("@PulsaOP", PulsaOP)
            .Parameters.AddWithValue("@Steps", Steps)
            .ExecuteNonQuery()
        End With
    End Sub
    ''' <summary>
    ''' Updates every open row for the UID. Harga is stored as a number, while HPP is converted to
    ''' text first.
    ''' </summary>
    Private Sub Save_Nominal(ByVal UID As String, ByVal Nominal As String, ByVal Harga As Double, ByVal Steps As String, HPP As Double)
        Dim Cmd As New SqlCommand
        With Cmd
            .Connection = SQL_Conn.Open
            .CommandText = "UPDATE Telegram_Prepaid SET Nominal=@Nominal,Harga=@Harga,Steps=@Steps,HPP=@HPP WHERE UID=@UID AND Status=0 "
            .Parameters.AddWithValue("@Nominal", Nominal)
            .Parameters.AddWithValue("@Harga", Harga)
            .Parameters.AddWithValue("@Steps", Steps)
            .Parameters.AddWithValue("@HPP", CStr(HPP))
            .Parameters.AddWithValue("@UID", UID)
            .ExecuteNonQuery()
        End With
    End Sub
    ''' <summary>
    ''' Stores the chosen savings account and its balance on the open draft. Topup later receives
    ''' both values.
    ''' </summary>
    Private Sub Save_TBSRek(ByVal UID As String, ByVal TBS_Rek As String, ByVal Steps As String, ByVal Saldo As Double)
        Dim Cmd As New SqlCommand
        With Cmd
            .Connection = SQL_Conn.Open
            .CommandText = "UPDATE Telegram_Prepaid SET TBS_Rek=@TBS_Rek,Steps=@Steps,SaldoTBS=@SaldoTBS WHERE UID=@UID AND Status=0 "
            .Parameters.AddWithValue("@TBS_Rek", TBS_Rek)
            .Parameters.AddWithValue("@Steps", Steps)
            .Parameters.AddWithValue("@SaldoTBS", Saldo)
            .Parameters.AddWithValue("@UID", UID)
            .ExecuteNonQuery()
        End With
    End Sub
    ''' <summary>
    ''' Stores the customer number and the product code on the open draft. Topup later sends these
    ''' as hp and pulsa_code.
    ''' </summary>
    Private Sub Save_IDPel(ByVal UID As String, ByVal IDPEL As String, ByVal Steps As String, ByVal Kode As String)
        Dim Cmd As New SqlCommand
        With Cmd
            .Connection = SQL_Conn.Open
            .CommandText = "UPDATE Telegram_Prepaid SET IDPEL=@IDPEL,Kode=@Kode,Steps=@Steps WHERE UID=@UID AND Status=0 "
            .Parameters.AddWithValue("@IDPEL", IDPEL)
            .Parameters.AddWithValue("@Kode", Kode)
            .Parameters.AddWithValue("@Steps", Steps)
            .Parameters.AddWithValue("@UID", UID)
            .ExecuteNonQuery()
        End With
    End Sub
    ''' <summary>
    ''' Closes the draft. Once Status is 1, CEK_Steps, the Save_ updates and DELETE_UsucessTrx no
    ''' longer match it.
    ''' </summary>
    Private Sub Save_Status(ByVal UID As String)
        Dim Cmd As New SqlCommand
        With Cmd
            .Connection = SQL_Conn.Open
            .CommandText = "UPDATE Telegram_Prepaid SET Status=1 WHERE UID=@UID AND Status=0 "
            .Parameters.AddWithValue("@UID", UID)
            .ExecuteNonQuery()
        End With
    End Sub
    ''' <summary>
    ''' Has no return type, so it returns Object. "Steps" gives the Steps column. "All" gives nine
    ''' columns joined by '#' in a fixed order: Steps, PulsaOP, Nominal, IDPEL, Harga, TBS_Rek,
    ''' Tanggal, HPP, SaldoTBS. Callers split the text by that position. Only the first open row is
    ''' read.
    ''' </summary>
    Private Function CEK_Steps(ByVal UID As String, ByVal ValuetoRead As String)
        Dim Steps As SqlCommand = New SqlCommand
        With Steps
            .Connection = SQL_Conn.Open
            .CommandText = "SELECT * FROM Telegram_Prepaid WHERE UID=@UID AND Status=0"
            .Parameters.AddWithValue("@UID", UID)
        End With
        Using baca As SqlDataReader = Steps.ExecuteReader
        ' With no open row, the loop body never runs and the function returns Nothing, not "". Any
        ' ValuetoRead other than the two handled values also ends with Nothing.
        While baca.Read
            If baca.HasRows Then
                If ValuetoRead = "Steps" Then
                    Return baca.Item("Steps")
                ElseIf ValuetoRead = "All" Then
                    Return baca.Item("Steps") & "#" & baca.Item("PulsaOP") & "#" & baca.Item("Nominal") & "#" & baca.Item("IDPEL") & "#" & baca.Item("Harga") & "#" & baca.Item("TBS_Rek") & "#" & baca.Item("Tanggal") & "#" & baca.Item("HPP") & "#" & baca.Item("SaldoTBS")
                End If
            Else
                Return ""
            End If
        End While
        baca.Close()
        End Using
    End Function
    ''' <summary>
    ''' Gives the lowercase hex form of the MD5 of the UTF-8 input, always 32 characters long.
    ''' </summary>
    Private Function GetMd5Hash(md5Hash As MD5, input As String) As String
        ' Convert the input string to a byte array and compute the hash.
        Dim data As Byte() = md5Hash.ComputeHash(Encoding.UTF8.GetBytes(input))

        ' Create a new Stringbuilder to collect the bytes
        ' and create a string.
        Dim sBuilder As New StringBuilder()

        ' Loop through each byte of the hashed data 
        ' and format each one as a hexadecimal string.
        For i As Integer = 0 To data.Length - 1
            ' "x2" writes lowercase, zero-padded hex, so byte 10 becomes "0a" rather than "a".
            sBuilder.Append(data(i).ToString("x2"))
        Next i

        ' Return the hexadecimal string.
        Return sBuilder.ToString()
    End Function

    ''' <summary>
    ''' The request is signed with the MD5 of username, pass and ref_id joined with no separator.
    ''' After a reply is parsed into doc, the draft values are passed to GET_Result. The returned
    ''' text is whatever is left in the shared Result field.
    ''' </summary>
    Private Async Function Topup(ByVal ref_id As String, Number As String, Kode As String, PulsaOP As String, Harga As Double, HPP As Double, TBSRek As String, Saldo As Double) As Task(Of String)
        Using md5Hash As MD5 = MD5.Create()
            signature = GetMd5Hash(md5Hash, (username + pass + ref_id))
        End Using
        ' The XML body is built by joining strings, so the values go into the elements exactly as
        ' given.
        Dim Req As String = "<?xml version=" & ControlChars.Quote & "1.0" & ControlChars.Quote & "?>" & vbNewLine &
                                 "<mp>" & vbNewLine &
                                 "<commands>topup</commands>" & vbNewLine &
                                 "<username>" & username & "</username>" & vbNewLine &
                                 "<ref_id>" & ref_id & "</ref_id>" & vbNewLine &
                                 "<hp>" & Number & "</hp>" & vbNewLine &
                                 "<pulsa_code>" & Kode & "</pulsa_code>" & vbNewLine &
                                  "<sign>" & signature & "</sign>" & vbNewLine &
                                 "</mp>"
        Try
            doc = Nothing
            Result = Nothing
            Dim reqPMethod As HttpWebRequest = DirectCast(WebRequest.Create(URL), HttpWebRequest)
            Dim stringPostData As String = Req
            ' ASCII encoding turns any non-ASCII character into '?'. ContentLength is taken from
            ' the byte count, so it matches what is written.
            Dim bytePostData As Byte() = Encoding.ASCII.GetBytes(stringPostData)
            With reqPMethod
                .Method = "POST"
                .ContentType = "application/xml"
                .ContentLength = bytePostData.Length
                ' 30 000 ms, so a provider that does not answer within 30 seconds throws, and the
                ' call ends in the Catch below.
                .Timeout = 30000
            End With
            Using dataStream As Stream = reqPMethod.GetRequestStream()
                dataStream.Write(bytePostData, 0, bytePostData.Length)
            End Using
            Using responsePM As HttpWebResponse = DirectCast(reqPMethod.GetResponse(), HttpWebResponse)
            ' doc is replaced only after a response arrives. An exception before this point leaves
            ' doc as Nothing, which ends in KONEKSI ERROR.
            doc = New XmlDocument()
            Dim reader As XmlTextReader = Nothing
            reader = New XmlTextReader(responsePM.GetResponseStream())
            doc.Load(reader)
            End Using
            ' Runs only after the reply is loaded into doc.
            Await GET_Result("Topup", ref_id, PulsaOP, Number, Harga, HPP, Kode, TBSRek, Saldo)
        Catch ex As Exception
            Try
                ' An error thrown by GET_Result, after doc is loaded, returns the reply's combined
                ' text. If doc.Load itself fails, doc is a new empty document, so Result becomes
                ' "" rather than KONEKSI ERROR.
                Result = doc.InnerText.ToString
            Catch
                Result = "KONEKSI ERROR"
            End Try
        End Try
        Return Result
    End Function
    Private Sub SAVE_Trx(ByVal SaveTipe As String, ByVal ReffID As String, ByVal Number As String, ByVal Kode As String)
        Dim Cmd As New SqlCommand
        With Cmd
            .Connection = SQL_Conn.Open
            .Parameters.AddWithValue("@Ref_ID", ReffID)
            .Parameters.AddWithValue("@Tujuan", Number)
            .Parameters.AddWithValue("@Code", Kode)
            .Parameters.AddWithValue("@Status", status)
            .Parameters.AddWithValue("@Message", message)
            .Parameters.AddWithValue("@SN", sn)
            .Parameters.AddWithValue("@Balance", balance)
            .Parameters.AddWithValue("@tr_id", tr_id)
            .Parameters.AddWithValue("@Tgl_Trx", Date.Today.Date)
            .Parameters.AddWithValue("@Pay_Tipe", "Prepaid")
            If SaveTipe = "SAVE" Then
                .CommandText = "INSERT INTO MoPulPrepaid (Ref_ID,Tujuan,Code,Status,Message,SN,Balance,tr_id,Tgl_Trx,Pay_Tipe) Values (@Ref_ID,@Tujuan,@Code,@Status,@Message,@SN,@Balance,@tr_id,@Tgl_Trx,@Pay_Tipe)"
            Else
                .CommandText = "UPDATE MoPulPrepaid SET Tujuan=@Tujuan,Code=@Code,Status=@Status,Message=@Message,SN=@SN,Balance=@Balance,tr_id=@tr_id WHERE Ref_ID=@Ref_ID"
            End If
            .ExecuteNonQuery()
        End With
    End Sub
    ''' <summary>
    ''' Tipe and CaraBayar are both fixed to "Tabungan", and the transaction number comes from the
    ''' shared tr_id field.
    ''' </summary>
    Public Sub INSERT_Transaksi(ByVal HPP As Double, ByVal Harga As Double, ByVal Laba As Double, ByVal Kode As String, ByVal TBSRek As String, TBSTrx As String)
        Try
            Dim CmdINS As New SqlCommand
            With CmdINS
                .Connection = SQL_Conn.Open
                .Parameters.AddWithValue("@No_Trx", tr_id)
                .Parameters.AddWithValue("@Tgl", Date.Today.Date)
                .Parameters.AddWithValue("@Tipe", "Tabungan")
                .Parameters.AddWithValue("@Kode", Kode)
                .Parameters.AddWithValue("@HPP", HPP)
                .Parameters.AddWithValue("@Harga", Harga)
                .Parameters.AddWithValue("@Laba", Laba)
                .Parameters.AddWithValue("@CaraBayar", "Tabungan")
                .Parameters.AddWithValue("@TBS_Rek", TBSRek)
                .Parameters.AddWithValue("@TBS_Trx", TBSTrx)
                ' The INSERT has no column list, so the ten values must follow the table's column
                ' order exactly.
                .CommandText = "INSERT INTO MoPul_Transaksi VALUES (@No_Trx,@Tgl,@Tipe,@Kode,@HPP,@Harga,@Laba,@CaraBayar,@TBS_Rek,@TBS_Trx)"
                .ExecuteNonQuery()
            End With
        Catch ex As Exception
            ' Errors are logged and not rethrown, so that the caller, GET_Result, still answers the
            ' user and closes the draft.
            Logging(Now.ToString & ": ERROR INSERT_Transaksi " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Finds the next savings transaction number for today. MAX compares strings, which matches
    ''' numeric order because every sequence is padded to the same width. With no number yet today,
    ''' the result is sequence 1, giving "TT" + yyMMdd + "00001".
    ''' </summary>
    Private Sub GET_NUM()
        Dim n As Integer
        Dim NomSTRING, NumberString As String
        Dim Cari As New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM TBS_Transaksi WHERE No_Trx LIKE @Prefix", SQL_Conn.Open)
        Cari.Parameters.AddWithValue("@Prefix", "TT" & Format(Today, "yyMMdd") & "%")
        Dim MaxID As Object = Cari.ExecuteScalar
        If MaxID Is System.DBNull.Value Then
            n = 1
            NumberString = CType(1, String).ToString
        Else
            ' Strips the 8-character "TT" + yyMMdd prefix. For example, a highest value ending in
            ' "00042" gives 42, which becomes 43 and then "…00043".
            n = MaxID.Remove(0, 8)
            n = n + 1
            NumberString = n.ToString
        End If
        ' Pads the sequence to five digits. A six-digit sequence matches no branch, NomSTRING
        ' stays Nothing and joins as empty text, so the number gets no padding.
        Dim a As Integer = NumberString.Length
        If a = 1 Then
            NomSTRING = "0000"
        ElseIf a = 2 Then
            NomSTRING = "000"
        ElseIf a = 3 Then
            NomSTRING = "00"
        ElseIf a = 4 Then
            NomSTRING = "0"
        ElseIf a = 5 Then
            NomSTRING = ""
        End If
        NumberString = "TT" & Format(Date.Today, "yyMMdd") & NomSTRING & n.ToString
        TBSTrx = NumberString
    End Sub
    ''' <summary>
    ''' Reserves the number from GET_NUM by inserting a row that holds only No_Trx and Kas_ID.
    ''' UPDATE_TBS_Transaksi fills in the rest. A failed insert, such as a duplicate number, is only
    ''' logged.
    ''' </summary>
    Public Sub INS_NUM()
        Dim CmdINS As New SqlCommand
        With CmdINS
            .Connection = SQL_Conn.Open
            .CommandText = "Insert Into TBS_Transaksi (No_Trx,Kas_ID) VALUES(@No_Trx,@Kas_ID)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", TBSTrx)
            .Parameters.AddWithValue("@Kas_ID", Kas)
            Try
                .ExecuteNonQuery()
            Catch ex As Exception
                Logging(Now.ToString & ": ERROR INS_NUM " & ex.Message)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Completes the row reserved by INS_NUM. Harga is booked as the debit, the credit is 0, and
    ''' Saldo is taken as given. If no row with TBSTrx exists, zero rows change.
    ''' </summary>
    Public Sub UPDATE_TBS_Transaksi(TBSRek As String, Harga As Double, Saldo As Double)
        Dim Cmd As New SqlCommand
        With Cmd
            .Connection = SQL_Conn.Open
            .Parameters.AddWithValue("@No_Trx", TBSTrx)
            .Parameters.AddWithValue("@No_Rek", TBSRek)
            .Parameters.AddWithValue("@Tgl_Trx", Date.Today.Date)
            .Parameters.AddWithValue("@Kode_Trx", "5001")
            .Parameters.AddWithValue("@Debet", Harga)
            .Parameters.AddWithValue("@Kredit", 0)
            .Parameters.AddWithValue("@Saldo", Saldo)
            .Parameters.AddWithValue("@Keterangan", "Telegram E-Comerce")
            .Parameters.AddWithValue("@Jurnal_ID", "Auto")
            .Parameters.AddWithValue("@User_ID", "Self")
            .CommandText = "UPDATE TBS_Transaksi SET No_Trx=@No_Trx,No_Rek=@No_Rek,Tgl_Trx=@Tgl_Trx,Kode_Trx=@Kode_trx,Debet=@Debet,Kredit=@Kredit,Saldo=@Saldo,Keterangan=@Keterangan,Jurnal_ID=@Jurnal_ID,User_ID=@User_ID WHERE No_Trx=@No_Trx"
        End With
        ' Failures are logged and not rethrown, as in INSERT_Transaksi.
        Try
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            Logging(Now.ToString & ": ERROR Update Transaksi " & ex.Message)
        End Try
    End Sub

End Module
