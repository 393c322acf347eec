Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions
Imports Brirovia.My

' Telegram recipients and authorisation replies through MDI_Parent and the bot program it starts
' (Telegram\BriroviaBOT.exe, copied beside the runner as built), against the Telegram stand-in on 8082.
<Collection("sales")>
Public Class TelegramTests
    Private ReadOnly fx As SalesFixture
    Private Shared ReadOnly App As MyProject.MyForms = MyProject.Forms
    Private Shared ReadOnly Bot As String = Path.Combine(Windows.Forms.Application.StartupPath, "Telegram")
    Private Const Api As String = "http://127.0.0.1:8082/bot1:t/"
    Private Shared started As Boolean, lastChat As Integer
    Private lines As Integer

    Public Sub New(f As SalesFixture)
        fx = f
        fx.Answer("OK")
        With MySettings.Default
            .Telegram_API = "http://127.0.0.1:8082/bot" : .TelegramToken = "1:t" : .TelegramUserName = "tokobot"
        End With
        If started Then Return
        started = True
        Process.Start(New ProcessStartInfo("bash", Path.Combine(Here(), "..", "..", "stubs", "Telegram", "start.sh")) With {.UseShellExecute = False}).WaitForExit()
    End Sub

    Private Shared Function Here(<Runtime.CompilerServices.CallerFilePath> Optional f As String = "") As String
        Return Path.GetDirectoryName(f)
    End Function

    Private Shared Function Http(url As String, Optional body As String = Nothing) As String
        Using w As New WebClient
            Return If(body Is Nothing, w.DownloadString(url), w.UploadString(url, body))
        End Using
    End Function

    Private Shared Sub WaitFor(cond As Func(Of Boolean))
        Dim until = Date.Now.AddSeconds(30)
        While Not cond()
            If Date.Now > until Then Throw New TimeoutException()
            Application.DoEvents() : Threading.Thread.Sleep(20)
        End While
    End Sub

    Private Shared Function NewChat() As String
        lastChat = Math.Max(lastChat + 1, Environment.TickCount And &HFFFFFF)
        Return CStr(lastChat)
    End Function

    Private Shared Function SentTo(chat As String, start As String) As Boolean
        Return Http("http://127.0.0.1:8082/sent").Contains("""chat_id"":""" & chat & """,""text"":""\u0060\u0060\u0060 " & start)
    End Function

    ' Telegram_Report on and MDI_Parent started (already shown: its Start_Telegram run again), with no update
    ' left waiting from an earlier run. The bot is copied as built, without the UserSetting.txt and BriroviaBOT.pid
    ' a start of build/Brirovia leaves there (its settings would replace those the shown MDI_Parent wrote).
    Private Sub StartBot()
        Dim waiting = Regex.Matches(Http(Api & "getUpdates"), """update_id"":(\d+)")
        If waiting.Count > 0 Then Http(Api & "getUpdates?offset=" & (CInt(waiting(waiting.Count - 1).Groups(1).Value) + 1))
        Directory.CreateDirectory(Bot)
        For Each f In Directory.GetFiles(Path.Combine(Here(), "..", "..", "build", "Brirovia", "Telegram"))
            If {"UserSetting.txt", "BriroviaBOT.pid"}.Contains(Path.GetFileName(f)) Then Continue For
            File.Copy(f, Path.Combine(Bot, Path.GetFileName(f)), True)
        Next
        MySettings.Default.Telegram_Report = True
        If App.MDI_Parent.Visible Then
            App.MDI_Parent.Start_Telegram()
        Else
            fx.Answer("No")
            App.MDI_Parent.Show()
            fx.Answer("OK")
        End If
    End Sub

    Private Shared Sub StopBot()
        MySettings.Default.Telegram_Report = False
        App.MDI_Parent.TimerTelegramSender.Stop()
        Dim pid = Path.Combine(Bot, "BriroviaBOT.pid")
        If Not File.Exists(pid) Then Return
        Try
            Using p = Process.GetProcessById(CInt(File.ReadAllText(pid)))
                p.Kill() : p.WaitForExit()
            End Using
        Catch ex As ArgumentException
        Catch ex As InvalidOperationException ' exited meanwhile
        End Try
    End Sub

    ' Runs the bot against a Telegram stand-in of the test's own on 8092 until check returns: its n-th getUpdates
    ' (from 1) is answered poll(n), Nothing giving 409 Conflict, as when another instance polls the same bot; polls
    ' counts them.
    Private polls As Integer
    Private Sub RunBotAgainst(poll As Func(Of Integer, String), check As Action)
        Dim pid = Path.Combine(Bot, "BriroviaBOT.pid"), setting = Path.Combine(Bot, "UserSetting.txt")
        StopBot() : File.Delete(pid)
        StartBot()
        WaitFor(Function() File.Exists(pid) AndAlso File.ReadAllText(pid) <> "")
        StopBot()
        Dim kept = File.ReadAllText(setting)
        File.WriteAllText(setting, Regex.Replace(kept, "(?m)^TelegramAPI=.*$", "TelegramAPI=http://127.0.0.1:8092/bot"))
        Dim l As New HttpListener
        l.Prefixes.Add("http://127.0.0.1:8092/")
        l.Start()
        Threading.Tasks.Task.Run(
            Sub()
                Try
                    Do
                        Dim c = l.GetContext(), answer = "{""ok"":true,""result"":{}}"
                        If c.Request.Url.AbsolutePath.EndsWith("/getUpdates") Then
                            answer = poll(Threading.Interlocked.Increment(polls))
                            If answer Is Nothing Then c.Response.StatusCode = 409 : answer = "{""ok"":false,""error_code"":409}"
                        End If
                        Dim b = Text.Encoding.UTF8.GetBytes(answer)
                        c.Response.OutputStream.Write(b, 0, b.Length) : c.Response.Close()
                    Loop
                Catch ex As Exception ' the listener is closed
                End Try
            End Sub)
        Try
            MySettings.Default.Telegram_Report = True
            App.MDI_Parent.Start_Telegram()
            check()
        Finally
            File.WriteAllText(setting, kept)
            l.Close()
            StopBot()
        End Try
    End Sub

    ' The bot's first poll is refused, as while another instance still polls the bot: it polls on.
    <Fact>
    Public Sub BotPollsOnWhenItsFirstPollIsRefused()
        RunBotAgainst(Function(n) If(n = 1, Nothing, "{""ok"":true,""result"":[]}"), Sub() WaitFor(Function() polls >= 2))
    End Sub

    Private Shared Function SummarySentTo(chat As String) As Boolean
        Return Regex.IsMatch(Http("http://127.0.0.1:8082/sent"), """chat_id"":""" & chat & """,""text"":""[^""]*Laporan Penjualan")
    End Function

    ' A chat that never registered asks for the summary and gets nothing; a registered chat asking after it does.
    <Fact>
    Public Sub UnregisteredChatGetsNoSummary()
        Dim stranger = NewChat(), chat = NewChat()
        fx.Scalar("INSERT INTO Telegram_Registered VALUES (@p0,'Bos')", chat)
        StartBot()
        Try
            Http("http://127.0.0.1:8082/updates?chat_id=" & stranger & "&text=SUMARIES", "")
            ' Dropped by the stand-in once the bot has handled it and polls past it.
            WaitFor(Function() Not Http(Api & "getUpdates").Contains("""id"":" & stranger & ","))
            Http("http://127.0.0.1:8082/updates?chat_id=" & chat & "&text=SUMARIES", "")
            WaitFor(Function() SummarySentTo(chat))
            Assert.False(SummarySentTo(stranger))
        Finally
            StopBot()
        End Try
    End Sub

    ' Settings › Telegram Report › Daftar Penerima hands the bot RegisterNew; the chat's next message registers
    ' it under the name it sends, and MDI_Parent's sender sends it the summary.
    <Fact>
    Public Sub ChatRegisteredFromSettingsGetsTheSummary()
        Dim chat = NewChat()
        StartBot()
        Try
            App.MDI_Parent.SettingsToolStripMenuItem.PerformClick()
            App.Settings.TabSetting.SelectedTab = App.Settings.TabPage7
            SalesFixture.Pump()
            fx.Answer("Yes")
            App.Settings.btnReciever.PerformClick()
            fx.Answer("OK")
            App.Settings.Close()
            WaitFor(Function() Not File.ReadAllText(Path.Combine(Bot, "UserSetting.txt")).Contains("RegisterNew"))
            Http("http://127.0.0.1:8082/updates?chat_id=" & chat & "&text=Bos", "")
            WaitFor(Function() CInt(fx.Scalar("SELECT COUNT(*) FROM Telegram_Registered WHERE Chat_ID=@p0 AND Nama='Bos'", chat)) = 1)
            ' The bot now waits on its "registered" message box for someone at the screen; stopped instead,
            ' it is started again by MDI_Parent's sender.
            StopBot()
            App.MDI_Parent.SEND_Sumaries()
            WaitFor(Function() SentTo(chat, "Laporan Penjualan"))
        Finally
            StopBot()
        End Try
    End Sub

    ' A cashier cancels a sale that needs authorisation (Verification, Tipe Pembatalan); the question reaches the
    ' registered chat as YES/NO and, once it is there, the chat answers. Returns the sale's number; lines is the
    ' number of its lines before.
    Private Function CancelAnsweredWith(answer As String) As String
        Dim chat = NewChat()
        fx.Scalar("INSERT INTO Telegram_Registered VALUES (@p0,'Bos')", chat)
        StartBot()
        MySettings.Default.OtorizeOnCancel = True : MySettings.Default.TelegramAutorize = True : Editing = False
        App.Sales.Show()
        SalesFixture.Pump()
        App.Sales.txtKodeBarang.Text = "BRG1"
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(App.Sales.txtKodeBarang, {New KeyEventArgs(Keys.Enter)})
        SalesFixture.Pump()
        Dim noFak = App.Sales.txtNoFak.Text, until = Date.Now.AddSeconds(60), answered = False
        lines = App.Sales.DGX.RowCount
        ' The form waits in ShowDialog: the chat answers from this timer, which closes the form after a minute.
        Dim boss As New Timer With {.Interval = 200}
        AddHandler boss.Tick,
            Sub()
                If Date.Now > until Then
                    boss.Stop()
                    App.Verification.Close()
                ElseIf Not answered AndAlso SentTo(chat, "PERMINTAAN PEMBATALAN") Then
                    answered = True
                    Http("http://127.0.0.1:8082/updates?chat_id=" & chat & "&text=" & answer, "")
                End If
            End Sub
        boss.Start()
        fx.Messages.Clear()
        fx.Answer("Yes")
        Try
            App.Sales.BatalToolStripMenuItem.PerformClick()
        Finally
            fx.Answer("OK")
            boss.Dispose()
            MySettings.Default.OtorizeOnCancel = False : MySettings.Default.TelegramAutorize = False : Editing = True
            StopBot()
        End Try
        Return noFak
    End Function

    <Fact>
    Public Sub CancellationGoesOnWhenTelegramSaysYes()
        Dim noFak = CancelAnsweredWith("YES")
        Assert.Equal(0, App.Sales.DGX.RowCount)
        Assert.Equal(0, CInt(fx.Scalar("SELECT COUNT(*) FROM JualDetailTemp WHERE NoFak=@p0", noFak)))
    End Sub

    <Fact>
    Public Sub CancellationIsRefusedWhenTelegramSaysNo()
        Dim noFak = CancelAnsweredWith("NO")
        Try
            Assert.Contains(fx.Messages, Function(m) m.StartsWith("Otorisasi Ditolak"))
            Assert.Equal(lines, App.Sales.DGX.RowCount)
            Assert.Equal(lines, CInt(fx.Scalar("SELECT COUNT(*) FROM JualDetailTemp WHERE NoFak=@p0", noFak)))
        Finally
            App.Sales.CANCEL_ALL()
        End Try
    End Sub
End Class
