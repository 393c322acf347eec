Imports System.IO
Imports System.Security.Cryptography
Imports System.Text.RegularExpressions
Imports Brirovia.My

' Semi online: what the POS queues in DataUploader goes to the online database through the sync program MDI_Parent
' starts (Sync\Brirovia-Sync.exe beside the program, 002 as built), and Upload Ulang queues what is missing online.
<Collection("sales")>
Public Class SyncTests
    Implements IDisposable
    Private ReadOnly fx As SalesFixture
    Private Shared ReadOnly App As MyProject.MyForms = MyProject.Forms
    Private Shared ReadOnly Online As String = "SyncOnline" & DateTime.Now.ToString("MMddHHmmss")
    Private Shared ReadOnly OnlineCs As String = "Data Source=127.0.0.1,1433;User ID=sa;Password=123456;Initial Catalog=" & Online
    Private Shared made As Boolean

    Public Sub New(f As SalesFixture)
        fx = f
        fx.Answer("OK")
        If Not made Then
            made = True
            SalesFixture.Exec("Data Source=127.0.0.1,1433;User ID=sa;Password=123456", "CREATE DATABASE [" & Online & "]")
            Dim sql = File.ReadAllText(Path.Combine(Here(), "..", "..", "001_Brirovia", "src", "DB Upgrade", "Optimize", "createTable.sql"))
            For Each batch In Regex.Split(sql, "^\s*GO\s*$", RegexOptions.Multiline)
                If batch.Trim <> "" Then SalesFixture.Exec(OnlineCs, batch)
            Next
        End If
        ' Settings › DB Performance: Semi Online, Auto Upload, the online server (ServerOnline).
        With MySettings.Default
            .SemiOnlineDB = True : .AutoUpload = True
            .OServer = "127.0.0.1,1433" : .OAuthentication = "SQL Server Authentication" : .OUserID = "sa" : .OPassword = "123456" : .ODBName = Online
        End With
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        MySettings.Default.SemiOnlineDB = False : MySettings.Default.AutoUpload = False
        App.MDI_Parent.TimerSync.Stop()
        fx.Scalar("DELETE FROM DataUploader")
    End Sub

    Private Shared Function Here(<Runtime.CompilerServices.CallerFilePath> Optional f As String = "") As String
        Return Path.GetDirectoryName(f)
    End Function

    Private Shared Function OnlineScalar(sql As String, ParamArray p() As Object) As Object
        Using c As New SqlConnection(OnlineCs), cmd As New SqlCommand(sql, c)
            For i = 0 To p.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, p(i))
            Next
            c.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Sub WaitFor(cond As Func(Of Boolean), seconds As Integer)
        Dim until = Date.Now.AddSeconds(seconds)
        While Not cond()
            If Date.Now > until Then Throw New TimeoutException()
            Application.DoEvents() : Threading.Thread.Sleep(50)
        End While
    End Sub

    ' The processes running the sync program of this folder (each is "mono" by name).
    Private Shared Function SyncProcesses(exe As String) As Integer()
        Return Directory.GetDirectories("/proc").Select(Function(d) Path.GetFileName(d)).Where(Function(d) d.All(AddressOf Char.IsDigit)).Where(
            Function(d)
                Try
                    Return File.ReadAllText("/proc/" & d & "/cmdline").Contains(exe)
                Catch ex As IOException
                    Return False
                End Try
            End Function).Select(Function(d) CInt(d)).ToArray
    End Function

    ' The sync program's own settings (its Setting window), where Mono keeps them for the copy in folder sync.
    Private Shared Sub SyncSettings(exe As String, ParamArray values() As String)
        Dim hash = BitConverter.ToString(SHA1.Create().ComputeHash(Text.Encoding.UTF8.GetBytes("file://" & exe))).Replace("-", "").ToLower()
        Dim dir = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Brirovia-Sync", "Brirovia-Sync.exe_Url_" & hash)
        Directory.CreateDirectory(dir)
        Dim t = "System.Configuration.{0}, System, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089"
        File.WriteAllText(Path.Combine(dir, "user.config"),
            "<?xml version=""1.0"" encoding=""utf-8""?><configuration><configSections><sectionGroup name=""userSettings"" type=""" & String.Format(t, "UserSettingsGroup") & """>" &
            "<section name=""JalveRen.My.MySettings"" type=""" & String.Format(t, "ClientSettingsSection") & """ requirePermission=""false"" /></sectionGroup></configSections>" &
            "<userSettings><JalveRen.My.MySettings>" & String.Concat(values.Select(Function(v) "<setting name=""" & v.Split("="c)(0) & """ serializeAs=""String""><value>" & v.Substring(v.IndexOf("="c) + 1) & "</value></setting>")) &
            "</JalveRen.My.MySettings></userSettings></configuration>")
    End Sub

    Private Sub ShowMain()
        fx.Answer("No")
        App.MDI_Parent.Show()
        fx.Answer("OK")
    End Sub

    <Fact>
    Public Sub PosSaleReachesTheOnlineDatabaseThroughTheSyncProgram()
        Dim sync = Path.Combine(Windows.Forms.Application.StartupPath, "Sync"), exe = Path.Combine(sync, "Brirovia-Sync.exe")
        Directory.CreateDirectory(sync)
        For Each f In Directory.GetFiles(Path.Combine(Here(), "..", "..", "build", "Brirovia", "Sync"))
            File.Copy(f, Path.Combine(sync, Path.GetFileName(f)), True)
        Next
        File.Delete(Path.Combine(sync, "Brirovia-Sync.pid"))
        SyncSettings(exe, "Server=127.0.0.1,1433", "Authentication=SQL Server Authentication", "UserID=sa", "Password=123456", "DBName=" & Online,
                     "ServerL=127.0.0.1,1433", "AuthenticationL=SQL Server Authentication", "UserIDL=sa", "PasswordL=123456", "DBNameL=" & fx.Db, "AutosyncTimer=1")

        App.Sales.Show()
        SalesFixture.Pump()
        Dim noFak = App.Sales.txtNoFak.Text
        App.Sales.txtKodeBarang.Text = "BRG1"
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(App.Sales.txtKodeBarang, {New KeyEventArgs(Keys.Enter)})
        App.Sales.BayarToolStripMenuItem.PerformClick()
        App.Payment.txtCash.Text = "10000"
        App.Payment.btnOK.PerformClick()
        App.Payment_CashBack.OK_Button.PerformClick()
        Assert.Equal(1, CInt(fx.Scalar("SELECT COUNT(*) FROM DataUploader WHERE TableName='JualHead' AND KeyVal=@p0", noFak)))

        Try
            ShowMain()
            App.MDI_Parent.RestartSync.PerformClick()
            WaitFor(Function() SyncProcesses(exe).Length = 1, 30)
            Dim running = SyncProcesses(exe)(0)
            WaitFor(Function() CInt(OnlineScalar("SELECT COUNT(*) FROM JualHead WHERE NoFaktur=@p0", noFak)) = 1, 150)
            Assert.Equal(5000D, CDec(OnlineScalar("SELECT Total FROM JualHead WHERE NoFaktur=@p0", noFak)))
            Assert.Equal(1, CInt(OnlineScalar("SELECT COUNT(*) FROM JualDetail WHERE NoFak=@p0", noFak)))
            WaitFor(Function() CInt(fx.Scalar("SELECT COUNT(*) FROM DataUploader")) = 0, 30)

            ' The countdown ends again: the copy running stays the only one.
            GetType(MDI_Parent).GetField("SyncCount", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(App.MDI_Parent, 1)
            WaitFor(Function() App.MDI_Parent.lblTimerSyncCount.Text = "55", 15)
            Assert.Equal({running}, SyncProcesses(exe))

            App.MDI_Parent.StopSync.PerformClick()
            WaitFor(Function() SyncProcesses(exe).Length = 0, 10)
        Finally
            For Each id In SyncProcesses(exe)
                Process.GetProcessById(id).Kill()
            Next
            File.Delete(Path.Combine(sync, "Brirovia-Sync.pid"))
        End Try
    End Sub

    <Fact>
    Public Sub UploadUlangQueuesOnlySalesMissingOnline()
        fx.Scalar("INSERT INTO JualHead (NoFaktur, TglFaktur, Total) VALUES ('UL-1', @p0, 10), ('UL-2', @p0, 20)", Date.Today)
        OnlineScalar("INSERT INTO JualHead (NoFaktur, TglFaktur, Total) VALUES ('UL-1', @p0, 10)", Date.Today)
        ShowMain()
        App.MDI_Parent.ReUpload.PerformClick()
        Dim up = App.DB_Uploader
        Assert.True(up.chkDiffOnly.Checked)
        up.btnUpload.PerformClick()
        Assert.Equal("Sukses", up.lblProcess.Text)
        Assert.Equal({"UL-2"}, {"UL-1", "UL-2"}.Where(Function(k) CInt(fx.Scalar("SELECT COUNT(*) FROM DataUploader WHERE TableName='JualHead' AND KeyVal=@p0", k)) > 0))
        up.Close()
    End Sub

    <Fact>
    Public Sub PickingTheAuthenticationOfTheOnlineServerSwitchesUserAndPassword()
        ShowMain()
        Dim so = App.ServerOnline
        so.Show()
        so.cmbAuthentication.SelectedIndex = so.cmbAuthentication.Items.IndexOf("Windows Authentication")
        Assert.False(so.txtUserID.Enabled Or so.txtPassword.Enabled)
        so.cmbAuthentication.SelectedIndex = so.cmbAuthentication.Items.IndexOf("SQL Server Authentication")
        Assert.True(so.txtUserID.Enabled And so.txtPassword.Enabled)
        so.Close()
    End Sub
End Class
