' Stands in for the agsXMPP client library (namespace agsXMPP): addresses, connection, message grabber.
' The chat server is not had: the connection is a local stand-in. It "logs in" at once, records
' what is sent in xmpp-sent.txt and delivers incoming messages from the folder xmpp-inbox (files
' holding "from-jid<TAB>body"), both in the output folder (BACKEND_OUTPUT, else "Output" beside
' the running program).
Namespace agsXMPP

    ''' <summary>An XMPP address user@server/resource.</summary>
    Public Class Jid
        Public Property User As String = ""
        Public Property Server As String = ""
        Public Property Resource As String = ""

        Public Sub New(ByVal jid As String)
            Dim s As String = If(jid, "")
            Dim slash As Integer = s.IndexOf("/"c)
            If slash >= 0 Then Resource = s.Substring(slash + 1) : s = s.Substring(0, slash)
            Dim at As Integer = s.IndexOf("@"c)
            If at >= 0 Then User = s.Substring(0, at) : s = s.Substring(at + 1)
            Server = s
        End Sub

        Public ReadOnly Property Bare As String
            Get
                Return If(User = "", Server, User & "@" & Server)
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return If(Resource = "", Bare, Bare & "/" & Resource)
        End Function
    End Class

    Public Delegate Sub MessageCB(ByVal sender As Object, ByVal msg As protocol.client.Message, ByVal data As Object)

End Namespace

Namespace agsXMPP.Collections

    ''' <summary>Compares two Jids by their bare address (user@server), case-insensitively.</summary>
    Public Class BareJidComparer
        Implements Global.System.Collections.IComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements Global.System.Collections.IComparer.Compare
            Return String.Compare(DirectCast(x, Jid).Bare, DirectCast(y, Jid).Bare, StringComparison.OrdinalIgnoreCase)
        End Function
    End Class

End Namespace
