' The Telegram bot program that MDI_Parent starts as Telegram\BriroviaBOT.exe (Start_Telegram, SEND_Sumaries,
' Settings) and kills by name on closing. It reads the connection and bot settings MDI_Parent.Shown writes to
' Telegram\UserSetting.txt (Name=Value lines) and runs the Telegrams module: it answers the bot's commands and
' sends what the program queues in Telegram_queue. One runs at a time (BriroviaBOT.pid beside it). Settings'
' Daftar Penerima adds the line RegisterNew=True to that file, at start or while the bot runs: the bot takes it
' out and sets the module's RegisterNew, so the next message a chat sends makes it a recipient.
Module Program
    Sub Main()
        ' Mono, started on the program's path with "\", may not search the bot's own folder: its assemblies come from there.
        AddHandler AppDomain.CurrentDomain.AssemblyResolve,
            Function(o, a)
                Dim f = Path.Combine(Application.StartupPath, New Reflection.AssemblyName(a.Name).Name)
                For Each ext In {".exe", ".dll"}
                    If File.Exists(f & ext) Then Return Reflection.Assembly.LoadFrom(f & ext)
                Next
                Return Nothing
            End Function
        Run()
    End Sub

    <Runtime.CompilerServices.MethodImpl(Runtime.CompilerServices.MethodImplOptions.NoInlining)>
    Private Sub Run()
        Dim pidFile = Path.Combine(Application.StartupPath, "BriroviaBOT.pid")
        Try
            If File.Exists(pidFile) AndAlso Not Running(File.ReadAllText(pidFile)) Then File.Delete(pidFile)
            Using f As New StreamWriter(New FileStream(pidFile, FileMode.CreateNew))
                f.Write(Process.GetCurrentProcess().Id)
            End Using
        Catch ex As Exception
            Return
        End Try
        Dim s = Brirovia.My.MySettings.Default, settingFile = Path.Combine(Application.StartupPath, "UserSetting.txt")
        ReadRegisterNew(settingFile)
        For Each line In File.ReadAllLines(settingFile)
            Dim i = line.IndexOf("="c)
            If i < 0 Then Continue For
            Dim value = line.Substring(i + 1)
            Select Case line.Substring(0, i)
                Case "Naper" : Brirovia.GlobalVariable.Naper = value
                Case "TerminalID" : s.Terminal_ID = value
                Case "TelegramAPI" : s.Telegram_API = value
                Case "ReportInterval" ' not used here: MDI_Parent's TimerTelegramSender queues the reports
                Case Else : s(line.Substring(0, i)) = value
            End Select
        Next
        Brirovia.Telegrams.Load_Telegram()
        Dim register As New Timer With {.Interval = 1000}
        AddHandler register.Tick, Sub() ReadRegisterNew(settingFile)
        register.Start()
        Application.Run()
    End Sub

    Private Sub ReadRegisterNew(settingFile As String)
        Dim lines = File.ReadAllLines(settingFile)
        If Array.IndexOf(lines, "RegisterNew=True") < 0 Then Return
        Brirovia.Telegrams.RegisterNew = True
        File.WriteAllLines(settingFile, Array.FindAll(lines, Function(l) l <> "RegisterNew=True"))
    End Sub

    Private Function Running(pid As String) As Boolean
        Try
            Return Not Process.GetProcessById(CInt(pid)).HasExited
        Catch ex As ArgumentException
            Return False
        End Try
    End Function
End Module
