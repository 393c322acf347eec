Imports System.Diagnostics

Partial Public Class LauncherTests

    ' The server's files with a manifest in the code's form: paths with "\" for sub-folders.
    Private Shared Sub Publish(srv As String)
        Dim entries = Directory.GetFiles(srv, "*", SearchOption.AllDirectories).Where(Function(f) Path.GetFileName(f) <> "manifest.xml").
            Select(Function(f) "<file path=""" & f.Substring(srv.Length + 1).Replace("/", "\") & """ hash=""" & Sha(f) & """ size=""" & New FileInfo(f).Length & """/>")
        File.WriteAllText(Path.Combine(srv, "manifest.xml"), "<manifest>" & String.Join("", entries) & "</manifest>")
    End Sub

    ' Three runs in a row, one file changed on the server between them: files in sub-folders stay, Setting\ and
    ' LOG\ are kept, stale files go.
    <Fact>
    Public Sub ThreeRunsKeepSubFoldersSettingAndLog()
        Dim srv = Path.Combine(Path.GetTempPath(), "teltavo-srv-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(srv, "Audio")) : Directory.CreateDirectory(Path.Combine(srv, "Telegram"))
        File.WriteAllText(Path.Combine(srv, "data.txt"), "v1")
        File.WriteAllText(Path.Combine(srv, "Audio", "Notification.wav"), "wav")
        File.WriteAllText(Path.Combine(srv, "Telegram", "old.txt"), "old")
        Dim listener As New Net.HttpListener()
        Dim port = 19000 + New Random().Next(1000)
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Dim app = MakeApp("http://127.0.0.1:" & port & "/manifest.xml")
        File.Copy(Path.Combine(app, "Brirovia.exe"), Path.Combine(srv, "Brirovia.exe"))
        Directory.CreateDirectory(Path.Combine(app, "Setting")) : Directory.CreateDirectory(Path.Combine(app, "LOG"))
        File.WriteAllText(Path.Combine(app, "Setting", "user.ini"), "x")
        File.WriteAllText(Path.Combine(app, "LOG", "app.log"), "x")
        Dim server As New Threading.Thread(
            Sub()
                Try
                    While listener.IsListening
                        Dim ctx = listener.GetContext()
                        Dim f = Path.Combine(srv, Uri.UnescapeDataString(ctx.Request.Url.AbsolutePath.TrimStart("/"c)))
                        If File.Exists(f) Then
                            Dim b = File.ReadAllBytes(f)
                            ctx.Response.OutputStream.Write(b, 0, b.Length)
                        Else
                            ctx.Response.StatusCode = 404
                        End If
                        ctx.Response.Close()
                    End While
                Catch
                End Try
            End Sub) With {.IsBackground = True}
        server.Start()
        Try
            For Each change In {"v1", "v2", "v3"}
                File.WriteAllText(Path.Combine(srv, "data.txt"), change)
                If change = "v3" Then File.Delete(Path.Combine(srv, "Telegram", "old.txt"))
                Publish(srv)
                File.Delete(Path.Combine(app, "started"))
                RunLauncher(app)
                Assert.Equal(change, File.ReadAllText(Path.Combine(app, "data.txt")))
                Assert.Equal("wav", File.ReadAllText(Path.Combine(app, "Audio", "Notification.wav")))
                Assert.Equal(change <> "v3", File.Exists(Path.Combine(app, "Telegram", "old.txt")))
                Assert.True(File.Exists(Path.Combine(app, "Setting", "user.ini")))
                Assert.True(File.Exists(Path.Combine(app, "LOG", "app.log")))
                Assert.False(File.Exists(Path.Combine(app, "stale.txt")))
                Assert.True(File.Exists(Path.Combine(app, "started")))
            Next
        Finally
            listener.Stop()
        End Try
    End Sub

End Class
