Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text
Imports System.Threading
Imports System.Xml

''' <summary>
''' Form that, once loaded, reads a remote XML manifest on a background worker. It downloads each
''' file whose SHA-256 differs from the local copy and deletes local files the manifest no longer
''' lists. It then starts the main executable and exits. The worker thread and the UI thread share
''' the fields below, and status text is passed back to the UI thread through UpdateStatus.
''' </summary>
Public Class Launcher

    ''' <summary>
    ''' Default manifest location. Launcher_Load replaces it with the UpdateUrl app setting when
    ''' that setting is non-empty, and DownloadFile builds each file's URL from it.
    ''' </summary>
    Private UpdateUrl As String = "https://updates.example/share/updater/app/manifest.xml"
    Private MainExe As String = "Brirovia.exe"
    ''' <summary>
    ''' This name and LauncherConfig are skipped by the sweep for orphaned files, so the launcher
    ''' never deletes itself or its config even when the manifest omits them.
    ''' </summary>
    Private LauncherExe As String = "Launcher.exe"
    Private LauncherConfig As String = "Launcher.exe.config"
    Private PendingDownload As New List(Of ManifestEntry)()

    ''' <summary>
    ''' Base directory that manifest paths are resolved against, where hashes are compared, and
    ''' which is scanned for files to delete.
    ''' </summary>
    Private AppDir As String = Application.StartupPath
    Private HasUpdated As Boolean = False
    Private DownloadSuccess As Boolean = False

    ''' <summary>
    ''' One manifest file element: a path relative to AppDir, a hash in the "sha256:" plus lowercase
    ''' hex form that ComputeHash produces, and a size that is 0 when missing or unparsable.
    ''' </summary>
    Private Structure ManifestEntry
        Public RelativePath As String
        Public Hash As String
        Public Size As Long
    End Structure

    ''' <summary>
    ''' Shows the form and pumps messages before starting the worker, so the window is painted
    ''' before any network work begins.
    ''' </summary>
    Private Sub Launcher_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not String.IsNullOrEmpty(System.Configuration.ConfigurationManager.AppSettings("UpdateUrl")) Then UpdateUrl = System.Configuration.ConfigurationManager.AppSettings("UpdateUrl")
        Me.Show()
        Application.DoEvents()
        Try
            ' Set before any WebClient is created so that the manifest and file downloads can
            ' negotiate these protocols. A failure here is only logged, and the update still runs.
            ServicePointManager.SecurityProtocol =
                SecurityProtocolType.Tls12 Or
                SecurityProtocolType.Tls11 Or
                SecurityProtocolType.Tls
        Catch ex As Exception
            Debug.WriteLine("Launcher_Load TLS: " & ex.Message)
        End Try
        ' From here the work runs on BW_Update's thread. RunWorkerCompleted launches the main app
        ' however DoWork ends.
        BW_Update.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. Each early Return (no URL, no manifest, server unreachable) skips
    ''' comparison and downloads, but the main app still starts with whatever files are present. The
    ''' sleeps keep each message on screen long enough to read.
    ''' </summary>
    Private Sub BW_Update_DoWork(sender As Object, e As DoWorkEventArgs) Handles BW_Update.DoWork
        UpdateStatus("Mengecek update...")

        Dim manifest As List(Of ManifestEntry) = Nothing
        If String.IsNullOrEmpty(UpdateUrl) Then
            UpdateStatus("URL update tidak dikonfigurasi.")
            Thread.Sleep(2000)
            Return
        End If
        Try
            manifest = DownloadManifest()
            If manifest Is Nothing Then
                UpdateStatus("Server update tidak tersedia.")
                Thread.Sleep(1500)
                Return
            End If
        Catch ex As Exception
            Debug.WriteLine("DownloadManifest: " & ex.Message)
            UpdateStatus("Gagal hubungi server: " & ex.Message)
            Thread.Sleep(3000)
            Return
        End Try

        UpdateStatus("Membandingkan file...")
        Dim toDownload As New List(Of ManifestEntry)()

        ' A file is queued when it is missing, cannot be read (ComputeHash returns Nothing), or
        ' its hash differs from the manifest's, ignoring case.
        For Each entry As ManifestEntry In manifest
            Dim localPath As String = Path.Combine(AppDir, entry.RelativePath)
            Dim localHash As String = ComputeHash(localPath)

            If localHash Is Nothing OrElse
               Not localHash.Equals(entry.Hash, StringComparison.OrdinalIgnoreCase) Then
                toDownload.Add(entry)
            End If
        Next

        ' Case-insensitive set of manifest paths, used to find local files the manifest no longer
        ' lists.
        Dim remoteFiles As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For Each entry As ManifestEntry In manifest
            remoteFiles.Add(entry.RelativePath)
        Next

        Dim deletedFiles As New List(Of String)()
        If Directory.Exists(AppDir) Then
            Dim allLocalFiles() As String = Directory.GetFiles(AppDir, "*.*", SearchOption.AllDirectories)
            ' Forcing one trailing backslash lets Substring cut off the AppDir prefix exactly. For
            ' example, "C:\App" becomes "C:\App\", and "C:\App\lib\a.dll" yields "lib\a.dll".
            Dim basePath As String = AppDir.TrimEnd("\"c) & "\"
            For Each fullPath As String In allLocalFiles
                Dim relativePath As String = fullPath.Substring(basePath.Length).Replace("/"c, "\"c)
                ' The launcher, its config, a local manifest copy, and everything under Setting\
                ' and LOG\ are never treated as orphans.
                If relativePath.Equals(LauncherExe, StringComparison.OrdinalIgnoreCase) Then
                    Continue For
                End If
                If relativePath.Equals(LauncherConfig, StringComparison.OrdinalIgnoreCase) Then
                    Continue For
                End If
                If relativePath.Equals("manifest.xml", StringComparison.OrdinalIgnoreCase) Then
                    Continue For
                End If
                If relativePath.StartsWith("Setting\", StringComparison.OrdinalIgnoreCase) Then
                    Continue For
                End If
                If relativePath.StartsWith("LOG\", StringComparison.OrdinalIgnoreCase) Then
                    Continue For
                End If

                ' Only collected here; deletion waits until after the downloads.
                If Not remoteFiles.Contains(relativePath) Then
                    deletedFiles.Add(fullPath)
                End If
            Next
        End If

        If toDownload.Count > 0 Then
            UpdateStatus($"Mendownload {toDownload.Count} file...")
            ' UserState carries the total so ProgressChanged can size the bar, and
            ' ProgressPercentage is a file count, not a percent. With 3 files the bar reads 0, 1,
            ' 2, 3 of 3, and each step is reported before that file's download starts.
            BW_Update.ReportProgress(0, CInt(toDownload.Count))
            For i = 0 To toDownload.Count - 1
                Dim entry As ManifestEntry = toDownload(i)
                UpdateStatus($"Download {i + 1}/{toDownload.Count}: {entry.RelativePath}")
                BW_Update.ReportProgress(i + 1, CInt(toDownload.Count))
                ' A failed download leaves the existing local file as it was, and the loop moves
                ' on to the next entry.
                If DownloadFile(entry) Then
                    HasUpdated = True
                End If
            Next
        End If

        If deletedFiles.Count > 0 Then
            UpdateStatus("Membersihkan file lama...")
            For Each oldFile As String In deletedFiles
                Try
                    ' A delete error, such as a locked file, is logged and skipped so that one
                    ' file cannot stop the cleanup.
                    If File.Exists(oldFile) Then File.Delete(oldFile)
                Catch ex As Exception
                    Debug.WriteLine("DeleteFile: " & ex.Message)
                End Try
            Next
            ' Removes directories that were empty or became empty through the deletions above.
            CleanEmptyDirectories(AppDir)
        End If

        ' Reached once the pass finishes, whether or not every download succeeded.
        DownloadSuccess = True
        UpdateStatus("Selesai." & vbCrLf & "Menjalankan aplikasi...")
        Thread.Sleep(800)
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. Reports without an Integer total are ignored, and the value is
    ''' clamped so it never exceeds Maximum.
    ''' </summary>
    Private Sub BW_Update_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BW_Update.ProgressChanged
        If e.UserState IsNot Nothing AndAlso TypeOf e.UserState Is Integer Then
            Dim total As Integer = CInt(e.UserState)
            If total > 0 Then
                PB.Maximum = total
                PB.Value = Math.Min(e.ProgressPercentage, total)
            End If
        End If
    End Sub

    Private Sub BW_Update_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BW_Update.RunWorkerCompleted
        LaunchMainApp()
    End Sub

    ''' <summary>
    ''' Starts the app through the shell with AppDir as its working directory. Every outcome,
    ''' including the error boxes, ends in Application.Exit, so the launcher never stays open.
    ''' </summary>
    Private Sub LaunchMainApp()
        Dim mainPath As String = Path.Combine(AppDir, MainExe)
        If File.Exists(mainPath) Then
            Try
                Process.Start(New ProcessStartInfo() With {
                    .FileName = mainPath,
                    .WorkingDirectory = AppDir,
                    .UseShellExecute = True
                })
            Catch ex As Exception
                MsgBox("Gagal menjalankan " & MainExe & vbCrLf & ex.Message, MsgBoxStyle.Critical, "TeltaVo")
            End Try
        Else
            MsgBox("File " & MainExe & " tidak ditemukan di " & AppDir, MsgBoxStyle.Critical, "TeltaVo")
        End If
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Returns Nothing only when the XML has no root element. Network and parse errors propagate to
    ''' the caller's Catch. Only "file" elements directly under the root are read.
    ''' </summary>
    Private Function DownloadManifest() As List(Of ManifestEntry)
        Dim results As New List(Of ManifestEntry)()
        Dim xmlDoc As New XmlDocument()
        ' With no resolver, external DTDs and entities referenced by the manifest are not fetched.
        xmlDoc.XmlResolver = Nothing
        Dim xmlContent As String
        Using client As New WebClient()
            client.Encoding = Encoding.UTF8
            client.Headers.Add("User-Agent", "TeltaVo/1.0")
            xmlContent = client.DownloadString(UpdateUrl)
            ' Strips a leading U+FEFF byte order mark, which would otherwise come before the XML
            ' declaration and make LoadXml fail.
            If xmlContent.Length > 0 AndAlso xmlContent(0) = ChrW(65279) Then
                xmlContent = xmlContent.Substring(1)
            End If
            xmlDoc.LoadXml(xmlContent)
        End Using

        Dim root As XmlElement = xmlDoc.DocumentElement
        If root Is Nothing Then Return Nothing
        For Each node As XmlNode In root.SelectNodes("file")
            Dim entry As New ManifestEntry()
            Dim pathAttr As XmlAttribute = node.Attributes("path")
            Dim hashAttr As XmlAttribute = node.Attributes("hash")
            Dim sizeAttr As XmlAttribute = node.Attributes("size")
            If pathAttr IsNot Nothing Then entry.RelativePath = pathAttr.Value
            If hashAttr IsNot Nothing Then entry.Hash = hashAttr.Value
            If sizeAttr IsNot Nothing Then
                Dim sz As Long = 0
                ' A failed parse leaves sz at 0.
                Long.TryParse(sizeAttr.Value, sz)
                entry.Size = sz
            End If
            ' Entries with no path, or whose path resolves outside AppDir (for example
            ' "..\x.exe"), are dropped, so later steps never see them.
            If entry.RelativePath <> "" AndAlso IsInsideAppDir(entry.RelativePath) Then results.Add(entry)
        Next
        Return results
    End Function

    ''' <summary>
    ''' Uses the same prefixed lowercase-hex format as the manifest. It returns Nothing when the
    ''' file is missing or unreadable, and callers treat that as a mismatch.
    ''' </summary>
    Private Function ComputeHash(filePath As String) As String
        If Not File.Exists(filePath) Then Return Nothing
        Try
            Using sha256 As New SHA256Managed()
                Using stream As New FileStream(filePath, FileMode.Open, FileAccess.Read, FileShare.Read)
                    Dim hashBytes() As Byte = sha256.ComputeHash(stream)
                    Return "sha256:" & BitConverter.ToString(hashBytes).Replace("-", "").ToLowerInvariant()
                End Using
            End Using
        Catch ex As Exception
            Debug.WriteLine("ComputeHash: " & ex.Message)
            Return Nothing
        End Try
    End Function

    Private Function IsInsideAppDir(relativePath As String) As Boolean
        Try
            ' The trailing separator blocks sibling prefixes: with AppDir "C:\App", the path
            ' "C:\AppData\x" does not start with "C:\App\". GetFullPath collapses ".." first, so
            ' "a\..\..\x" resolves to "C:\x" and is rejected.
            Dim baseFull As String = Path.GetFullPath(AppDir).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
            Dim targetFull As String = Path.GetFullPath(Path.Combine(AppDir, relativePath))
            Return targetFull.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Debug.WriteLine("IsInsideAppDir: " & ex.Message)
            Return False
        End Try
    End Function

    Private Function DownloadFile(entry As ManifestEntry) As Boolean
        If Not IsInsideAppDir(entry.RelativePath) Then Return False
        ' For example, ".../app/manifest.xml" combined with "lib\a.dll" gives ".../app/lib/a.dll".
        Dim downloadUrl As String = UpdateUrl.Replace("manifest.xml", "") & entry.RelativePath.Replace("\"c, "/"c)
        Dim localPath As String = Path.Combine(AppDir, entry.RelativePath)
        Dim localDir As String = Path.GetDirectoryName(localPath)
        ' A temporary name keeps the old file intact if the transfer fails or the hash does not
        ' match.
        Dim tempPath As String = localPath & ".download"
        Try
            If Not Directory.Exists(localDir) Then Directory.CreateDirectory(localDir)
            Using client As New WebClient()
                client.Headers.Add("User-Agent", "TeltaVo/1.0")
                client.DownloadFile(downloadUrl, tempPath)
            End Using

            Dim downloadedHash As String = ComputeHash(tempPath)
            If downloadedHash IsNot Nothing AndAlso downloadedHash.Equals(entry.Hash, StringComparison.OrdinalIgnoreCase) Then Return CommitDownload(tempPath, localPath)

            ' The second attempt overwrites the same temporary file.
            Using client As New WebClient()
                client.Headers.Add("User-Agent", "TeltaVo/1.0")
                client.DownloadFile(downloadUrl, tempPath)
            End Using
            downloadedHash = ComputeHash(tempPath)
            If downloadedHash IsNot Nothing AndAlso downloadedHash.Equals(entry.Hash, StringComparison.OrdinalIgnoreCase) Then Return CommitDownload(tempPath, localPath)
            Return False
        Catch ex As Exception
            Debug.WriteLine("DownloadFile: " & ex.Message & " URL: " & downloadUrl)
            Return False
        Finally
            Try
                If File.Exists(tempPath) Then File.Delete(tempPath)
            Catch ex As Exception
                Debug.WriteLine("DownloadFile cleanup: " & ex.Message)
            End Try
        End Try
    End Function

    ''' <summary>
    ''' The target is deleted first because File.Move fails when the destination exists. Errors
    ''' here, such as a locked target, reach DownloadFile's Catch and give False.
    ''' </summary>
    Private Function CommitDownload(tempPath As String, localPath As String) As Boolean
        If File.Exists(localPath) Then File.Delete(localPath)
        File.Move(tempPath, localPath)
        Return True
    End Function

    ''' <summary>
    ''' Works depth-first: children are cleaned before their parent is checked, so nested empty
    ''' folders go in one call. The root itself is never deleted.
    ''' </summary>
    Private Sub CleanEmptyDirectories(root As String)
        For Each subDir As String In Directory.GetDirectories(root)
            CleanEmptyDirectories(subDir)
            If Directory.Exists(subDir) AndAlso Directory.GetFileSystemEntries(subDir).Length = 0 Then
                Try
                    Directory.Delete(subDir)
                Catch ex As Exception
                    Debug.WriteLine("CleanEmptyDir: " & ex.Message)
                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' When called from the worker, it re-invokes itself on the UI thread, and Invoke blocks until
    ''' the label is set. DoEvents repaints the label immediately.
    ''' </summary>
    Private Sub UpdateStatus(text As String)
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of String)(AddressOf UpdateStatus), text)
        Else
            lblStatus.Text = text
            Application.DoEvents()
        End If
    End Sub

End Class
