Imports System.Data.SqlClient
Imports System.Diagnostics
Imports System.Reflection
Imports JalveRen
Imports Sync = JalveRen.My.MyProject

' Drives the sync program's own classes against two databases of its own on the SQL Server stand-in (started by .ci/run):
' JalveRenLocal stands for the shop's database, JalveRenOnline for the online copy.
Public Class JalveRenTests
    Const Local = "JalveRenLocal", Online = "JalveRenOnline"
    Shared ReadOnly Settings As JalveRen.My.MySettings = JalveRen.My.MySettings.Default

    Shared Sub New()
        With Settings
            .Server = "127.0.0.1,1433" : .Authentication = "SQL Server Authentication" : .UserID = "sa" : .Password = "123456" : .DBName = Online
            .ServerL = .Server : .AuthenticationL = .Authentication : .UserIDL = "sa" : .PasswordL = "123456" : .DBNameL = Local
        End With
        Dim have = Col("master", "EXEC sp_databases")
        For Each db In {Local, Online}.Except(have)
            Dim root = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(JalveRenTests).Assembly.Location), "..", "..", ".."))
            Dim psi As New ProcessStartInfo("dotnet", "build/stubs/SqlServer/SqlServer.dll --data data/sql --load " & db & " ""001_Brirovia/src/DB Upgrade/Optimize/createTable.sql""") With {.WorkingDirectory = root, .UseShellExecute = False}
            Using p = Process.Start(psi) : p.WaitForExit() : End Using
        Next
    End Sub

    ' Each test starts from empty tables.
    Public Sub New()
        For Each db In {Local, Online}
            For Each t In {"JualHead", "JualDetail", "DataUploader", "Lokasi"}
                Exec(db, "DELETE FROM " & t)
            Next
        Next
    End Sub

    Private Shared Function Exec(db As String, sql As String, ParamArray values() As Object) As Object
        Using cn As New SqlConnection("Data Source=127.0.0.1,1433;Initial Catalog=" & db & ";User ID=sa;Password=123456"), cmd As New SqlCommand(sql, cn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' Column 0 of every row, as text, in order.
    Private Shared Function Col(db As String, sql As String) As String()
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(sql, "Data Source=127.0.0.1,1433;Initial Catalog=" & db & ";User ID=sa;Password=123456")
            da.Fill(dt)
        End Using
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).OrderBy(Function(s) s).ToArray
    End Function

    Private Shared Sub Sale(db As String, noFaktur As String, tgl As Date, total As Decimal)
        Exec(db, "INSERT INTO JualHead (NoFaktur, TglFaktur, Total) VALUES (@p0, @p1, @p2)", noFaktur, tgl, total)
    End Sub

    ' Runs act while a timer closes each message box the program shows; returns their texts.
    Private Shared Function Dialogs(act As Action) As List(Of String)
        Dim seen As New List(Of String)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                                       seen.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                       f.Close()
                                   Next
                               End Sub
            t.Start()
            act()
        End Using
        Return seen
    End Function

    ' Pumps messages until done() holds or 20 s pass.
    Private Shared Sub WaitFor(done As Func(Of Boolean))
        Dim until = Date.Now.AddSeconds(20)
        While Not done() AndAlso Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While
    End Sub

    <Fact>
    Public Sub TrayStartsTheUploadOnTheAutosyncTimerAndOpensTheWindows()
        Settings.AutosyncTimer = 3
        Dim app As New TrayApp
        Try
            Assert.True(Sync.Forms.Uploader.TimerInsert.Enabled)
            Assert.Equal(180000, Sync.Forms.Uploader.TimerInsert.Interval)
            app.Tray.ContextMenuStrip.Items(0).PerformClick()
            Assert.True(Sync.Forms.MainForm.Visible)
            app.Tray.ContextMenuStrip.Items(2).PerformClick()
            Assert.True(Sync.Forms.DB_Downloader.Visible)
        Finally
            Sync.Forms.Uploader.TimerInsert.Stop()
            Sync.Forms.MainForm.Close() : Sync.Forms.DB_Downloader.Close()
            app.ExitThread()
        End Try
    End Sub

    <Fact>
    Public Sub SettingsLoadListLocationsAndSave()
        Exec(Local, "INSERT INTO Lokasi (Kode, Nama) VALUES (@p0, @p1)", "GD", "Gudang")
        Exec(Local, "INSERT INTO Lokasi (Kode, Nama) VALUES (@p0, @p1)", "TK", "Toko")
        Using f As New MainForm
            f.Show()
            Assert.Equal(Online, f.cboDBName.Text)
            Assert.Equal({"GD", "TK"}, f.cboLokasi.Items.Cast(Of Object).Select(Function(o) o.ToString))
            f.cboLokasi.Text = "GD" : f.cboAutosyncTimer.Text = "7"
            Assert.Equal({"Save Sucess"}, Dialogs(Sub() f.btnSave.PerformClick()))
        End Using
        Settings.Reload()
        Assert.Equal("GD", Settings.Location)
        Assert.Equal(7, Settings.AutosyncTimer)
    End Sub

    <Fact>
    Public Sub NonNumericAutosyncKeepsTheTimerAndSaves()
        Settings.AutosyncTimer = 2
        Using f As New MainForm
            f.Show()
            f.cboAutosyncTimer.Text = "lima"
            Assert.Equal({"Save Sucess"}, Dialogs(Sub() f.Save_Setting()))
        End Using
        Assert.Equal(2, Settings.AutosyncTimer)
    End Sub

    <Fact>
    Public Sub TestConnectionReportsEachServer()
        Using f As New MainForm
            f.Show()
            f.cboDBNameL.Text = "NoSuchDatabase"
            Dim msgs = Dialogs(Sub() f.btnTest.PerformClick())
            Assert.Equal("Koneksi Remote Server Sukses", msgs(0))
            Assert.StartsWith("Koneksi Local Server Gagal", msgs(1))
        End Using
    End Sub

    <Fact>
    Public Sub DatabaseListComesFromTheServer()
        Using f As New MainForm
            f.Show()
            f.GetDatabaseNames()
            Assert.Contains(Local, f.cboDBName.Items.Cast(Of String))
            Assert.Contains(Online, f.cboDBName.Items.Cast(Of String))
        End Using
    End Sub

    ' Queues the sales of December 2026 through the queue window; diffOnly is its "only rows missing online" box.
    Private Shared Function QueueSales(diffOnly As Boolean) As List(Of String)
        Using f As New DB_Uploader
            f.Show()
            f.dtDari.Value = #12/1/2026# : f.dtSampai.Value = #12/31/2026#
            Return Dialogs(Sub()
                               f.chkDiffOnly.Checked = diffOnly
                               f.btnUpload.PerformClick()
                           End Sub)
        End Using
    End Function

    ' The server reads pasted dates month first (stubs/start.sh), also where the workstation writes them day first.
    <Theory>
    <InlineData("en-US")>
    <InlineData("id-ID")>
    Public Sub QueueingSalesPutsOneQueueRowPerSaleInTheRange(culture As String)
        Sale(Local, "F1", #12/2/2026#, 10) : Sale(Local, "F2", #12/20/2026#, 20) : Sale(Local, "F0", #11/30/2026#, 5)
        Sale(Online, "F1", #12/2/2026#, 10)
        Dim was = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(culture)
        Try
            Assert.Equal("Sukses", QueueSales(False).Last)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = was
        End Try
        Assert.Equal({"F1", "F2"}, Col(Local, "SELECT KeyVal FROM DataUploader WHERE TableName='JualHead' AND KeyCol='NoFaktur' AND Method='Insert'"))
    End Sub

    <Fact>
    Public Sub QueueingOnlyMissingSkipsSalesAlreadyOnline()
        Sale(Local, "F1", #12/2/2026#, 10) : Sale(Local, "F2", #12/20/2026#, 20)
        Sale(Online, "F1", #12/2/2026#, 10)
        Assert.Equal({"Sukses"}, QueueSales(True))
        Assert.Equal({"F2"}, Col(Local, "SELECT KeyVal FROM DataUploader WHERE TableName='JualHead'"))
    End Sub

    <Fact>
    Public Sub QueueingOnlyMissingTakesACompanyNameWithAnApostrophe()
        For Each db In {Local, Online}
            Exec(db, "DELETE FROM System")
        Next
        Exec(Local, "INSERT INTO System (NamaPerusahaan) VALUES (@p0)", "Toko Bu'Ani")
        Using f As New DB_Uploader
            f.Show()
            f.cboData.Text = "System"
            Assert.Equal({"Sukses"}, Dialogs(Sub() f.btnUpload.PerformClick()))
        End Using
        Assert.Equal({"Toko Bu'Ani"}, Col(Local, "SELECT KeyVal FROM DataUploader WHERE TableName='System'"))
    End Sub

    <Fact>
    Public Sub UploadCopiesQueuedRowsOnlineAndEmptiesTheQueue()
        Sale(Local, "F1", #12/2/2026#, 15) : Sale(Local, "F2", #12/20/2026#, 20)
        Sale(Online, "F1", #12/2/2026#, 10) : Sale(Online, "F9", #12/9/2026#, 9)
        Uploader_INS("JualHead", "NoFaktur", "F1") : Uploader_INS("JualHead", "NoFaktur", "F2")
        Uploader_INS("JualHead", "NoFaktur", "F9", "Delete")
        Using up As New Uploader
            up.TimerInsert.Interval = 100 : up.TimerInsert.Start()
            WaitFor(Function() CInt(Exec(Local, "SELECT COUNT(*) FROM DataUploader")) = 0 AndAlso Not up.BackgroundInsert.IsBusy)
            up.TimerInsert.Stop()
        End Using
        Assert.Equal(0, CInt(Exec(Local, "SELECT COUNT(*) FROM DataUploader")))
        Assert.Equal({"F1", "F2"}, Col(Online, "SELECT NoFaktur FROM JualHead"))
        Assert.Equal(15D, CDec(Exec(Online, "SELECT Total FROM JualHead WHERE NoFaktur=@p0", "F1")))
    End Sub

    ' A queue row for a table the online database lacks stays queued; the rows after it are uploaded.
    <Fact>
    Public Sub UploadGoesOnPastARowForATableMissingOnline()
        Sale(Local, "F1", #12/2/2026#, 15)
        Uploader_INS("JualHeadBaru", "NoFaktur", "F0") : Uploader_INS("JualHead", "NoFaktur", "F1")
        Using up As New Uploader
            up.TimerInsert.Interval = 100 : up.TimerInsert.Start()
            WaitFor(Function() CInt(Exec(Local, "SELECT COUNT(*) FROM DataUploader")) = 1 AndAlso Not up.BackgroundInsert.IsBusy)
            up.TimerInsert.Stop()
        End Using
        Assert.Equal({"F1"}, Col(Online, "SELECT NoFaktur FROM JualHead"))
        Assert.Equal({"JualHeadBaru"}, Col(Local, "SELECT TableName FROM DataUploader"))
    End Sub

    ' A queue row whose copy the online database refuses (its table there has a column fewer) ends the
    ' batch with a message, not with a full bar; the row stays queued.
    <Fact>
    Public Sub UploadRefusedOnlineSaysSoAndKeepsTheRowQueued()
        Exec(Local, "CREATE TABLE UjiUpload (Kode varchar(10), Nama varchar(20), Catatan varchar(20))")
        Exec(Online, "CREATE TABLE UjiUpload (Kode varchar(10), Nama varchar(20))")
        Try
            Exec(Local, "INSERT INTO UjiUpload VALUES (@p0, @p1, @p2)", "K1", "Satu", "-")
            Uploader_INS("UjiUpload", "Kode", "K1")
            Using up As New Uploader
                Dim done = False
                AddHandler up.BackgroundInsert.RunWorkerCompleted, Sub()
                                                                       up.TimerInsert.Stop() : done = True
                                                                   End Sub
                Dim seen = Dialogs(Sub()
                                       up.TimerInsert.Interval = 100 : up.TimerInsert.Start()
                                       WaitFor(Function() done)
                                   End Sub)
                Assert.True(done)
                Assert.Equal(1, seen.Count)
                Assert.StartsWith("Upload Gagal", seen(0))
                Assert.Equal(0, up.PB.Value)
            End Using
            Assert.Equal({"UjiUpload"}, Col(Local, "SELECT TableName FROM DataUploader"))
        Finally
            Exec(Local, "DROP TABLE UjiUpload") : Exec(Online, "DROP TABLE UjiUpload")
        End Try
    End Sub

    <Fact>
    Public Sub DownloadReplacesTheLocalTableWithTheOnlineOne()
        Exec(Online, "INSERT INTO Lokasi (Kode, Nama) VALUES (@p0, @p1)", "ON", "Online")
        Exec(Local, "INSERT INTO Lokasi (Kode, Nama) VALUES (@p0, @p1)", "LO", "Lokal")
        Using f As New DB_Downloader
            f.Show()
            Assert.False(f.btnDownload.Enabled)
            Assert.Equal({"Koneksi Online Database Sukses"}, Dialogs(Sub() f.btnTest.PerformClick()))
            f.cboData.Text = "Lokasi"
            Assert.Equal({"Sukses"}, Dialogs(Sub() f.btnDownload.PerformClick()))
        End Using
        Assert.Equal({"ON"}, Col(Local, "SELECT Kode FROM Lokasi"))
    End Sub
End Class
