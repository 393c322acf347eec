Imports System.Configuration
Imports System.Data.SqlClient
Imports System.Reflection
Imports Brirovia.My

' The program's start from its main form, the splash, with settings that point at a new, empty
' database of the SQL Server stand-in: the splash runs DB_Upgrade, which builds the schema, then
' Login opens.
Public Class SplashFixture
    Public ReadOnly Db As String = "StartT" & Date.Now.ToString("MMddHHmmss")

    Public Sub New()
        UI.Start()
        Using c As New SqlConnection("Data Source=127.0.0.1,1433;User ID=sa;Password=123456;"), cmd As New SqlCommand("CREATE DATABASE [" & Db & "]", c)
            c.Open()
            cmd.ExecuteNonQuery()
        End Using
        ' Under the test runner StartupPath is the runner's folder (see StartFixture); a DB_Upgrade
        ' that an earlier MDI_Parent left open goes first.
        MyProject.Forms.DB_Upgrade = Nothing
        Dim up = MyProject.Forms.DB_Upgrade
        For Each f In {"SQLFile", "LOG"}
            Dim fi = up.GetType().GetField(f, BindingFlags.NonPublic Or BindingFlags.Instance)
            fi.SetValue(up, CStr(fi.GetValue(up)).Replace(Windows.Forms.Application.StartupPath, Path.GetDirectoryName(GetType(SplashFixture).Assembly.Location)))
        Next
        With MySettings.Default
            .TCP = False : .Server = "127.0.0.1,1433" : .Authentication = "SQL Server Authentication"
            .UserID = "sa" : .Password = "123456" : .DBName = Db
            ' AutoUpdate is on by default: MDI_Parent's update check asks this machine's update server.
            .Update_URL = "http://127.0.0.1:8080"
        End With
        MyProject.Forms.Login.Hide()
        Splash()
        WaitFor(Function() MyProject.Forms.DB_Upgrade.Visible AndAlso MyProject.Forms.DB_Upgrade.PB.Value = 100 AndAlso MyProject.Forms.DB_Upgrade.StartButton.Enabled, 300)
        MyProject.Forms.DB_Upgrade.OKButton.PerformClick()
        WaitFor(Function() MyProject.Forms.Login.Visible AndAlso Not MyProject.Forms.Login.CP.Visible, 120)
        ' Under the runner My.Application.Info is the runner's, so DB_Upgrade stamped its version:
        ' the database gets the program's, as Brirovia.exe leaves it, so a later splash finds it current.
        Dim ver As New SqlCommand("UPDATE Ver SET DB_Ver = @v")
        ver.Parameters.AddWithValue("@v", CStr(GlobalVariable.MinDBVer))
        SQL_Safe.ExecuteNonQuerySafe(ver)
    End Sub

    ' The splash as the program shows it at its start (a new splash starts its check when shown).
    ' Its worker reports back on this thread, as in the program (a test method has xunit's context).
    Public Shared Sub Splash()
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        With MyProject.Forms._SplashScreen
            .Show()
            .PB.Value = 0
            .SplashTimer.Start()
            If Not .BW_Loader.IsBusy Then .BW_Loader.RunWorkerAsync()
        End With
    End Sub
End Class

