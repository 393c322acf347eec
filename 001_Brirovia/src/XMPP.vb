' Logs into an XMPP account from saved settings, sends composed messages to one saved receiver,
' and shows and logs the replies. START opens the connection and starts TimerConnection, whose
' ticks set the "Connected" label that both send buttons check before sending. Each send goes
' through SEND_Message, which also registers MessageCallBack for the receiver. The callback parks
' the reply in the shared Incoming field, and TimerIncoming ticks move it into the RichTextBox and
' the log file. The log file collects both directions, and btnLoadLog reloads it and recolors each
' line by whether it starts with a parseable date.
Imports System.IO
Imports agsXMPP

Public Class XMPP
    ''' <summary>
    ''' Log file beside the executable, appended by both send handlers and the incoming timer,
    ''' deleted by btnClear and read back by btnLoadLog.
    ''' </summary>
    Dim FileName As String = "" & Application.StartupPath & "\XMPP_Log.txt"
    ''' <summary>
    ''' These fields are read once when the form is constructed, so sender and password saved
    ''' through btnSave only reach the connection in a newly created instance.
    ''' </summary>
    Private JID_Sender As String = My.Settings.JID_Sender
    Private Password As String = My.Settings.JID_Password

    Private jidSender As New Jid(JID_Sender)
    Dim xmpp As New XmppClientConnection(jidSender.Server)

    ''' <summary>
    ''' Incoming holds at most one pending reply: a second callback before the next TimerIncoming
    ''' tick overwrites the first. outMessage is set by a send button just before SEND_Message reads
    ''' it.
    ''' </summary>
    Dim Incoming, outMessage As String

    Private Sub xmpp_OnPresence(ByVal sender As Object, ByVal pres As agsXMPP.protocol.client.Presence)
        RTB.AppendText("Available Contacts: ")
        RTB.AppendText(pres.From.User & "@" & pres.From.Server & "  " & pres.Type)
    End Sub

    Private Shared _wait As Boolean
    Private Sub MessageCallBack(ByVal sender As Object, ByVal msg As agsXMPP.protocol.client.Message, ByVal data As Object)
        If (Not msg.Body Is Nothing) Then
            ' The timestamp starts with the 10-character yyyy-MM-dd date, which btnLoadLog later
            ' parses to recolor reply lines red.
            Incoming = Format(DateTime.Now, "yyyy-MM-dd HH:mm:ss") & "-->" & msg.Body
        End If
    End Sub

    Sub SEND_Message()
        ' The receiver is read from settings on every send, so a receiver saved with btnSave takes
        ' effect on the next message.
        Dim Rec As String = My.Settings.JID_Reciever
        Dim Sucess As Boolean = False

        ' The text "q!" is never sent; any other text goes out as a chat message to the receiver.
        If outMessage = "q!" Then Sucess = True Else xmpp.Send(New agsXMPP.protocol.client.Message(New Jid(Rec), agsXMPP.protocol.client.MessageType.chat, outMessage))

        ' Uses a bare-JID comparer, so replies from any resource of the receiver's account reach
        ' MessageCallBack.
        xmpp.MesagageGrabber.Add(New Jid(Rec), New agsXMPP.Collections.BareJidComparer, New agsXMPP.MessageCB(AddressOf MessageCallBack), Nothing)
    End Sub

    Private Sub START()
        Cursor = Cursors.WaitCursor
        lblConected.Text = "Conecting"
        lblConected.ForeColor = Color.Black

        Try
            ' Only the user part is passed; the server came from jidSender when the connection was
            ' built. A failure is printed, and the method still carries on.
            xmpp.Open(jidSender.User, Password)
        Catch ex As Exception
            RTB.AppendText(ex.Message)
        End Try

        ' Fixed wait of ten 500 ms sleeps, about five seconds on the UI thread, before the state
        ' is reported, whether or not login has finished.
        Dim k As Integer = 0
        _wait = True
        Do
            k += 1
            If k = 10 Then _wait = False
            Threading.Thread.Sleep(500)
        Loop While _wait
        RTB.AppendText(vbCrLf)
        RTB.AppendText("Login Status  : ")
        RTB.AppendText(xmpp.XmppConnectionState.ToString + vbCrLf)
        RTB.AppendText("Authenticated : " + xmpp.Authenticated.ToString() + vbCrLf)

        Dim Pres As New agsXMPP.protocol.client.Presence(agsXMPP.protocol.client.ShowType.chat, "Online")
        Pres.Type = agsXMPP.protocol.client.PresenceType.available
        xmpp.Send(Pres)

        ' The label only turns "Connected" on a TimerConnection tick, so sends are refused until
        ' the first tick after a started session.
        TimerConnection.Start()

        RTB.AppendText("Start Chat    : " & vbCrLf & vbCrLf)
        txtMsg.Select()
        Cursor = Cursors.Default
    End Sub

    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        START()
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        If lblConected.Text = "Connected" Then
            ' Dot-joined fields: for example "A", "B", "10", "x" give "A.B.10.x".
            outMessage = txtMsg0.Text & "." & txtMsg.Text & "." & txtNominal.Text & "." & txtPass.Text
            SEND_Message()

            RTB.SelectionColor = Color.LimeGreen
            RTB.SelectionFont = New Font("Lucida Console", 12, FontStyle.Bold)
            RTB.AppendText(outMessage & Environment.NewLine)
            File.AppendAllText(FileName, outMessage & Environment.NewLine)
            RTB.ScrollToCaret()

            ' The Sales form gets the nominal value as its item code and "XMPP" as its source
            ' before CEK_BARANG runs.
            With Sales
                .Sumber = "XMPP"
                .txtKodeBarang.Text = txtNominal.Text
                .CEK_BARANG()
            End With

            txtMsg.Text = ""
            ' TimerIncoming is first started here, so replies are not shown before the first send.
            TimerIncoming.Start()
            txtMsg.Select()
        Else
            MsgBox("Koneksi Terputus. Mohon Klik Connect Terlebih Dahulu.", vbCritical)
        End If
    End Sub

    Private Sub btnSend2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSend2.Click
        If lblConected.Text = "Connected" Then
            ' Sends the raw txtMsg text only, without the extra dot-joined fields or the Sales
            ' call.
            outMessage = txtMsg.Text
            SEND_Message()

            RTB.SelectionColor = Color.LimeGreen
            RTB.SelectionFont = New Font("Lucida Console", 16, FontStyle.Bold)
            RTB.AppendText(outMessage & Environment.NewLine)
            File.AppendAllText(FileName, outMessage & Environment.NewLine)
            RTB.ScrollToCaret()

            txtMsg.Text = ""

            TimerIncoming.Start()
        Else
            MsgBox("Koneksi Terputus. Mohon Klik Connect Terlebih Dahulu.", vbCritical)
        End If
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Dim Tanya As String = MsgBox("Clear All Log History???", vbQuestion + vbYesNo)

        If Tanya = vbYes Then
            ' File.Delete does nothing when the log does not exist, so clearing twice is harmless.
            File.Delete(FileName)
            RTB.Clear()
        End If
    End Sub

    Private Sub Chat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Style values 0 to 9 pick a background; any other value keeps the designer colour.
        If My.Settings.Style = 0 Then Me.BackColor = Color.FromArgb(194, 217, 247)
        If My.Settings.Style = 1 Then Me.BackColor = Color.FromArgb(202, 205, 214)
        If My.Settings.Style = 2 Then Me.BackColor = Color.FromArgb(125, 125, 125)
        If My.Settings.Style = 3 Then Me.BackColor = Color.FromArgb(238, 243, 250)
        If My.Settings.Style = 4 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 5 Then Me.BackColor = Color.FromArgb(207, 221, 238)
        If My.Settings.Style = 6 Then Me.BackColor = Color.FromArgb(211, 211, 211)
        If My.Settings.Style = 7 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 8 Then Me.BackColor = Color.FromArgb(208, 215, 226)
        If My.Settings.Style = 9 Then Me.BackColor = Color.White

        txtMsg.Select()
        lblConected.Text = "Disconected"
        lblConected.ForeColor = Color.Red
        RTB.SelectionColor = Color.Red
        RTB.AppendText(xmpp.XmppConnectionState.ToString + Environment.NewLine)

        grpSetting.Visible = False
    End Sub

    Private Sub Chat_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        xmpp.Close()
    End Sub

    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerIncoming.Tick
        ' Exchange takes the pending reply and clears it in one step, so each reply is shown and
        ' logged once. When nothing is pending, Nothing compares equal to "" in VB and the tick
        ' does nothing.
        Dim reply As String = Threading.Interlocked.Exchange(Incoming, Nothing)
        If reply <> "" Then
            With RTB
                .SelectionColor = Color.Red
                .AppendText(reply & Environment.NewLine & Environment.NewLine)
                .ScrollToCaret()
            End With
            File.AppendAllText(FileName, reply & Environment.NewLine & Environment.NewLine)
        End If
    End Sub

    Private Sub txtMsg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMsg.KeyDown
        ' Enter moves on to txtNominal only when txtMsg has text; Enter there triggers btnSend,
        ' giving a two-step entry.
        If e.KeyCode = Keys.Enter Then
            If txtMsg.Text = "" Then Exit Sub
            txtNominal.Select()
        End If
    End Sub

    Private Sub txtMsg_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMsg.TextChanged
        ' Every edit opens the configured port, writes the control byte and then the text, and
        ' closes it. Empty text writes only the byte. Port errors are swallowed after the port is
        ' closed.
        If txtMsg.Text <> "" Then
            Try
                With SP
                    .PortName = My.Settings.Port_Name
                    .Open()
                    .Write(Chr(&HC))
                    .WriteLine(txtMsg.Text)
                    .Close()
                End With
            Catch ex As Exception
                If SP.IsOpen Then SP.Close()
            End Try
        Else
            Try
                With SP
                    .PortName = My.Settings.Port_Name
                    .Open()
                    .Write(Chr(&HC))
                    .Close()
                End With
            Catch ex As Exception
                If SP.IsOpen Then SP.Close()
            End Try
        End If

    End Sub

    Private Sub txtNominal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNominal.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNominal.Text = "" Then Exit Sub
            btnSend.PerformClick()
        End If
    End Sub

    Private Sub btnLoadLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadLog.Click

        If File.Exists(FileName) Then
            ' LoadFile replaces the whole view with the file as plain text, dropping earlier
            ' colours.
            RTB.LoadFile(FileName, RichTextBoxStreamType.PlainText)
        End If

        Dim tDate As String
        With Me.RTB
            ' The loop stops one entry short of the end of Lines.
            For i As Integer = 0 To .Lines.Length - 2
                If .Lines(i).Length >= 10 Then
                    ' Takes the first 10 characters, or the whole line if it is shorter. A
                    ' parseable date marks a timestamped reply (red); anything else is coloured as
                    ' a sent message.
                    tDate = .Lines(i).ToString.Substring(0, 10)
                Else
                    tDate = .Lines(i).ToString.Substring(0)
                End If

                Try
                    Dim mydate As Date = DateTime.Parse(tDate)
                    ' The selection is placed at the first occurrence of the line's text, so
                    ' repeated identical lines all recolor that first copy.
                    .SelectionStart = .Text.IndexOf(.Lines(i))
                    RTB.SelectionLength = .Lines(i).Length
                    .SelectionColor = Color.Red
                Catch ex As Exception
                    .SelectionStart = .Text.IndexOf(.Lines(i))
                    RTB.SelectionLength = .Lines(i).Length
                    .SelectionColor = Color.LimeGreen
                    .SelectionFont = New Font("Lucida Console", 16, FontStyle.Bold)
                End Try

            Next

        End With
        RTB.ScrollToCaret()
    End Sub

    Private Sub TimerConnection_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerConnection.Tick
        ' Checks the state by its name. Every other state prints its name on each tick, so the
        ' view keeps growing while disconnected.
        If xmpp.XmppConnectionState.ToString = "SessionStarted" Then
            lblConected.Text = "Connected"
            lblConected.ForeColor = Color.Green
        Else
            lblConected.Text = "Disconnected"
            lblConected.ForeColor = Color.Red

            RTB.SelectionColor = Color.Red
            RTB.AppendText(xmpp.XmppConnectionState.ToString + Environment.NewLine)
        End If

        RTB.ScrollToCaret()
    End Sub

    Private Sub btnClearChat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearChat.Click
        RTB.Clear()
    End Sub

    Private Sub Sales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSales.Click
        With Sales
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Receiver changes apply on the next send; sender and password are only read when the form
        ' is constructed.
        My.Settings.JID_Sender = txtJID_Sender.Text
        My.Settings.JID_Password = txtJID_Password.Text
        My.Settings.JID_Reciever = txtJID_Reciever.Text
        My.Settings.Save()
        grpSetting.Visible = False
    End Sub

    Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click
        ' The fields are refreshed from settings on every click, so unsaved edits are discarded
        ' when the panel is reopened.
        txtJID_Sender.Text = My.Settings.JID_Sender
        txtJID_Password.Text = My.Settings.JID_Password
        txtJID_Reciever.Text = My.Settings.JID_Reciever

        If grpSetting.Visible = False Then grpSetting.Visible = True Else grpSetting.Visible = False
    End Sub
End Class
