' Stands in for the Telegram.Bot client library (its old event-based surface, v14-v15): the
' update and message types the bot reads, as plain classes.
Namespace Telegram.Bot.Types.Enums
    Public Enum ParseMode
        [Default] = 0
        Markdown = 1
    End Enum

    Public Enum MessageType
        Unknown = 0
        Text = 1
    End Enum
End Namespace

Namespace Telegram.Bot.Types

    Public Class User
        Public Property Id As Integer
        Public Property IsBot As Boolean
        Public Property FirstName As String
        Public Property LastName As String
        Public Property Username As String
    End Class

    Public Class Message
        Public Property MessageId As Integer
        Public Property From As User
        Public Property Text As String

        ''' <summary>Text when the message carries text, otherwise Unknown.</summary>
        Public ReadOnly Property Type As Enums.MessageType
            Get
                ' Only Text is looked at here; the library's Message also reports photos, stickers
                ' and other kinds.
                Return If(Text IsNot Nothing, Enums.MessageType.Text, Enums.MessageType.Unknown)
            End Get
        End Property
    End Class

    Public Class CallbackQuery
        Public Property Id As String
        Public Property From As User
        Public Property Message As Message
        Public Property InlineMessageId As String
        Public Property Data As String
    End Class

    Public Class Update
        Public Property Id As Integer
        Public Property Message As Message
        Public Property CallbackQuery As CallbackQuery
    End Class

    ''' <summary>A chat given by its numeric id.</summary>
    Public Class ChatId
        Public ReadOnly Property Identifier As Long

        Public Sub New(identifier As Long)
            Me.Identifier = identifier
        End Sub

        ''' <summary>
        ''' The library also accepts a channel username starting with @; this stub accepts only
        ''' numeric text and throws for anything else.
        ''' </summary>
        Public Sub New(text As String)
            If text Is Nothing Then Throw New ArgumentNullException("chatId")
            Dim id As Long
            If Not Long.TryParse(text, id) Then Throw New ArgumentException("Bad Request: chat not found", "chatId")
            Identifier = id
        End Sub

        Public Shared Widening Operator CType(text As String) As ChatId
            Return New ChatId(text)
        End Operator

        Public Shared Widening Operator CType(id As Long) As ChatId
            Return New ChatId(id)
        End Operator

        Public Shared Widening Operator CType(id As Integer) As ChatId
            Return New ChatId(CLng(id))
        End Operator

        Public Overrides Function ToString() As String
            Return Identifier.ToString()
        End Function
    End Class
End Namespace

Namespace Telegram.Bot.Types.ReplyMarkups

    Public Interface IReplyMarkup
    End Interface

    Public Class KeyboardButton
        Public Property Text As String

        Public Sub New(text As String)
            Me.Text = text
        End Sub

        Public Shared Widening Operator CType(text As String) As KeyboardButton
            Return New KeyboardButton(text)
        End Operator
    End Class

    ''' <summary>A custom keyboard shown in place of the member's keyboard, one array per row.</summary>
    Public Class ReplyKeyboardMarkup
        Implements IReplyMarkup
        Public Property Keyboard As KeyboardButton()()
        Public Property ResizeKeyboard As Boolean
    End Class

    Public Class InlineKeyboardButton
        Public Property Text As String
        Public Property CallbackData As String

        ''' <summary>A button whose callback data is its own text.</summary>
        Public Shared Widening Operator CType(text As String) As InlineKeyboardButton
            Return New InlineKeyboardButton With {.Text = text, .CallbackData = text}
        End Operator
    End Class

    ''' <summary>Buttons shown under a message, one array per row.</summary>
    Public Class InlineKeyboardMarkup
        Implements IReplyMarkup
        Public ReadOnly Property InlineKeyboard As InlineKeyboardButton()()

        Public Sub New(inlineKeyboard As InlineKeyboardButton()())
            Me.InlineKeyboard = inlineKeyboard
        End Sub

        Public Shared Widening Operator CType(inlineKeyboard As InlineKeyboardButton()()) As InlineKeyboardMarkup
            Return New InlineKeyboardMarkup(inlineKeyboard)
        End Operator
    End Class
End Namespace

Namespace Telegram.Bot.Args
    Public Class UpdateEventArgs
        Inherits EventArgs
        Public ReadOnly Property Update As Types.Update
        Public Sub New(update As Types.Update)
            Me.Update = update
        End Sub
    End Class

    Public Class MessageEventArgs
        Inherits EventArgs
        Public ReadOnly Property Message As Types.Message
        Public Sub New(message As Types.Message)
            Me.Message = message
        End Sub
    End Class

    Public Class CallbackQueryEventArgs
        Inherits EventArgs
        Public ReadOnly Property CallbackQuery As Types.CallbackQuery
        Public Sub New(callbackQuery As Types.CallbackQuery)
            Me.CallbackQuery = callbackQuery
        End Sub
    End Class

    ''' <summary>
    ''' Empty in this stub; the library's args carry the InlineQuery.
    ''' </summary>
    Public Class InlineQueryEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Empty in this stub; the library's args carry the ChosenInlineResult.
    ''' </summary>
    Public Class ChosenInlineResultEventArgs
        Inherits EventArgs
    End Class

    Public Class ReceiveErrorEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' Typed Exception here; in the library this property is an ApiRequestException.
        ''' </summary>
        Public ReadOnly Property ApiRequestException As Exception
        Public Sub New(exception As Exception)
            ApiRequestException = exception
        End Sub
    End Class
End Namespace
