Imports agsXMPP
Imports agsXMPP.Xml.Dom

Public Class XMPP_Messenger

    Private Sub XMPP_Messenger_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtMsg.Select()
    End Sub

    ''' <summary>
    ''' Cancelling the close keeps this instance and its timer alive, so later messages can show the
    ''' window again.
    ''' </summary>
    Private Sub XMPP_Messenger_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Hide()
        e.Cancel = True
    End Sub

    Private Sub XMPP_Messenger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A Style value outside 0–9 keeps the designer's back colour.
        If My.Settings.Style = 0 Then
            Me.BackColor = Color.FromArgb(194, 217, 247)
        End If
        If My.Settings.Style = 1 Then
            Me.BackColor = Color.FromArgb(202, 205, 214)
        End If
        If My.Settings.Style = 2 Then
            Me.BackColor = Color.FromArgb(125, 125, 125)
        End If
        If My.Settings.Style = 3 Then
            Me.BackColor = Color.FromArgb(238, 243, 250)
        End If
        If My.Settings.Style = 4 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 5 Then
            Me.BackColor = Color.FromArgb(207, 221, 238)
        End If
        If My.Settings.Style = 6 Then
            Me.BackColor = Color.FromArgb(211, 211, 211)
        End If

        If My.Settings.Style = 7 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 8 Then
            Me.BackColor = Color.FromArgb(208, 215, 226)
        End If
        If My.Settings.Style = 9 Then
            Me.BackColor = Color.White
        End If
        Me.TimerIncoming.Start()
    End Sub

    Private Sub TimerIncoming_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerIncoming.Tick
        ' Incoming2 acts as a one-slot mailbox polled by the timer. Empty means nothing is
        ' waiting; it is taken and cleared in one step, so each message is shown only once and
        ' one arriving meanwhile waits for the next tick.
        Dim reply As String = Threading.Interlocked.Exchange(GlobalVariable.Incoming2, "")
        If reply <> "" Then
            ' Any message containing "CEK", in any letter case, is discarded with no sound, no
            ' window and no log entry.
            If reply.ToUpper.Contains("CEK") Then
                Exit Sub
            End If
            ' Background mode plays the sound without blocking the timer tick.
            My.Computer.Audio.Play("" & Application.StartupPath & "\Audio\Notification.wav", AudioPlayMode.Background)
            Me.WindowState = FormWindowState.Normal
            Me.BringToFront()
            Me.Show()
            With RTB
                .SelectionColor = Color.Red
                .AppendText("BOS--> " & reply & Environment.NewLine)
                .Focus()
                .Select(RTB.TextLength, 0)
                .ScrollToCaret()
            End With
            txtMsg.Select()
        End If
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Dim strTo2 As String = My.Settings.JID_Reciever2
        Dim bgAllContact2 As Boolean = False
        GlobalVariable.outMessage2 = txtMsg.Text

        ' The recipient is read from settings on every send, so a changed setting takes effect on
        ' the next message.
        GlobalVariable.xmpp2.Send(New protocol.client.Message(New Jid(strTo2), protocol.client.MessageType.chat, GlobalVariable.outMessage2))

        With RTB
            .SelectionColor = Color.LimeGreen
            .SelectionFont = New Font("Lucida Console", 14, FontStyle.Bold)
            .AppendText("ME --> " & GlobalVariable.outMessage2 & Environment.NewLine)
            .Focus()
            .Select(RTB.TextLength, 0)
            .ScrollToCaret()
        End With
        txtMsg.Text = ""
        txtMsg.Select()
    End Sub

    Private Sub txtMsg_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMsg.KeyDown
        ' Enter goes through the button so both paths share one send routine.
        If e.KeyCode = Keys.Enter And txtMsg.Text <> "" Then
            btnSend.PerformClick()
            txtMsg.Select()
        End If
    End Sub

End Class
