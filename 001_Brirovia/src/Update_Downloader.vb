Imports System.Net
Public Class Update_Downloader
    ''' <summary>
    ''' One WebClient serves every download from this form, so the progress and completion handlers
    ''' attached at load apply to each run and to each cancel.
    ''' </summary>
    Dim WC As New WebClient
    ''' <summary>
    ''' FileURL must be set before either button is clicked; an invalid or missing URL makes the Uri
    ''' constructor throw, which the download button's Catch handles.
    ''' </summary>
    Public FileURL As String

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        StyleManager.ManagerStyle = My.Settings.Style
        ' Style values 0 to 9 each pick a background colour; any other value leaves the form's
        ' default colour.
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

        PB.Value = 0
        btnDownload.Text = "Download Sekarang"
        ' Added once here, not on each click: the button can start a download again after a cancel.
        AddHandler WC.DownloadProgressChanged, AddressOf ProgChanged
        AddHandler WC.DownloadFileCompleted, AddressOf wc_DownloadCompleted
    End Sub

    Private Sub wc_DownloadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        ' A cancelled download also lands in the Else branch, so pressing Batalkan shows the
        ' failure message.
        If e.Error Is Nothing AndAlso Not e.Cancelled Then
            Msg = MsgBox("Download Sukses. Jalankan Update Sekarang ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If Msg = MsgBoxResult.Yes Then
                ' The flag is set before the exit click so it is already true when the exit
                ' handler runs.
                MDI_Parent.ClosetoUpdate = True
                MDI_Parent.ExitToolStripMenuItem.PerformClick()
            End If
        Else
            MsgBox("Download Gagal")
        End If

    End Sub

    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        ' The button caption is the form's only state: "Download Sekarang" means idle and
        ' "Batalkan" means a download is running.
        If btnDownload.Text = "Download Sekarang" Then

            btnDownload.Text = "Batalkan"

            Dim SFD As New SaveFileDialog
            Try
                Dim strExeFilePath As String = Application.StartupPath & "\Brirovia Updater.exe"

                ' Any earlier updater in the startup folder is removed so the download writes a
                ' fresh file at that path.
                If IO.File.Exists(strExeFilePath) = True Then
                    My.Computer.FileSystem.DeleteFile(strExeFilePath)
                End If

                WC.DownloadFileAsync(New Uri(FileURL), strExeFilePath)

            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                ' Restoring the caption lets the next click try the download again.
                btnDownload.Text = "Download Sekarang"
            End Try


        Else
            WC.CancelAsync()
            btnDownload.Text = "Download Sekarang"
        End If

    End Sub
    Private Sub ProgChanged(ByVal sender As Object, ByVal e As Net.DownloadProgressChangedEventArgs)
        PB.Value = e.ProgressPercentage
        ' For example, 5,242,880 bytes received shows as 5.00 MB (5242880 / 1024 / 1024).
        lblln.Text = String.Format("{0} MB's of {1} MB", ((CDec(e.BytesReceived) / 1024) / 1024).ToString("0.00"), ((CDec(e.TotalBytesToReceive) / 1024) / 1024).ToString("0.00"))

    End Sub

    Private Sub btnManualDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManualDownload.Click
        ' The URL is opened with the system's default handler, and then the application exits with
        ' the update flag set.
        System.Diagnostics.Process.Start(FileURL)
        MDI_Parent.ClosetoUpdate = True
        MDI_Parent.ExitToolStripMenuItem.PerformClick()
    End Sub
End Class
