' Stands in for the Telegram.Bot client library (its old event-based surface, v14-v15).
' Telegram's servers are not had here, so the client talks to a local source instead:
'  - incoming updates are read from files dropped in <output>\telegram-inbox (one update a line,
'    fields separated by TAB):
'        message<TAB>chatId<TAB>first name<TAB>text
'        callback<TAB>chatId<TAB>data[<TAB>message id]
'    (without a message id, a callback comes from the last message with an inline keyboard sent
'    to that chat); files are handled in name order and moved to telegram-inbox\done; files
'    ending in .tmp are left alone until renamed;
'  - tests can hand the same lines to TelegramBotClient.Deliver, in-process;
'  - everything the bot sends (messages with their keyboards, callback answers, deletions) is
'    appended to <output>\telegram-sent.txt and kept in TelegramBotClient.Sent.
' <output> is the folder named by the environment variable BACKEND_OUTPUT, or "Output" beside
' the program.
Imports System.IO
Imports System.Text
Imports System.Threading
Imports System.Threading.Tasks
Imports Telegram.Bot.Args
Imports Telegram.Bot.Types
Imports Telegram.Bot.Types.Enums
Imports Telegram.Bot.Types.ReplyMarkups

Namespace Telegram.Bot

    ''' <summary>One thing the bot sent: Kind is "message", "answer" or "delete".</summary>
    Public Class SentItem
        Public Property Kind As String
        Public Property ChatId As String
        Public Property MessageId As Integer
        Public Property Text As String
        ''' <summary>Reply keyboard rows, "[A] [B]" per row, rows joined by " / ".</summary>
        Public Property Keyboard As String
        ''' <summary>Inline keyboard rows, "[text => data]" per button, rows joined by " / ".</summary>
        Public Property InlineKeyboard As String

        Public Overrides Function ToString() As String
            Dim sb As New StringBuilder()
            sb.Append("=== ").Append(Now.ToString("yyyy-MM-dd HH:mm:ss")).Append(" ").Append(Kind.ToUpperInvariant())
            sb.Append(" chat=").Append(ChatId)
            If MessageId <> 0 Then sb.Append(" message=").Append(MessageId)
            sb.AppendLine()
            If Text IsNot Nothing Then sb.AppendLine(Text)
            If Keyboard IsNot Nothing Then sb.Append("keyboard: ").AppendLine(Keyboard)
            If InlineKeyboard IsNot Nothing Then sb.Append("inline keyboard: ").AppendLine(InlineKeyboard)
            Return sb.ToString()
        End Function
    End Class

    Public Class TelegramBotClient
        Private Shared ReadOnly Gate As New Object
        Private Shared ReadOnly Receivers As New List(Of TelegramBotClient)
        Private Shared ReadOnly Delivered As New Dictionary(Of String, HashSet(Of Integer))
        Private Shared ReadOnly LastInline As New Dictionary(Of String, Integer)
        Private Shared LastId As Integer
        Private Shared LastUpdateId As Integer
        Private Shared Poller As Thread

        ''' <summary>Everything sent by any client of this process, oldest first.</summary>
        Public Shared ReadOnly Sent As New List(Of SentItem)

        Private ReadOnly _token As String
        Private _receiving As Boolean

        Public Event OnUpdate As EventHandler(Of UpdateEventArgs)
        Public Event OnMessage As EventHandler(Of MessageEventArgs)
        Public Event OnMessageEdited As EventHandler(Of MessageEventArgs)
        Public Event OnCallbackQuery As EventHandler(Of CallbackQueryEventArgs)
        Public Event OnInlineQuery As EventHandler(Of InlineQueryEventArgs)
        Public Event OnInlineResultChosen As EventHandler(Of ChosenInlineResultEventArgs)
        Public Event OnReceiveError As EventHandler(Of ReceiveErrorEventArgs)

        Public Sub New(token As String)
            If token Is Nothing Then Throw New ArgumentNullException("token")
            _token = token
        End Sub

        Public Shared ReadOnly Property OutputFolder As String
            Get
                Dim env As String = Environment.GetEnvironmentVariable("BACKEND_OUTPUT")
                If Not String.IsNullOrEmpty(env) Then Return env
                Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Output")
            End Get
        End Property

        Public Shared ReadOnly Property InboxFolder As String
            Get
                Return Path.Combine(OutputFolder, "telegram-inbox")
            End Get
        End Property

        Public ReadOnly Property IsReceiving As Boolean
            Get
                Return _receiving
            End Get
        End Property

        ''' <summary>Starts taking updates from the inbox folder on a background thread.</summary>
        Public Sub StartReceiving()
            SyncLock Gate
                If _receiving Then Return
                _receiving = True
                Receivers.Add(Me)
                If Poller Is Nothing Then
                    Poller = New Thread(AddressOf Poll) With {.IsBackground = True, .Name = "telegram-inbox"}
                    Poller.Start()
                End If
            End SyncLock
        End Sub

        Public Function SendTextMessageAsync(chatId As ChatId, text As String, Optional parseMode As ParseMode = ParseMode.Default, Optional disableWebPagePreview As Boolean = False, Optional disableNotification As Boolean = False, Optional replyToMessageId As Integer = 0, Optional replyMarkup As IReplyMarkup = Nothing, Optional cancellationToken As CancellationToken = Nothing) As Task(Of Message)
            If chatId Is Nothing Then Throw New ArgumentNullException("chatId")
            If String.IsNullOrEmpty(text) Then Throw New ArgumentException("Bad Request: message text is empty", "text")
            ' parseMode, disableWebPagePreview, disableNotification and replyToMessageId are
            ' ignored in this stub. The real client passes them to Telegram, which formats the
            ' message and sets its reply accordingly.
            Dim item As New SentItem With {.Kind = "message", .ChatId = chatId.ToString(), .Text = text}
            If TypeOf replyMarkup Is ReplyKeyboardMarkup Then
                Dim rows = If(DirectCast(replyMarkup, ReplyKeyboardMarkup).Keyboard, New KeyboardButton()() {})
                item.Keyboard = String.Join(" / ", rows.Select(Function(r) String.Join(" ", r.Select(Function(b) "[" & b.Text & "]"))))
            ElseIf TypeOf replyMarkup Is InlineKeyboardMarkup Then
                Dim rows = If(DirectCast(replyMarkup, InlineKeyboardMarkup).InlineKeyboard, New InlineKeyboardButton()() {})
                item.InlineKeyboard = String.Join(" / ", rows.Select(Function(r) String.Join(" ", r.Select(Function(b) "[" & b.Text & " => " & b.CallbackData & "]"))))
            End If
            Dim m As Message
            SyncLock Gate
                LastId += 1
                item.MessageId = LastId
                If Not Delivered.ContainsKey(item.ChatId) Then Delivered(item.ChatId) = New HashSet(Of Integer)
                Delivered(item.ChatId).Add(LastId)
                If item.InlineKeyboard IsNot Nothing Then LastInline(item.ChatId) = LastId
                Record(item)
                ' The returned Message carries only MessageId and Text. The real client returns
                ' the full message from Telegram, including its Chat, Date and From.
                m = New Message With {.MessageId = LastId, .Text = text}
            End SyncLock
            Return Task.FromResult(m)
        End Function

        Public Function AnswerCallbackQueryAsync(callbackQueryId As String, Optional text As String = Nothing, Optional showAlert As Boolean = False, Optional url As String = Nothing, Optional cacheTime As Integer = 0, Optional cancellationToken As CancellationToken = Nothing) As Task
            SyncLock Gate
                ' This stub ignores url and cacheTime and checks the query id against no delivered
                ' callback. Telegram rejects query ids that are unknown or too old.
                Record(New SentItem With {.Kind = "answer", .ChatId = "callback " & callbackQueryId, .Text = text & If(showAlert, " (alert)", "")})
            End SyncLock
            Return Task.FromResult(True)
        End Function

        ''' <summary>Deletes a message the bot sent to that chat; any other id is refused, as
        ''' Telegram does.</summary>
        Public Function DeleteMessageAsync(chatId As ChatId, messageId As Integer, Optional cancellationToken As CancellationToken = Nothing) As Task
            SyncLock Gate
                Dim key As String = chatId.ToString()
                If Not Delivered.ContainsKey(key) OrElse Not Delivered(key).Remove(messageId) Then
                    ' The real client reports a refused request as ApiRequestException rather than
                    ' InvalidOperationException.
                    Throw New InvalidOperationException("Bad Request: message to delete not found")
                End If
                Record(New SentItem With {.Kind = "delete", .ChatId = key, .MessageId = messageId})
            End SyncLock
            Return Task.FromResult(True)
        End Function

        Private Shared Sub Record(item As SentItem)
            Sent.Add(item)
            Try
                Directory.CreateDirectory(OutputFolder)
                File.AppendAllText(Path.Combine(OutputFolder, "telegram-sent.txt"), item.ToString(), New UTF8Encoding(False))
            Catch ex As IOException
            End Try
        End Sub

        ''' <summary>Hands one update line (see the top of this file) to every receiving client, on
        ''' the calling thread. Returns False when the line is not an update.</summary>
        Public Shared Function Deliver(line As String) As Boolean
            Dim f As String() = line.TrimEnd(ControlChars.Cr, ControlChars.Lf).Split(ControlChars.Tab)
            If f.Length < 3 Then Return False
            Dim id As Integer
            If Not Integer.TryParse(f(1), id) Then Return False
            Dim u As New Update
            Dim targets As TelegramBotClient()
            SyncLock Gate
                LastUpdateId += 1
                u.Id = LastUpdateId
                Select Case f(0).ToLowerInvariant()
                    Case "message"
                        If f.Length < 4 Then Return False
                        LastId += 1
                        ' Messages built here carry From but no Chat or Date. Every message
                        ' Telegram delivers has its Chat set, so handlers reading the chat from
                        ' the message behave differently here.
                        u.Message = New Message With {.MessageId = LastId, .Text = String.Join(ControlChars.Tab, f.Skip(3)),
                            .From = New User With {.Id = id, .FirstName = f(2)}}
                    Case "callback"
                        Dim msgId As Integer = 0
                        If f.Length > 3 Then
                            Integer.TryParse(f(3), msgId)
                        ElseIf LastInline.ContainsKey(f(1)) Then
                            msgId = LastInline(f(1))
                        End If
                        ' The callback's message holds only a MessageId, with no Chat or text.
                        ' Telegram includes the whole message the inline keyboard belonged to.
                        u.CallbackQuery = New CallbackQuery With {.Id = "cb" & u.Id, .Data = f(2), .From = New User With {.Id = id},
                            .Message = New Message With {.MessageId = msgId}}
                    Case Else
                        Return False
                End Select
                targets = Receivers.ToArray()
            End SyncLock
            For Each c In targets
                c.Raise(u)
            Next
            Return True
        End Function

        Private Sub Raise(u As Update)
            ' Only OnUpdate, OnMessage and OnCallbackQuery are ever raised in this stub. Edited
            ' messages, inline queries and chosen inline results never arrive, unlike with the
            ' real client.
            RaiseEvent OnUpdate(Me, New UpdateEventArgs(u))
            If u.Message IsNot Nothing Then RaiseEvent OnMessage(Me, New MessageEventArgs(u.Message))
            If u.CallbackQuery IsNot Nothing Then RaiseEvent OnCallbackQuery(Me, New CallbackQueryEventArgs(u.CallbackQuery))
        End Sub

        Private Shared Sub Poll()
            Do
                Try
                    Dim inbox As String = InboxFolder
                    If Directory.Exists(inbox) Then
                        For Each file In Directory.GetFiles(inbox).OrderBy(Function(x) x, StringComparer.Ordinal)
                            If file.EndsWith(".tmp", StringComparison.OrdinalIgnoreCase) Then Continue For
                            Dim lines As String() = IO.File.ReadAllLines(file, Encoding.UTF8)
                            Dim done As String = Path.Combine(inbox, "done")
                            Directory.CreateDirectory(done)
                            Dim target As String = Path.Combine(done, Path.GetFileName(file))
                            If IO.File.Exists(target) Then IO.File.Delete(target)
                            IO.File.Move(file, target)
                            For Each l In lines
                                If l.Trim() <> "" Then Deliver(l)
                            Next
                        Next
                    End If
                Catch ex As Exception
                    Dim targets As TelegramBotClient()
                    SyncLock Gate
                        targets = Receivers.ToArray()
                    End SyncLock
                    For Each c In targets
                        c.RaiseReceiveError(ex)
                    Next
                End Try
                Thread.Sleep(300)
            Loop
        End Sub

        Private Sub RaiseReceiveError(ex As Exception)
            RaiseEvent OnReceiveError(Me, New ReceiveErrorEventArgs(ex))
        End Sub
    End Class
End Namespace
