' Stands in for the agsXMPP client library, namespace agsXMPP.protocol.client (stanzas).
Namespace agsXMPP.protocol.client

    ''' <summary>
    ''' Only normal and chat exist here; the library also has error, groupchat and headline.
    ''' </summary>
    Public Enum MessageType
        normal
        chat
    End Enum

    Public Enum ShowType
        NONE
        chat
    End Enum

    Public Enum PresenceType
        available
        unavailable
    End Enum

    Public Class Message
        Public Property [To] As Jid
        Public Property From As Jid
        Public Property Type As MessageType
        Public Property Body As String

        Public Sub New(ByVal [to] As Jid, ByVal type As MessageType, ByVal body As String)
            Me.To = [to]
            Me.Type = type
            Me.Body = body
        End Sub
    End Class

    Public Class Presence
        Public Property Show As ShowType
        Public Property Status As String
        Public Property Type As PresenceType

        Public Sub New(ByVal show As ShowType, ByVal status As String)
            Me.Show = show
            Me.Status = status
        End Sub
    End Class

End Namespace
