Imports agsXMPP

' XMPP's place in the main window: the status-bar label xmppStatus shows the messenger connection
' (GlobalVariable.xmpp2, account My.Settings.JID_Sender) and the "Messanger" link opens XMPP_Messenger,
' logging in first when needed (at Shown already when XMPP_Auto_Start is set) with the account
' the settings hold then. Messages from
' JID_Reciever2 go to GlobalVariable.Incoming2, where the messenger's timer shows them.
Partial Class MDI_Parent
    Friend Sub Xmpp_Connect()
        If Not xmpp2.Authenticated Then
            Try
                xmpp2 = New XmppClientConnection(New Jid(My.Settings.JID_Sender).Server)
                xmpp2.Open(New Jid(My.Settings.JID_Sender).User, My.Settings.JID_Password)
                xmpp2.MesagageGrabber.Add(New Jid(My.Settings.JID_Reciever2), New Collections.BareJidComparer, New MessageCB(AddressOf Xmpp_Incoming), Nothing)
            Catch ex As Exception
                xmppStatus.Text = ex.Message
                Exit Sub
            End Try
        End If
        xmppStatus.Text = xmpp2.XmppConnectionState.ToString
    End Sub

    Private Sub Xmpp_Incoming(sender As Object, msg As protocol.client.Message, data As Object)
        If msg.Body IsNot Nothing Then Incoming2 = msg.Body
    End Sub

    Private Sub MDI_Parent_Shown_Xmpp(sender As Object, e As EventArgs) Handles Me.Shown
        If My.Settings.XMPP_Auto_Start Then Xmpp_Connect()
    End Sub

    Private Sub toolMessenger_Click(sender As Object, e As EventArgs) Handles toolMessenger.Click
        Xmpp_Connect()
        If xmpp2.Authenticated Then XMPP_Messenger.Show()
    End Sub
End Class
