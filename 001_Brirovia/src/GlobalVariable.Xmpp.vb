Imports agsXMPP

' The messenger's own chat connection (XMPP_Messenger, Sales_Multi's reports): the account of
' My.Settings.JID_Sender, opened from MDI_Parent's Messenger label. Incoming2 is the one-slot mailbox
' of the messages from JID_Reciever2 that XMPP_Messenger's timer shows; outMessage2 the last sent.
Partial Module GlobalVariable
    Public xmpp2 As New XmppClientConnection(New Jid(My.Settings.JID_Sender).Server)
    Public Incoming2 As String = ""
    Public outMessage2 As String
End Module
