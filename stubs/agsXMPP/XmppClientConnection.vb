' Stand-in for agsXMPP (XMPP/Jabber client) with the members the program calls. There is no network
' server: connections in this process form one in-process server. Open logs a user in on the server
' named at construction; Send(Message) delivers the message to the connection logged in as its bare
' JID (a message to an absent user is dropped, as offline storage is not kept), where the callbacks
' registered with MesagageGrabber for the sender's JID receive it.
Imports System.Collections.Generic
Imports agsXMPP.protocol.client

Namespace Global.agsXMPP

    Public Enum XmppConnectionState
        Disconnected
        Connecting
        Connected
        Authenticating
        Authenticated
        Binding
        Binded
        StartSession
        SessionStarted
    End Enum

    Public Delegate Sub MessageCB(sender As Object, msg As Message, data As Object)

    Public Class Jid
        Public ReadOnly Property User As String
        Public ReadOnly Property Server As String
        Public ReadOnly Property Resource As String

        ''' <summary>Parses "user@server/resource"; each part may be missing.</summary>
        Public Sub New(jid As String)
            jid = If(jid, "")
            Dim slash As Integer = jid.IndexOf("/"c)
            If slash >= 0 Then _Resource = jid.Substring(slash + 1) : jid = jid.Substring(0, slash)
            Dim at As Integer = jid.IndexOf("@"c)
            If at >= 0 Then _User = jid.Substring(0, at)
            _Server = jid.Substring(at + 1)
        End Sub

        Public ReadOnly Property Bare As String
            Get
                Return If(String.IsNullOrEmpty(User), Server, User & "@" & Server).ToLowerInvariant()
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return If(String.IsNullOrEmpty(User), "", User & "@") & Server & If(String.IsNullOrEmpty(Resource), "", "/" & Resource)
        End Function
    End Class

    Public Class XmppClientConnection
        Private Shared ReadOnly Online As New Dictionary(Of String, XmppClientConnection)

        Public ReadOnly Property Server As String
        Public ReadOnly Property MyJID As Jid
        Public ReadOnly Property XmppConnectionState As XmppConnectionState = XmppConnectionState.Disconnected
        Public ReadOnly Property Authenticated As Boolean
        Public ReadOnly Property MesagageGrabber As New MessageGrabber

        Public Sub New(server As String)
            _Server = server
        End Sub

        Public Sub Open(user As String, password As String)
            If String.IsNullOrEmpty(Server) OrElse String.IsNullOrEmpty(user) Then Throw New ArgumentException("A user and a server are needed to log in.")
            _MyJID = New Jid(user & "@" & Server)
            SyncLock Online
                Online(MyJID.Bare) = Me
            End SyncLock
            _Authenticated = True
            _XmppConnectionState = XmppConnectionState.SessionStarted
        End Sub

        Public Sub Send(msg As Message)
            If XmppConnectionState <> XmppConnectionState.SessionStarted Then Return
            msg.From = MyJID
            Dim target As XmppClientConnection = Nothing
            SyncLock Online
                Online.TryGetValue(msg.To.Bare, target)
            End SyncLock
            If target IsNot Nothing Then target.MesagageGrabber.Deliver(target, msg)
        End Sub

        Public Sub Send(pres As Presence)
            If XmppConnectionState <> XmppConnectionState.SessionStarted Then Return
            pres.From = MyJID
        End Sub

        Public Sub Close()
            SyncLock Online
                If MyJID IsNot Nothing AndAlso Online.ContainsKey(MyJID.Bare) AndAlso Online(MyJID.Bare) Is Me Then Online.Remove(MyJID.Bare)
            End SyncLock
            _Authenticated = False
            _XmppConnectionState = XmppConnectionState.Disconnected
        End Sub
    End Class

    Public Class MessageGrabber
        Private ReadOnly grabbers As New List(Of Tuple(Of Jid, IComparer(Of Jid), MessageCB, Object))

        ''' <summary>Calls cb for each message from a JID that comparer finds equal to jid.</summary>
        Public Sub Add(jid As Jid, comparer As IComparer(Of Jid), cb As MessageCB, data As Object)
            SyncLock grabbers
                grabbers.Add(Tuple.Create(jid, comparer, cb, data))
            End SyncLock
        End Sub

        Friend Sub Deliver(sender As Object, msg As Message)
            Dim matches As List(Of Tuple(Of Jid, IComparer(Of Jid), MessageCB, Object))
            SyncLock grabbers
                matches = grabbers.FindAll(Function(g) g.Item2.Compare(g.Item1, msg.From) = 0)
            End SyncLock
            For Each g In matches
                g.Item3.Invoke(sender, msg, g.Item4)
            Next
        End Sub
    End Class

End Namespace

Namespace Global.agsXMPP.Collections

    Public Class BareJidComparer
        Implements IComparer(Of Jid)

        Public Function Compare(x As Jid, y As Jid) As Integer Implements IComparer(Of Jid).Compare
            Return String.Compare(x.Bare, y.Bare, StringComparison.Ordinal)
        End Function
    End Class

End Namespace

Namespace Global.agsXMPP.protocol.client

    Public Enum MessageType
        normal
        [error]
        chat
        groupchat
        headline
    End Enum

    Public Enum ShowType
        NONE
        away
        chat
        dnd
        xa
    End Enum

    Public Enum PresenceType
        available
        subscribe
        subscribed
        unsubscribe
        unsubscribed
        unavailable
        invisible
        [error]
        probe
    End Enum

    Public Class Message
        Public Property [To] As Jid
        Public Property From As Jid
        Public Property Type As MessageType
        Public Property Body As String

        Public Sub New(toJid As Jid, type As MessageType, body As String)
            Me.To = toJid
            Me.Type = type
            Me.Body = body
        End Sub
    End Class

    Public Class Presence
        Public Property Show As ShowType
        Public Property Status As String
        Public Property Type As PresenceType
        Public Property From As Jid

        Public Sub New(show As ShowType, status As String)
            Me.Show = show
            Me.Status = status
        End Sub
    End Class

End Namespace
