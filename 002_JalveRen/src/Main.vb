Imports JalveRen.Online_DB
Imports System.Data.SqlClient
Imports System.IO
Public Module Main
    ''' <summary>
    ''' Visual styles are enabled before any form is created, then the tray app runs the message
    ''' loop.
    ''' </summary>
    Public Sub Main()
        ' 001 starts the program as Sync\Brirovia-Sync.exe beside Brirovia.exe. Mono, given that "\" path, takes
        ' another folder as the program's base (its assemblies are not found) and keeps its settings under that path:
        ' the program starts itself again on its own path.
        If AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c) <> Application.StartupPath Then
            Process.Start(Application.ExecutablePath)
            Return
        End If
        ' One copy runs: its id is kept in Brirovia-Sync.pid (under Mono the process is named "mono", so 001 does not
        ' find it by name: it starts the program again on each sync tick, and Stop Sync ends the one in the file).
        Dim pidFile = Path.Combine(Application.StartupPath, "Brirovia-Sync.pid")
        Try
            If File.Exists(pidFile) AndAlso Not Running(File.ReadAllText(pidFile)) Then File.Delete(pidFile)
            Using f As New StreamWriter(New FileStream(pidFile, FileMode.CreateNew))
                f.Write(Process.GetCurrentProcess().Id)
            End Using
        Catch ex As IOException
            Return
        End Try

        Application.EnableVisualStyles()
        Application.Run(New TrayApp)
        File.Delete(pidFile)

    End Sub

    Private Function Running(pid As String) As Boolean
        Try
            Return Not Process.GetProcessById(CInt(pid)).HasExited
        Catch ex As ArgumentException
            Return False
        End Try
    End Function

End Module
