Imports Telegram.Bot
Imports Telegram.Bot.Args
Imports Telegram.Bot.Types
Imports Telegram.Bot.Types.ReplyMarkups
Imports Telegram.Bot.Types.InputFiles
Imports System.Data.SqlClient

Partial Module Telegrams

#Region "Sender"
  ''' <summary>
  ''' Sends text with Markdown parsing and a reply keyboard. Send errors are only logged, so callers
  ''' always carry on.
  ''' </summary>
  Async Function sendMessage(ByVal destID As String, ByVal Text As String, ByVal RKM As ReplyKeyboardMarkup) As Task
    Try
      Await BOT.SendTextMessageAsync(chatId:=destID, text:=Text, parseMode:=Telegram.Bot.Types.Enums.ParseMode.Markdown, replyMarkup:=RKM)
    Catch ex As Exception
      Logging(Now.ToString & ": ERROR Send " & ex.Message)
    End Try
  End Function

  ''' <summary>
  ''' Same as sendMessage, but wraps the text in a code block and takes an inline keyboard.
  ''' </summary>
  Async Function sendInlineMessage(ByVal destID As String, ByVal Text As String, ByVal RKM As Telegram.Bot.Types.ReplyMarkups.InlineKeyboardMarkup) As Task
    Try
      Await BOT.SendTextMessageAsync(chatId:=destID, text:="``` " & Text & "```", parseMode:=Telegram.Bot.Types.Enums.ParseMode.Markdown, replyMarkup:=RKM)
    Catch ex As Exception
      Logging(Now.ToString & ": ERROR Send " & ex.Message)
    End Try
  End Function

#End Region
  ''' <summary>
  ''' Advances the purchase flow one step per button press, keyed on the step stored for this user.
  ''' </summary>
  Private Async Sub OnCallbackQuery(sender As Object, e As CallbackQueryEventArgs)
    Dim Steps As String = ""
    ' uid, msg, msgid and Harga are shared module state. The gate lets one handler run at a time,
    ' and Finally releases it even when a step throws.
    Await UpdateGate.WaitAsync()
    Try
      uid = e.CallbackQuery.From.Id.ToString
      msg = e.CallbackQuery.Data.ToString
      msgid = e.CallbackQuery.Message.MessageId
      ' The accounts offered for a purchase show their balances as they stand now.
      Load_TBLNasabah()
      Load_TBS_Nasabah()
      Dim InlineID As Integer = e.CallbackQuery.InlineMessageId

      ' In Visual Basic, comparing a String to Nothing treats an empty string as Nothing, so empty
      ' values stop here too.
      If uid <> Nothing And msg <> Nothing Then
        Try
          ' Errors while answering the query or deleting the old keyboard message are ignored, and
          ' the flow continues.
          Await (BOT.AnswerCallbackQueryAsync(e.CallbackQuery.Id, text:="Meminta Data....", showAlert:=False))
          Await BOT.DeleteMessageAsync(chatId:=uid, messageId:=msgid)
        Catch ex As Exception

        End Try

        ' BELI drops any unfinished transaction and starts again at the operator choice. BAYAR and
        ' KEMBALI do nothing.
        If msg = "BELI" Then
          DELETE_UsucessTrx(uid)
          Await PREPAID(uid, "Silahkan Pilih Operator")
        ElseIf msg = "BAYAR" Then
        ElseIf msg = "KEMBALI" Then
        Else
          Steps = CEK_Steps(uid, "Steps")
          If Steps = "" Then
            Save_PulsaOP(uid, msg, "Request Nominal")
            Await PilihNominal(uid, "Pilih Nominal :", msg)
          ElseIf Steps = "Request Nominal" Then
            ' "10000#11500#11000" gives Nominal 10000, Harga 11500 and HPP 11000.
            Dim Data() As String = msg.Split("#")
            Dim Nominal As String = Data(0)
            Harga = Data(1).Replace("Rp.", "")
            HPP = Data(2)
            Save_Nominal(uid, Nominal, Harga, "Request TBS_Rek", HPP)
            Await PilihTBS(uid, "Pilih Rekening :")
          ElseIf Steps = "Request TBS_Rek" Then
            Dim Data() As String = msg.Split("#")
            Dim TBS As String = Data(0)
            Dim Saldo As Double = Data(1).Replace("Saldo : ", "")
            ' The price is read back from this user's draft: Harga holds the nominal last picked
            ' in any chat, and nothing after a restart.
            Harga = CEK_Steps(uid, "All").Split("#")(4)
            ' The test is strict, so a balance equal to the price is refused. The balance left
            ' after purchase is saved: 100000 - 11500 = 88500.
            If Saldo > Harga Then
              Save_TBSRek(uid, TBS, "Request IDPEL", Saldo - Harga)
              Await sendMessage(uid, "Masukan No. HP/ID Pelanggan :", RKM_Default)
            Else
              Await sendMessage(uid, "Saldo Tidak Cukup", RKM_Default)
            End If
          End If
        End If
      End If
    Finally
      UpdateGate.Release()
    End Try
  End Sub

#Region "TEMPLATE"
  ''' <summary>
  ''' Column 0 of each price-list row serves as both label and data. That value returns as msg with
  ''' an empty step and is saved as the operator.
  ''' </summary>
  Async Function PREPAID(ByVal destID As String, ByVal Text As String) As Task
    Dim Opt As New List(Of String)
    For Each Down As DataRow In dtMopul_Pricelist.Rows
      Opt.Add(Down.Item(0).ToString)
    Next
    Dim RKM As Telegram.Bot.Types.ReplyMarkups.InlineKeyboardMarkup = GetInlineKeyboard(Opt.ToArray, Opt.ToArray)
    Try
      Await BOT.SendTextMessageAsync(chatId:=destID, text:="``` " & Text & "```", parseMode:=Telegram.Bot.Types.Enums.ParseMode.Markdown, replyMarkup:=RKM)
    Catch ex As Exception
      Logging(Now.ToString & ": ERROR Send " & ex.Message)
    End Try
  End Function


#End Region
End Module
