' Stands in for the agsXMPP client library: XmppConnection / XmppClientConnection and MessageGrabber,
' a local connection without a server (see Jid.vb).
Imports agsXMPP.protocol.client

Namespace agsXMPP

    Public Enum XmppConnectionState
        Disconnected
        Connecting
        Connected
        Authenticating
        SessionStarted
    End Enum

    Public Class XmppConnection
        Public Property XmppConnectionState As Global.agsXMPP.XmppConnectionState = Global.agsXMPP.XmppConnectionState.Disconnected
        Public Property KeepAlive As Boolean
    End Class

    Public Class XmppClientConnection
        Inherits XmppConnection

        ' Open connections; the inbox poller delivers each incoming message to their grabbers.
        Private Shared ReadOnly _open As New List(Of XmppClientConnection)
        Private Shared _poller As Threading.Timer

        Public Property Server As String
        Public Property Authenticated As Boolean
        Public Property MyJID As Jid
        Public ReadOnly Property MesagageGrabber As New MessageGrabber

        Public Sub New(ByVal server As String)
            Me.Server = server
        End Sub

        ' Logs in at once: a user and a password are all the stand-in asks for.
        Public Sub Open(ByVal username As String, ByVal password As String)
            XmppConnectionState = XmppConnectionState.Connecting
            XmppConnectionState = XmppConnectionState.Connected
            If String.IsNullOrEmpty(username) OrElse String.IsNullOrEmpty(password) Then Return
            Authenticated = True
            MyJID = New Jid(username & "@" & Server)
            XmppConnectionState = XmppConnectionState.SessionStarted
            SyncLock _open
                _open.Add(Me)
                If _poller Is Nothing Then _poller = New Threading.Timer(AddressOf PollInbox, Nothing, 500, 500)
            End SyncLock
        End Sub

        ' Ends the session: the connection leaves the open list and sends nothing more.
        Public Sub Close()
            SyncLock _open
                _open.Remove(Me)
            End SyncLock
            Authenticated = False
            XmppConnectionState = XmppConnectionState.Disconnected
        End Sub

        Public Sub Send(ByVal msg As Message)
            Record(msg.To.ToString, msg.Body)
        End Sub

        Public Sub Send(ByVal presence As Presence)
            Record("(presence " & presence.Type.ToString & " " & presence.Show.ToString & ")", presence.Status)
        End Sub

        ' One line per stanza: time, sender, recipient, text (line breaks written as \n).
        Private Sub Record(ByVal [to] As String, ByVal text As String)
            ' Without a session nothing goes out.
            If XmppConnectionState <> XmppConnectionState.SessionStarted Then Return
            Dim line As String = Now.ToString("yyyy-MM-dd HH:mm:ss") & vbTab & MyJID.ToString & vbTab & [to] & vbTab &
                If(text, "").Replace(vbCrLf, "\n").Replace(vbLf, "\n").Replace(vbCr, "\n") & Environment.NewLine
            SyncLock _open
                IO.File.AppendAllText(IO.Path.Combine(OutputDir(), "xmpp-sent.txt"), line)
            End SyncLock
        End Sub

        Friend Shared Function OutputDir() As String
            Dim dir As String = Environment.GetEnvironmentVariable("BACKEND_OUTPUT")
            If String.IsNullOrEmpty(dir) Then dir = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Output")
            IO.Directory.CreateDirectory(dir)
            Return dir
        End Function

        ' Each file in xmpp-inbox holds "from-jid<TAB>body"; it is delivered, then deleted.
        Private Shared Sub PollInbox(ByVal state As Object)
            SyncLock _open
                Try
                    Dim inbox As String = IO.Path.Combine(OutputDir(), "xmpp-inbox")
                    If Not IO.Directory.Exists(inbox) Then Return
                    Dim files As String() = IO.Directory.GetFiles(inbox)
                    Array.Sort(files)
                    For Each f As String In files
                        Dim content As String = IO.File.ReadAllText(f)
                        Dim tab As Integer = content.IndexOf(vbTab)
                        If tab < 0 Then Continue For
                        Dim from As New Jid(content.Substring(0, tab).Trim)
                        Dim body As String = content.Substring(tab + 1).TrimEnd(ControlChars.Cr, ControlChars.Lf)
                        IO.File.Delete(f)
                        For Each c As XmppClientConnection In _open
                            Dim msg As New Message(c.MyJID, MessageType.chat, body)
                            msg.From = from
                            c.MesagageGrabber.Deliver(c, msg)
                        Next
                    Next
                Catch ex As IO.IOException
                    ' A file still being written is taken on the next tick.
                End Try
            End SyncLock
        End Sub
    End Class

    ''' <summary>Callbacks for messages from given Jids (the library's own spelling of the property is kept).</summary>
    Public Class MessageGrabber
        Private ReadOnly _entries As New List(Of Tuple(Of Jid, Global.System.Collections.IComparer, MessageCB, Object))

        Public Sub Add(ByVal jid As Jid, ByVal comparer As Global.System.Collections.IComparer, ByVal cb As MessageCB, ByVal data As Object)
            SyncLock _entries
                For Each e In _entries
                    If comparer.Compare(e.Item1, jid) = 0 AndAlso e.Item3.Equals(cb) Then Return
                Next
                _entries.Add(Tuple.Create(jid, comparer, cb, data))
            End SyncLock
        End Sub

        Friend Sub Deliver(ByVal sender As Object, ByVal msg As Message)
            Dim matches As New List(Of Tuple(Of Jid, Global.System.Collections.IComparer, MessageCB, Object))
            SyncLock _entries
                For Each e In _entries
                    If e.Item2.Compare(e.Item1, msg.From) = 0 Then matches.Add(e)
                Next
            End SyncLock
            For Each e In matches
                e.Item3.Invoke(sender, msg, e.Item4)
            Next
        End Sub
    End Class

End Namespace
