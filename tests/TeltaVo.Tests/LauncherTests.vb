Imports System.Diagnostics
Imports System.Security.Cryptography

' Runs the built Launcher.exe as the user would: in its own folder, its .config pointing at a local update server.
Public Class LauncherTests

    Private Shared Function Sha(path As String) As String
        Using s = SHA256.Create(), f = File.OpenRead(path)
            Return "sha256:" & BitConverter.ToString(s.ComputeHash(f)).Replace("-", "").ToLowerInvariant()
        End Using
    End Function

    ' Lays out an app folder holding Launcher.exe, a Brirovia.exe that leaves a marker, an outdated and a stale file.
    Private Shared Function MakeApp(url As String) As String
        Dim app = Path.Combine(Path.GetTempPath(), "teltavo-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(app)
        Dim exe = GetType(TeltaVo.Launcher).Assembly.Location
        File.Copy(exe, Path.Combine(app, "Launcher.exe"))
        File.WriteAllText(Path.Combine(app, "Launcher.exe.config"),
            "<?xml version=""1.0""?><configuration><appSettings><add key=""UpdateUrl"" value=""" & url & """/></appSettings></configuration>")
        File.WriteAllText(Path.Combine(app, "Brirovia.exe"), "#!/bin/sh" & vbLf & "touch """ & app & "/started""" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(app, "Brirovia.exe") & """").WaitForExit()
        File.WriteAllText(Path.Combine(app, "data.txt"), "old")
        File.WriteAllText(Path.Combine(app, "stale.txt"), "gone")
        Return app
    End Function

    Private Shared Sub RunLauncher(app As String)
        Dim psi As New ProcessStartInfo("mono", "Launcher.exe") With {.WorkingDirectory = app, .UseShellExecute = False}
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p = Process.Start(psi)
            Assert.True(p.WaitForExit(60000), "Launcher did not finish")
        End Using
        For i = 1 To 50
            If File.Exists(Path.Combine(app, "started")) Then Exit For
            Threading.Thread.Sleep(100)
        Next
    End Sub

    ' Serves the files of srv on the listener while the launcher runs in app.
    Private Shared Sub ServeAndRun(srv As String, listener As Net.HttpListener, app As String)
        Dim server As New Threading.Thread(
            Sub()
                Try
                    While listener.IsListening
                        Dim ctx = listener.GetContext()
                        Dim f = Path.Combine(srv, ctx.Request.Url.AbsolutePath.TrimStart("/"c))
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
            RunLauncher(app)
        Finally
            listener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub DownloadsChangedFilesRemovesUnlistedAndStartsMainProgram()
        Dim srv = Path.Combine(Path.GetTempPath(), "teltavo-srv-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(srv)
        File.WriteAllText(Path.Combine(srv, "data.txt"), "new version")
        Dim listener As New Net.HttpListener()
        Dim port = 18000 + New Random().Next(1000)
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Dim app = MakeApp("http://127.0.0.1:" & port & "/manifest.xml")
        File.WriteAllText(Path.Combine(srv, "manifest.xml"),
            "<manifest><file path=""data.txt"" hash=""" & Sha(Path.Combine(srv, "data.txt")) & """ size=""11""/>" &
            "<file path=""Brirovia.exe"" hash=""" & Sha(Path.Combine(app, "Brirovia.exe")) & """ size=""1""/></manifest>")
        ServeAndRun(srv, listener, app)
        Assert.Equal("new version", File.ReadAllText(Path.Combine(app, "data.txt")))
        Assert.False(File.Exists(Path.Combine(app, "stale.txt")))
        Assert.True(File.Exists(Path.Combine(app, "Launcher.exe.config")))
        Assert.True(File.Exists(Path.Combine(app, "started")))
    End Sub

    ' The server's copy is cut short, so it fails the manifest's hash on both tries: the working copy stays.
    <Fact>
    Public Sub DownloadFailingTheHashKeepsTheLocalFile()
        Dim srv = Path.Combine(Path.GetTempPath(), "teltavo-srv-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(srv)
        File.WriteAllText(Path.Combine(srv, "data.txt"), "new version")
        Dim good = Sha(Path.Combine(srv, "data.txt"))
        File.WriteAllText(Path.Combine(srv, "data.txt"), "new ver")
        Dim listener As New Net.HttpListener()
        Dim port = 20000 + New Random().Next(1000)
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Dim app = MakeApp("http://127.0.0.1:" & port & "/manifest.xml")
        File.WriteAllText(Path.Combine(srv, "manifest.xml"),
            "<manifest><file path=""data.txt"" hash=""" & good & """ size=""11""/>" &
            "<file path=""Brirovia.exe"" hash=""" & Sha(Path.Combine(app, "Brirovia.exe")) & """ size=""1""/></manifest>")
        ServeAndRun(srv, listener, app)
        Assert.Equal("old", File.ReadAllText(Path.Combine(app, "data.txt")))
        Assert.True(File.Exists(Path.Combine(app, "started")))
    End Sub

    <Fact>
    Public Sub UnreachableManifestChangesNothingAndStillStartsMainProgram()
        Dim app = MakeApp("http://127.0.0.1:9/manifest.xml")
        RunLauncher(app)
        Assert.Equal("old", File.ReadAllText(Path.Combine(app, "data.txt")))
        Assert.True(File.Exists(Path.Combine(app, "stale.txt")))
        Assert.True(File.Exists(Path.Combine(app, "started")))
    End Sub

End Class
