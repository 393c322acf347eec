Imports System.Reflection
Imports System.Data.SqlClient
Imports Brirovia.My

' Message boxes and dialogs the program opens while a test runs: a timer answers them (Yes to the
' program's own questions, No to "open the log file?", else OK) and keeps their texts.
Public Module UI
    Public ReadOnly Seen As New List(Of String)
    Public Answer As Func(Of Form, Boolean) = Function(f) False
    Private WithEvents T As Timer

    Public Sub Start()
        T = New Timer With {.Interval = 100, .Enabled = True}
    End Sub

    Private Sub T_Tick(sender As Object, e As EventArgs) Handles T.Tick
        For Each f In Windows.Forms.Application.OpenForms.Cast(Of Form).ToList()
            If Answer(f) Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                Dim text = CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                Seen.Add(text)
                Dim pick = If(text.Contains("Buka Log File"), "No", "Yes")
                Dim b = f.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.Text.Replace("&", "") = pick)
                If b Is Nothing Then b = f.Controls.OfType(Of Button).FirstOrDefault()
                If b IsNot Nothing Then b.PerformClick() Else f.Close()
            ElseIf f.GetType().Name = "Marketing_KeikoPOS" Then
                f.Close()
            End If
        Next
    End Sub

    ' Pumps messages until cond holds (the program's background workers report on this thread).
    Public Sub WaitFor(cond As Func(Of Boolean), Optional seconds As Integer = 60)
        Dim until = Date.Now.AddSeconds(seconds)
        While Not cond()
            If Date.Now > until Then Throw New TimeoutException("waited in vain; dialogs: " & String.Join(" | ", Seen))
            Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Public Function Dialogs(act As Action) As List(Of String)
        Seen.Clear()
        act()
        WaitFor(Function() True)
        For i = 1 To 10 : Windows.Forms.Application.DoEvents() : Threading.Thread.Sleep(20) : Next
        Return Seen.ToList()
    End Function

    Public Function Scalar(sql As String) As Object
        Return SQL_Safe.ExecuteScalarSafe(New SqlCommand(sql))
    End Function
End Module

' The program's start on a fresh database of the SQL Server stand-in (started by .ci/run): attach
' creates it, the splash finds it empty and runs DB_Upgrade, which builds the schema and the seeded
' user; then Login opens.
Public Class StartFixture
    Public Shared ReadOnly Db As String = "BrvTest" & Date.Now.ToString("MMddHHmmss")

    Public Sub New()
        UI.Start()
        ' DB_Upgrade takes DBVer when it is made: at the program's start none is read yet, but a
        ' log-in of an earlier test read its database's (newer than the legacy scripts, skipped then).
        GlobalVariable.DBVer = 0
        ' Under the test runner StartupPath is the runner's folder: the schema scripts are read
        ' from this test's output folder instead.
        Dim up = MyProject.Forms.DB_Upgrade
        For Each f In {"SQLFile", "LOG"}
            Dim fi = up.GetType().GetField(f, BindingFlags.NonPublic Or BindingFlags.Instance)
            fi.SetValue(up, CStr(fi.GetValue(up)).Replace(Windows.Forms.Application.StartupPath, Path.GetDirectoryName(GetType(StartFixture).Assembly.Location)))
        Next
        With MySettings.Default
            .TCP = False : .Server = "127.0.0.1,1433" : .Authentication = "SQL Server Authentication"
            .UserID = "sa" : .Password = "123456" : .DBName = "none" : .Backup = Path.GetTempPath()
            ' AutoUpdate is on by default: MDI_Parent's update check asks this machine's update server.
            .Update_URL = "http://127.0.0.1:8080"
        End With
        Dim a = MyProject.Forms.DB_Attach
        a.Show()
        a.cmbAuthentication.Text = "SQL Server Authentication"
        a.txtLocation.Text = Path.Combine(Path.GetTempPath(), Db & ".mdf")
        a.txtDBName.Text = Db
        a.btnAttach.PerformClick()
        WaitFor(Function() MyProject.Forms.DB_Upgrade.Visible AndAlso MyProject.Forms.DB_Upgrade.PB.Value = 100 AndAlso MyProject.Forms.DB_Upgrade.StartButton.Enabled, 300)
        MyProject.Forms.DB_Upgrade.OKButton.PerformClick()
        WaitFor(Function() MyProject.Forms.Login.Visible AndAlso Not MyProject.Forms.Login.CP.Visible, 120)
    End Sub
