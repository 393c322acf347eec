' The Tool Bar view item and the automatic sync: TimerSync (started by Load when AutoUpload is on)
' counts down lblTimerSyncCount and then starts the sync program Sync\Brirovia-Sync.exe (the one
' Settings.btnSync launches and closing the main window ends); the lblSync menu stops it,
' restarts it now, or opens the downloader.
Partial Class MDI_Parent
    Inherits DevComponents.DotNetBar.Office2007Form

    Dim SyncCount As Integer = 60

    Private Sub ToolBarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToolBarToolStripMenuItem.Click
        ribbonControl.Visible = ToolBarToolStripMenuItem.Checked
    End Sub

    Private Sub TimerSync_Tick(sender As Object, e As EventArgs) Handles TimerSync.Tick
        SyncCount -= 1
        lblTimerSyncCount.Text = SyncCount.ToString
        If SyncCount > 0 Then Return
        SyncCount = 60
        If Process.GetProcessesByName("Brirovia-Sync").Length > 0 Then Return
        Try
            Process.Start(Application.StartupPath & "\Sync\Brirovia-Sync.exe", "")
        Catch ex As Exception
            HandleError(ex, , , False)
        End Try
    End Sub

    Private Sub StopSync_Click(sender As Object, e As EventArgs) Handles StopSync.Click
        TimerSync.Stop()
        Kill_Sync()
        lblTimerSyncCount.Text = "Stop"
    End Sub

    Private Sub RestartSync_Click(sender As Object, e As EventArgs) Handles RestartSync.Click
        Kill_Sync()
        SyncCount = 1
        TimerSync.Start()
    End Sub

    Private Sub Downloader_Click(sender As Object, e As EventArgs) Handles Downloader.Click
        With DB_Downloader
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
End Class
