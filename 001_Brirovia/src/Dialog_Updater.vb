''' <summary>
''' Asks whether to download a newer version: lblVersi names it, RTB shows the changelog; OK
''' starts Update_Downloader (MDI_Parent.CheckUpdateManual and the update worker).
''' </summary>
Public Class Dialog_Updater

End Class
