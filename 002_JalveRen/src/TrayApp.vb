''' <summary>
''' The program's start: a tray icon whose menu opens the settings, the queue and the download
''' windows, and the Uploader emptying the DataUploader queue every AutosyncTimer minutes.
''' </summary>
Public Class TrayApp
    Inherits ApplicationContext
    Friend ReadOnly Tray As New NotifyIcon

    Public Sub New()
        Tray.ContextMenuStrip = New ContextMenuStrip
        Tray.ContextMenuStrip.Items.Add("Setting", Nothing, Sub() My.Forms.MainForm.Show())
        Tray.ContextMenuStrip.Items.Add("Upload", Nothing, Sub() DB_Uploader.Show())
        Tray.ContextMenuStrip.Items.Add("Download", Nothing, Sub() DB_Downloader.Show())
        Tray.ContextMenuStrip.Items.Add("Exit", Nothing, Sub() ExitThread())
        Tray.Icon = SystemIcons.Application
        Tray.Text = "Brirovia-Sync"
        Tray.Visible = True
        Uploader.TimerInsert.Interval = My.Settings.AutosyncTimer * 60000
        Uploader.TimerInsert.Start()
    End Sub

    Protected Overrides Sub ExitThreadCore()
        Tray.Visible = False
        MyBase.ExitThreadCore()
    End Sub
End Class