End Class

Public Class BriroviaTests
    Implements IClassFixture(Of StartFixture)

    Private Shared Function LogIn(user As String, password As String) As List(Of String)
        Dim l = MyProject.Forms.Login
        l.Show()
        l.txtUser.Text = user
        l.txtPassword.Text = password
        Return Dialogs(Sub() l.btnLogin.PerformClick())
    End Function

    <Fact>
    Public Sub StartBuildsTheDatabaseAndTheSeededUserLogsIn()
        Assert.Equal(MySettings.Default.DBName, StartFixture.Db)
        LogIn("admin", "admin")
        Assert.True(MyProject.Forms.MDI_Parent.Visible)
        Assert.Equal("admin", GlobalVariable.User_Name)
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        GlobalVariable.User_Name = ""
        Assert.Contains("Password salah!", LogIn("admin", "wrong"))
        Assert.Equal("", MyProject.Forms.Login.txtPassword.Text)
    End Sub

    <Fact>
    Public Sub SettingsAreSavedAndReadBack()
        Dim s = MyProject.Forms.Settings
        s.Show()
        s.txtUsaha.Text = "TOKO UJI" : s.txtPembulatan.Text = "500" : s.cboNota.Text = "Medium"
        Assert.Contains("Pengaturan Tersimpan", Dialogs(Sub() s.btnSave.PerformClick()))
        s.Close()
        MyProject.Forms.Settings = Nothing
        s = MyProject.Forms.Settings
        s.Show()
        Assert.Equal("TOKO UJI", s.txtUsaha.Text)
        Assert.Equal(500, Val(s.txtPembulatan.Text))
        Assert.Equal(500, CDbl(Scalar("SELECT Pembulatan FROM My_Setting")))
        s.Close()
    End Sub

    ' The file dialogs are accepted as they open (Mono draws them as forms of their own).
    Private Shared Sub AcceptFileDialogs(path As String)
        Answer = Function(f)
                     If f.GetType().Namespace <> "System.Windows.Forms" OrElse f.GetType().Name = "MessageBoxForm" Then Return False
                     Dim all = Flatten(f).ToList()
                     Dim ok = all.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Save" OrElse b.Text.Replace("&", "") = "Open")
                     If ok Is Nothing Then Return False
                     Dim box = all.OfType(Of ComboBox).FirstOrDefault(Function(c) c.Text.EndsWith(".Bak") OrElse c.Text = "")
                     If box IsNot Nothing Then box.Text = path
                     ok.PerformClick()
                     Return True
                 End Function
    End Sub

    Private Shared Function Flatten(c As Control) As IEnumerable(Of Control)
        Return {c}.Concat(c.Controls.Cast(Of Control).SelectMany(Function(x) Flatten(x)))
    End Function

    <Fact>
    Public Sub BackupIsWrittenAndRestored()
        Dim bak = Path.Combine(Path.GetTempPath(), StartFixture.Db & ".Bak")
        Dim m = MyProject.Forms.DB_Maintenance
        m.Show()
        AcceptFileDialogs(bak)
        Try
            Assert.Contains("All Process Successfully Done", Dialogs(Sub() m.btnbackup.PerformClick()))
            Assert.True(File.Exists(bak))
            SQL_Safe.ExecuteNonQuerySafe(New SqlCommand("INSERT INTO Lokasi (Kode, Nama) VALUES ('ZZ', 'Sesudah Backup')"))
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM Lokasi WHERE Kode='ZZ'")))
            Dialogs(Sub() m.btnRestore.PerformClick())
        Finally
            Answer = Function(f) False
        End Try
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM Lokasi WHERE Kode='ZZ'")))
    End Sub

    ' A backup cancelled in its file dialog leaves the earlier backup file where it is.
    <Fact>
    Public Sub CancelledBackupKeepsTheEarlierBackupFile()
        Dim bak = Path.Combine(Environment.CurrentDirectory, "Brirovia.Bak")
        File.WriteAllText(bak, "earlier backup")
        Dim m = MyProject.Forms.DB_Maintenance
        m.Show()
        Answer = Function(f)
                     If f.GetType().Namespace <> "System.Windows.Forms" OrElse f.GetType().Name = "MessageBoxForm" Then Return False
                     Dim cancel = Flatten(f).OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Cancel")
                     If cancel Is Nothing Then Return False
                     cancel.PerformClick()
                     Return True
                 End Function
        Try
            Dialogs(Sub() m.btnbackup.PerformClick())
            Assert.True(File.Exists(bak))
        Finally
            Answer = Function(f) False
            File.Delete(bak)
        End Try
    End Sub

    ' A full CSV replace whose load fails keeps the items: a row without a code fails the staging, a code
    ' given twice fails the insert into Barang after its delete.
    <Theory>
    <InlineData(",Teh 1kg")>
    <InlineData("IMP2,Teh 1kg")>
    Public Sub CsvReplaceWhoseLoadFailsKeepsTheItems(codeAndName As String)
        SQL_Safe.ExecuteNonQuerySafe(New SqlCommand("INSERT INTO Barang (Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Harga_GS,Harga_DO,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Point_Enabled) VALUES " &
                                                     "('IMP1','Gula 1kg',1,'PCS',0,10000,12000,13000,12000,12000,0,0,1,0,'-',1,1,'',1)"))
        Dim csv = Path.Combine(Path.GetTempPath(), StartFixture.Db & ".csv")
        File.WriteAllText(csv, "Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Harga_GS,Point_Enabled,Harga_DO" & vbLf &
                               String.Concat(Enumerable.Repeat(codeAndName & ",1,PCS,0,9000,11000,12000,0,0,TRUE,0,-,TRUE,TRUE,,11000,TRUE,11000" & vbLf, 2)))
        ' A fresh dialog, whose file box does not keep the file of an earlier test.
        MyProject.Forms.Dialog_Import = Nothing
        AcceptFileDialogs(csv)
        Try
            Dialogs(Sub() MyProject.Forms.Dialog_Import.CSV_Replace())
        Finally
            Answer = Function(f) False
        End Try
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM Barang WHERE Kode='IMP1'")))
    End Sub

    ' A partial CSV replace puts the file's item in place of the one with its code; when the insert
    ' fails on a code given twice, the item is kept as it was.
    <Theory>
    <InlineData(1, "Teh 1kg")>
    <InlineData(2, "Gula 1kg")>
    Public Sub CsvPartialReplaceReplacesTheItemsOfTheFile(times As Integer, expected As String)
        SQL_Safe.ExecuteNonQuerySafe(New SqlCommand("DELETE FROM Barang WHERE Kode='IMP5'"))
        SQL_Safe.ExecuteNonQuerySafe(New SqlCommand("INSERT INTO Barang (Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Harga_GS,Harga_DO,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Point_Enabled) VALUES " &
                                                     "('IMP5','Gula 1kg',1,'PCS',0,10000,12000,13000,12000,12000,0,0,1,0,'-',1,1,'',1)"))
        Dim csv = Path.Combine(Path.GetTempPath(), StartFixture.Db & "-partial.csv")
        File.WriteAllText(csv, "Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Harga_GS,Point_Enabled,Harga_DO" & vbLf &
                               String.Concat(Enumerable.Repeat("IMP5,Teh 1kg,1,PCS,0,9000,11000,12000,0,0,TRUE,0,-,TRUE,TRUE,,11000,TRUE,11000" & vbLf, times)))
        ' A fresh dialog, whose file box does not keep the file of an earlier test.
        MyProject.Forms.Dialog_Import = Nothing
        AcceptFileDialogs(csv)
        Try
            Dialogs(Sub() MyProject.Forms.Dialog_Import.CSV_Partial_Replace())
        Finally
            Answer = Function(f) False
        End Try
        Assert.Equal(expected, CStr(Scalar("SELECT Nama FROM Barang WHERE Kode='IMP5'")))
    End Sub

    ' A CSV add whose insert fails on a new code given twice reports the failure, not a success.
    <Fact>
    Public Sub CsvAddWhoseInsertFailsIsNotReportedImported()
        Dim csv = Path.Combine(Path.GetTempPath(), StartFixture.Db & "-add.csv")
        File.WriteAllText(csv, "Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Harga_GS,Point_Enabled,Harga_DO" & vbLf &
                               String.Concat(Enumerable.Repeat("IMP7,Kopi 1kg,1,PCS,0,9000,11000,12000,0,0,TRUE,0,-,TRUE,TRUE,,11000,TRUE,11000" & vbLf, 2)))
        ' A fresh dialog, whose file box does not keep the file of an earlier test.
        MyProject.Forms.Dialog_Import = Nothing
        AcceptFileDialogs(csv)
        Dim seen As List(Of String)
        Try
            seen = Dialogs(Sub() MyProject.Forms.Dialog_Import.CSV_Add())
        Finally
            Answer = Function(f) False
        End Try
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM Barang WHERE Kode='IMP7'")))
        Assert.DoesNotContain(seen, Function(t) t.StartsWith("Sukses Import"))
    End Sub

    ' Saving the extra details of a customer whose insert fails (here the table lacks a column the
    ' insert names) keeps the stored details.
    <Fact>
    Public Sub CustomerDetailsWhoseSaveFailsAreKept()
        SQL_Safe.ExecuteNonQuerySafe(New SqlCommand("INSERT INTO Customer_Extended (Kode,CP,email,KodePos,Kelurahan,Kecamatan,Kab_Kota,Provinsi,KTP) VALUES ('CE1','Budi','-','-','-','-','-','-','-')"))
        Dim f = MyProject.Forms.Customer_Extended
        f.txtKode.Text = "CE1"
        f.CEK_Customer()
        f.Show()
        f.txtCP.Text = "Ani"
        SQL_Safe.ExecuteNonQuerySafe(New SqlCommand("EXEC sp_rename 'Customer_Extended.KTP', 'KTP_Lama', 'COLUMN'"))
        Try
            Dialogs(Sub() f.btnSimpan.PerformClick())
        Finally
            SQL_Safe.ExecuteNonQuerySafe(New SqlCommand("EXEC sp_rename 'Customer_Extended.KTP_Lama', 'KTP', 'COLUMN'"))
            f.Close()
        End Try
        Assert.Equal("Budi", CStr(Scalar("SELECT CP FROM Customer_Extended WHERE Kode='CE1'")))
    End Sub

    ' A point row whose update fails (here the table lacks a column the update names) is not
    ' reported as saved.
    <Fact>
    Public Sub PointRowWhoseSaveFailsIsNotReportedSaved()
        SQL_Safe.ExecuteNonQuerySafe(New SqlCommand("INSERT INTO Point VALUES ('PT1','2026-01-01','2027-01-01',1000,5)"))
        Dim f = MyProject.Forms.Customer_Point
        f.txtKode.Text = "PT1"
        f.Show()
        SQL_Safe.ExecuteNonQuerySafe(New SqlCommand("EXEC sp_rename 'Point.Conversion', 'Conversion_Lama', 'COLUMN'"))
        Dim seen As List(Of String)
        Try
            seen = Dialogs(Sub() f.btnSimpan.PerformClick())
        Finally
            SQL_Safe.ExecuteNonQuerySafe(New SqlCommand("EXEC sp_rename 'Point.Conversion_Lama', 'Conversion', 'COLUMN'"))
        End Try
        Assert.Contains(seen, Function(t) t.Contains("Terjadi kesalahan"))
        Assert.DoesNotContain("Data Tersimpan", seen)
    End Sub

    <Fact>
    Public Sub RightsOfARestrictedLevelHideItsMenusForItsUser()
        Dim h = MyProject.Forms.Hak_AksesFrm
        h.Show()
        h.cboLevel.Text = "Gudang"
        For i = 0 To h.lstHak.Items.Count - 1
            h.lstHak.SetItemChecked(i, h.lstHak.Items(i).ToString <> "Barang")
        Next
        Dialogs(Sub() h.btnSimpan.PerformClick())
        Dim u = MyProject.Forms.Users
        u.Show()
        u.txtUserID.Text = "G01" : u.txtUserName.Text = "gudang1" : u.txtPassword.Text = "rahasia" : u.cboLevel.Text = "Gudang"
        Dialogs(Sub() u.btnSimpan.PerformClick())
        LogIn("gudang1", "rahasia")
        Assert.Equal("Gudang", GlobalVariable.Level)
        Assert.False(MyProject.Forms.MDI_Parent.btnBarang.Visible)
        Assert.True(MyProject.Forms.MDI_Parent.btnJenis.Visible)
    End Sub

    <Fact>
    Public Sub UsersListsTheLevelsAndTheLocations()
        Dim u = MyProject.Forms.Users
        u.Show()
        Assert.Contains("Administrator", u.cboLevel.Items.Cast(Of String))
        Assert.Contains("TK", u.cboLokasi.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub PasswordChangeTakesTheNewAndRefusesAWrongOld()
        Dim u = MyProject.Forms.Users
        u.Show()
        u.txtUserID.Text = "P01" : u.txtUserName.Text = "pass1" : u.txtPassword.Text = "lama" : u.cboLevel.Text = "Administrator"
        Dialogs(Sub() u.btnSimpan.PerformClick())
        LogIn("pass1", "lama")
        Dim p = MyProject.Forms.UbahPassword
        p.Show()
        p.txtLama.Text = "salah" : p.txtBaru.Text = "baru" : p.txtBaru2.Text = "baru"
        Assert.Contains("Password lama salah!", Dialogs(Sub() p.btnSimpan.PerformClick()))
        p.txtLama.Text = "lama"
        Assert.Contains("Password Tersimpan", Dialogs(Sub() p.btnSimpan.PerformClick()))
        Assert.Contains("Password salah!", LogIn("pass1", "lama"))
        LogIn("pass1", "baru")
        Assert.Equal("pass1", GlobalVariable.User_Name)
    End Sub

    <Fact>
    Public Sub UpdateIsFoundAndDownloadedFromTheUpdateServer()
        Dim listener As New Net.HttpListener()
        Dim port = 18000 + New Random().Next(1000)
        Dim url = "http://127.0.0.1:" & port
        listener.Prefixes.Add(url & "/")
        listener.Start()
        Dim serve As AsyncCallback = Nothing
        serve = Sub(r)
                    Try
                        Dim ctx = listener.EndGetContext(r)
                        listener.BeginGetContext(serve, Nothing)
                        Dim b = Text.Encoding.UTF8.GetBytes(If(ctx.Request.Url.AbsolutePath = "/updater/Brirovia",
                            "{""link"":""" & url & "/Brirovia.exe"",""versions"":[{""lattest"":99.5,""note"":""Baru""}]}", "new program"))
                        ctx.Response.OutputStream.Write(b, 0, b.Length)
                        ctx.Response.Close()
                    Catch
                    End Try
                End Sub
        listener.BeginGetContext(serve, Nothing)
        MySettings.Default.Update_URL = url
        Dim target = Path.Combine(Windows.Forms.Application.StartupPath, "Brirovia Updater.exe")
        If File.Exists(target) Then File.Delete(target)
        Dim offered = "", asked = ""
        Answer = Function(f)
                     If TypeOf f Is Dialog_Updater Then
                         offered = DirectCast(f, Dialog_Updater).lblVersi.Text & " " & DirectCast(f, Dialog_Updater).RTB.Text
                         DirectCast(f, Dialog_Updater).btnOK.PerformClick()
                         Return True
                     End If
                     If f.GetType().Name <> "MessageBoxForm" Then Return False
                     asked = CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                     Dim b = f.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.Text.Replace("&", "") = "No")
                     If b Is Nothing Then b = f.Controls.OfType(Of Button).First()
                     b.PerformClick()
                     Return True
                 End Function
        Try
            Dialogs(Sub() GetType(DevComponents.DotNetBar.ButtonItem).GetMethod("RaiseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(MyProject.Forms.MDI_Parent.btnUpdate, Nothing))
            WaitFor(Function() asked <> "")
        Finally
            Answer = Function(f) False
            listener.Stop()
            MyProject.Forms.Update_Downloader.Close()
        End Try
        Assert.Contains("99.50 Tersedia", offered)
        Assert.Contains("Baru", offered)
        Assert.Contains("Download Sukses", asked)
        Assert.Equal("new program", File.ReadAllText(target))
    End Sub

    <Fact>
    Public Sub QueryRunnerShowsTheRowsOfAQuery()
        Dim q = MyProject.Forms.QueryRunner
        q.Show()
        q.txtQuery.Text = "SELECT UserName FROM Users WHERE UserName='admin'"
        q.btnRun.PerformClick()
        Assert.Equal("admin", CStr(DirectCast(q.DGX.DataSource, DataTable).Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub ResetJurnalDeletesThePeriodOnly()
        For Each d In {"2026-01-10", "2026-03-10"}
            SQL_Safe.ExecuteNonQuerySafe(New SqlCommand("INSERT INTO Jurnal_Head (No_Trx, Tanggal) VALUES ('RJ" & d & "', '" & d & "')"))
        Next
        GlobalVariable.LockDate = New Date(2000, 1, 1)
        Dim r = MyProject.Forms.Reset_Jurnal
        r.Show()
        r.dtDari.Value = New Date(2026, 1, 1) : r.dtSampai.Value = New Date(2026, 1, 31)
        Dialogs(Sub() r.btnReset.PerformClick())
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM Jurnal_Head WHERE No_Trx='RJ2026-01-10'")))
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM Jurnal_Head WHERE No_Trx='RJ2026-03-10'")))
    End Sub

    <Fact>
    Public Sub CompanyDataSavedFromThePerusahaanMenu()
        LogIn("admin", "admin")
        MyProject.Forms.MDI_Parent.mnuPerusahaan.PerformClick()
        Dim v = MyProject.Forms.Vendors
        v.txtNaper.Text = "TOKO MAJU" : v.txtNPWP.Text = "01.234.567.8-901.000" : v.txtDes.Text = "Toko kelontong"
        v.txtAlamat.Text = "Jl. Melati 2" : v.txtTel.Text = "0812" : v.txtPromo.Text = "Terima kasih"
        Assert.Contains("Data Tersimpan", Dialogs(Sub() v.btnSimpan.PerformClick()))
        Assert.Equal("TOKO MAJU", CStr(Scalar("SELECT NamaPerusahaan FROM System")))
        Assert.Equal("TOKO MAJU", v.txtNaper.Text)
        Assert.Equal("TOKO MAJU", GlobalVariable.Naper)
        v.Close()
    End Sub
End Class
