Imports System.IO

' The handlers of Sales_Multi's chat-order panel (XMPP "TOKO VOUCHER", as in XMPP.vb), its PLN
' panel and the member point box, which the older multi-tab copy declared without code.
Partial Public Class Sales_Multi
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click
        Cursor = Cursors.WaitCursor
        lblConected.Text = "Conecting"
        lblConected.ForeColor = Color.Black
        Try
            If xmpp Is Nothing Then xmpp = New agsXMPP.XmppClientConnection(jidSender.Server)
            xmpp.Open(jidSender.User, JID_Password)
            Dim Pres As New agsXMPP.protocol.client.Presence(agsXMPP.protocol.client.ShowType.chat, "Online")
            Pres.Type = agsXMPP.protocol.client.PresenceType.available
            xmpp.Send(Pres)
        Catch ex As Exception
            RTB.AppendText(ex.Message & Environment.NewLine)
        End Try
        TimerConnection.Start()
        Cursor = Cursors.Default
        txtMsg.Select()
    End Sub

    Private Sub btnDisconnect_Click(sender As Object, e As EventArgs) Handles btnDisconnect.Click
        TimerConnection.Stop()
        If xmpp IsNot Nothing Then xmpp.Close()
        lblConected.Text = "Disconected"
        lblConected.ForeColor = Color.Red
    End Sub

    ' Delayed connect and disconnect, one shot each.
    Private Sub TimerConnect_Tick(sender As Object, e As EventArgs) Handles TimerConnect.Tick
        TimerConnect.Stop()
        btnConnect.PerformClick()
    End Sub

    Private Sub TimerDisconnect_Tick(sender As Object, e As EventArgs) Handles TimerDisconnect.Tick
        TimerDisconnect.Stop()
        btnDisconnect.PerformClick()
    End Sub

    Private Sub TimerConnection_Tick(sender As Object, e As EventArgs) Handles TimerConnection.Tick
        If xmpp IsNot Nothing AndAlso xmpp.XmppConnectionState.ToString = "SessionStarted" Then
            lblConected.Text = "Connected"
            lblConected.ForeColor = Color.Green
        Else
            lblConected.Text = "Disconnected"
            lblConected.ForeColor = Color.Red
        End If
    End Sub

    Private Sub TimerIncoming_Tick(sender As Object, e As EventArgs) Handles TimerIncoming.Tick
        Dim reply As String = Threading.Interlocked.Exchange(Incoming, Nothing)
        If reply <> "" Then
            RTB.SelectionColor = Color.Red
            RTB.AppendText(reply & Environment.NewLine & Environment.NewLine)
            RTB.ScrollToCaret()
            File.AppendAllText(FileName, reply & Environment.NewLine & Environment.NewLine)
        End If
    End Sub

    ' Sends an order line, logs it, and puts the ordered item on the sale.
    Private Sub Kirim(ByVal Pesan As String, ByVal KodeBrg As String)
        If lblConected.Text <> "Connected" Then
            MsgBox("Koneksi Terputus. Mohon Klik Connect Terlebih Dahulu.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        outMessage = Pesan
        SEND_Message()
        RTB.SelectionColor = Color.LimeGreen
        RTB.AppendText(outMessage & Environment.NewLine)
        File.AppendAllText(FileName, outMessage & Environment.NewLine)
        RTB.ScrollToCaret()
        Sumber = "XMPP"
        txtKodeBarang.Text = KodeBrg
        CEK_BARANG()
        TimerIncoming.Start()
    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        Kirim(txtMsg0.Text & "." & txtMsg.Text & "." & txtNominal.Text & "." & txtPass.Text, txtNominal.Text)
        txtMsg.Text = ""
        txtMsg.Select()
    End Sub

    ' PLN token: meter ID (L1), customer phone (L2) and nominal (L3).
    Private Sub btnSendL_Click(sender As Object, e As EventArgs) Handles btnSendL.Click
        Kirim("PLN" & txtMsgL3.Text & "." & txtMsgL1.Text & "." & txtMsgL2.Text & "." & txtPass.Text, txtMsgL3.Text)
        txtMsgL1.Text = ""
        txtMsgL2.Text = ""
        txtMsgL3.Text = ""
        txtMsgL1.Select()
    End Sub

    Private Sub ListrikToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListrikToolStripMenuItem.Click
        grpPulsa.Visible = True
        txtMsgL1.Select()
    End Sub

    Private Sub txtMsg_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMsg.KeyDown
        If e.KeyCode = Keys.Enter And txtMsg.Text <> "" Then txtNominal.Select()
    End Sub

    Private Sub txtMsg_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMsg.KeyPress
        If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then e.Handled = True
    End Sub

    ' The number being typed is echoed on the customer display.
    Private Sub txtMsg_TextChanged(sender As Object, e As EventArgs) Handles txtMsg.TextChanged
        If Not My.Settings.PD Then Exit Sub
        Try
            SP.PortName = My.Settings.Port_Name
            SP.Open()
            SP.Write(Chr(12))
            If txtMsg.Text <> "" Then SP.WriteLine(txtMsg.Text)
            SP.Close()
        Catch ex As Exception
            If SP.IsOpen Then SP.Close()
        End Try
    End Sub

    Private Sub txtNominal_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNominal.KeyDown
        If e.KeyCode = Keys.Enter And txtNominal.Text <> "" Then btnSend.PerformClick()
    End Sub

    Private Sub txtMsgL_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMsgL1.KeyDown, txtMsgL2.KeyDown, txtMsgL3.KeyDown
        If e.KeyCode <> Keys.Enter Or CType(sender, TextBox).Text = "" Then Exit Sub
        If sender Is txtMsgL1 Then
            txtMsgL2.Select()
        ElseIf sender Is txtMsgL2 Then
            txtMsgL3.Select()
        Else
            btnSendL.PerformClick()
        End If
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        If MsgBox("Clear All Log History???", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            File.Delete(FileName)
            RTB.Clear()
        End If
    End Sub

    Private Sub btnClearChat_Click(sender As Object, e As EventArgs) Handles btnClearChat.Click
        RTB.Clear()
    End Sub

    Private Sub btnLoadLog_Click(sender As Object, e As EventArgs) Handles btnLoadLog.Click
        If File.Exists(FileName) Then RTB.LoadFile(FileName, RichTextBoxStreamType.PlainText)
        RTB.ScrollToCaret()
    End Sub

    Private Sub btnSetting_Click(sender As Object, e As EventArgs) Handles btnSetting.Click
        txtJID_Sender.Text = My.Settings.JID_Sender
        txtJID_Password.Text = My.Settings.JID_Password
        txtJID_Reciever.Text = My.Settings.JID_Reciever
        grpSetting.Visible = Not grpSetting.Visible
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        My.Settings.JID_Sender = txtJID_Sender.Text
        My.Settings.JID_Password = txtJID_Password.Text
        My.Settings.JID_Reciever = txtJID_Reciever.Text
        My.Settings.Save()
        grpSetting.Visible = False
    End Sub

    ' Points can be exchanged only while the member has some.
    Private Sub txtPoint_TextChanged(sender As Object, e As EventArgs) Handles txtPoint.TextChanged
        btnPoint.Enabled = Val(txtPoint.Text.Replace(",", "")) > 0
    End Sub
End Class
