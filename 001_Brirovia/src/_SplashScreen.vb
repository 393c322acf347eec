Imports System.Data.SqlClient

Namespace My
    ' Start of the program (application framework): the splash is the main form; it stays hidden
    ' after the start so that MDI_Parent can read its Version. The program ends through End
    ' (Login.btnBatal, DB_Attach.btnClose, MDI_Parent closing).
    Partial Friend Class MyApplication
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Brirovia._SplashScreen
        End Sub
    End Class
End Namespace

''' <summary>
''' Start-up splash: shows the version, checks in BW_Loader that the database of the settings can
''' be reached, then opens Login (after DB_Upgrade when the database is older than the program), or
''' DB_Attach in start-up mode when it cannot. DB_Attach shows it
''' again after an attach and starts SplashTimer and BW_Loader itself.
''' </summary>
Public Class _SplashScreen
    Inherits Form

    Friend Version As New Label With {.Dock = DockStyle.Bottom, .TextAlign = ContentAlignment.MiddleRight}
    Friend PB As New ProgressBar With {.Dock = DockStyle.Bottom, .Height = 8}
    Friend WithEvents SplashTimer As New Timer With {.Interval = 100}
    Friend WithEvents BW_Loader As New System.ComponentModel.BackgroundWorker

    Public Sub New()
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
        ShowInTaskbar = False
        ClientSize = New Size(420, 220)
        BackColor = Color.FromArgb(207, 221, 238)
        ' "Version " is 8 characters: MDI_Parent shows the text after them.
        Version.Text = "Version " & My.Application.Info.Version.ToString
        Controls.Add(New Label With {.Text = "Brirovia", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font("Segoe UI", 28, FontStyle.Bold)})
        Controls.Add(Version)
        Controls.Add(PB)
    End Sub

    Private Sub _SplashScreen_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        SplashTimer.Start()
        If Not BW_Loader.IsBusy Then BW_Loader.RunWorkerAsync()
    End Sub

    Private Sub SplashTimer_Tick(sender As Object, e As EventArgs) Handles SplashTimer.Tick
        PB.Value = (PB.Value + 5) Mod PB.Maximum
    End Sub

    ' Result: the DB_Ver of the database, 0 when it has none yet, -1 when it cannot be reached.
    Private Sub BW_Loader_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BW_Loader.DoWork
        ' The same connection string as SQL_Connection.Open, tried without its message box.
        Dim Conn_String As String = SQL_DB.SQL_Connection.ConnString()
        e.Result = -1.0
        Try
            Using Conn As New SqlConnection(Conn_String)
                Conn.Open()
                e.Result = 0.0
                Using cmd As New SqlCommand("SELECT DB_Ver FROM Ver", Conn)
                    e.Result = CDbl(cmd.ExecuteScalar())
                End Using
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ' My.Settings throws while its file cannot be read (e.g. a value with an unescaped "&"), and
    ' so does GlobalVariable, which reads it (hence the rest of the start in Open_Start): nothing
    ' can start, so the message (it names the file) ends the program, without the save on exit.
    Private Sub BW_Loader_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BW_Loader.RunWorkerCompleted
        SplashTimer.Stop()
        Hide()
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical)
            My.Application.SaveMySettingsOnExit = False
            Close()
        Else
            Open_Start(CDbl(e.Result))
        End If
    End Sub

    ' A database older than MinDBVer (a new one has none) is upgraded first, as MDI_Parent.CEK_VER
    ' does, then Login opens.
    Private Sub Open_Start(DB_Ver As Double)
        ' No activation can be verified here (nothing in the program derives the expected Code),
        ' so the program runs as a trial: Login's trial rule applies and Aktivasi opens.
        Status_Aktivasi = "Uji Coba"
        If DB_Ver < 0 Then
            DB_Attach.Status = ""
            DB_Attach.Show()
        ElseIf DB_Ver < MinDBVer Then
            AddHandler DB_Upgrade.FormClosed, Sub() Login.Show()
            DB_Upgrade.Show()
            DB_Upgrade.StartButton.PerformClick()
        Else
            Login.Show()
        End If
    End Sub
End Class