Public Class StartupTests
    Implements IClassFixture(Of SplashFixture)

    Private Shared Sub LogIn()
        Dim l = MyProject.Forms.Login
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        l.Show()
        WaitFor(Function() Not l.CP.Visible, 120)
        l.txtUser.Text = "admin"
        l.txtPassword.Text = "admin"
        Dialogs(Sub() l.btnLogin.PerformClick())
    End Sub

    Private Shared Sub Click(b As DevComponents.DotNetBar.ButtonItem)
        GetType(DevComponents.DotNetBar.ButtonItem).GetMethod("RaiseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b, Nothing)
    End Sub

    <Fact>
    Public Sub SettingsNobodyChangedKeepTheirDefaultsAcrossASaveAndAReload()
        Dim s = MySettings.Default
        Dim before = s.Properties.Cast(Of SettingsProperty).ToDictionary(Function(p) p.Name, Function(p) s(p.Name))
        s.Save()
        s.Reload()
        Assert.Equal("K1", s.Terminal_ID)
        For Each kv In before
            Assert.Equal(kv.Value, s(kv.Key))
        Next
    End Sub

    ' A log-in loads the lists that forms bind to, with the items, before any form opened Settings.
    <Fact>
    Public Sub LogInLoadsTheLocationsAndTheCashAccounts()
        For Each t In {GlobalVariable.dtLokasi, GlobalVariable.dtAkun, GlobalVariable.dtAkunBank, GlobalVariable.dtSupplierStartup}
            t.Reset()
        Next
        MyProject.Forms.Login = Nothing
        LogIn()
        Dim m = MyProject.Forms.MDI_Parent
        Click(m.btnLokasi)
        Assert.Equal("TK", CStr(MyProject.Forms.Lokasi.DGX(0, 0).Value))
        MyProject.Forms.Lokasi.Close()
        m.mnuPembelian.PerformClick()
        MyProject.Forms.Purchase_List.btnNew.PerformClick()
        Try
            Assert.Equal(MySettings.Default.Kas, CStr(MyProject.Forms.Purchase.cboAkun.SelectedValue))
        Finally
            MyProject.Forms.Purchase.Close()
            MyProject.Forms.Purchase_List.Close()
        End Try
    End Sub

    ' No activation can be verified, so the start sets the trial status: Login's trial rule holds
    ' and Aktivasi opens; its check asks the activation server, which refuses.
    <Fact>
    Public Sub TheStartRunsAsATrialAndAktivasiIsRefused()
        GlobalVariable.Status_Aktivasi = Nothing
        MyProject.Forms.Login.Hide()
        SplashFixture.Splash()
        WaitFor(Function() MyProject.Forms.Login.Visible)
        Assert.Equal("Uji Coba", GlobalVariable.Status_Aktivasi)
        MyProject.Forms.MDI_Parent.btnPerusahaan.Enabled = True
        LogIn()
        Assert.False(MyProject.Forms.MDI_Parent.btnPerusahaan.Enabled)
        MySettings.Default.Api_URL = "http://127.0.0.1:9"
        Click(MyProject.Forms.MDI_Parent.btnAktivasi)
        Dim a = MyProject.Forms.Aktivasi
        Assert.True(a.Visible)
        Assert.Contains(Dialogs(Sub() a.btnCek.PerformClick()), Function(t) t.StartsWith("Tidak Bisa Terhubung"))
        a.Close()
    End Sub

    <Fact>
    Public Sub ClosingServerSettingOfTheStartGoesBackToTheStart()
        MyProject.Forms.Login.Hide()
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim a = MyProject.Forms.DB_Attach
        a.Status = ""
        a.Show()
        a.btnServer.PerformClick()
        Assert.True(MyProject.Forms.Server.Visible)
        MyProject.Forms.Server.btnClose.PerformClick()
        WaitFor(Function() MyProject.Forms.Login.Visible)
    End Sub

    ' Server Setting saved as it opened keeps the saved SQL Server authentication the start logs in with.
    <Fact>
    Public Sub ServerSettingSavedUnchangedKeepsTheSqlServerAuthentication()
        Dim a = MyProject.Forms.DB_Attach
        a.Status = "Setting"
        a.Show()
        Try
            Dialogs(Sub() a.btnSave.PerformClick())
            Assert.Equal("SQL Server Authentication", MySettings.Default.Authentication)
        Finally
            a.Close()
            MySettings.Default.Authentication = "SQL Server Authentication"
        End Try
    End Sub

    ' A settings file that can't be read (an unescaped "&") ends the splash in a message that
    ' names the file, instead of a wait with no window.
    <Fact>
    Public Sub UnreadableSettingsEndTheSplashInAMessage()
        MySettings.Default.Save()
        Dim config = Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "user.config", SearchOption.AllDirectories).
            First(Function(f) File.ReadAllText(f).Contains("Brirovia.My.MySettings"))
        Dim good = File.ReadAllText(config)
        MyProject.Forms.Login.Hide()
        Dim splash = MyProject.Forms._SplashScreen
        Try
            File.WriteAllText(config, good.Replace("<userSettings>", "<userSettings>&"))
            MySettings.Default.Reload()
            Seen.Clear()
            SplashFixture.Splash()
            WaitFor(Function() splash.IsDisposed)
            Assert.Contains(Seen, Function(t) t.Contains(config))
            Assert.False(MyProject.Forms.Login.Visible)
        Finally
            File.WriteAllText(config, good)
            MySettings.Default.Reload()
        End Try
    End Sub
End Class
