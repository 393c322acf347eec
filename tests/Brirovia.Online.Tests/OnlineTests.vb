Imports System.IO
Imports System.Net
Imports Brirovia.My

' The online jobs through the program's own forms, against the SQL Server stand-in and the stand-ins
' of stubs/ (PPOB 8081, Telegram 8082, online customers 8083; XMPP and MikroTik in process).
<Collection("sales")>
Public Class OnlineTests
    Implements IDisposable
    Private ReadOnly fx As SalesFixture
    Private Shared ReadOnly App As MyProject.MyForms = MyProject.Forms
    Private Shared started As Boolean

    Public Sub New(f As SalesFixture)
        fx = f
        fx.Answer("OK")
        With MySettings.Default
            .ProviderPPOB = "MobilePulsa" : .PPOB_AutoShow = True : .MoPulUser = "toko" : .MoPulKey = "k"
            .MoPul_URL = "http://127.0.0.1:8081/prepaid" : .MoPul_URL_Bill = "http://127.0.0.1:8081/bill"
            .Telegram_API = "http://127.0.0.1:8082/bot" : .TelegramToken = "1:t" : .TelegramUserName = "tokobot"
            .Online_Database = "http://127.0.0.1:8083" : .Api_URL = "http://127.0.0.1:8080/api"
            .JID_Sender = "kasir@toko.lan" : .JID_Password = "x" : .JID_Reciever2 = "bos@toko.lan"
        End With
        If started Then Return
        started = True
        Dim root = Path.GetFullPath(Path.Combine(Here(), "..", ".."))
        For Each s In {"Ppob", "Telegram", "OnlineCustomer"}
            Process.Start(New ProcessStartInfo("bash", Path.Combine(root, "stubs", s, "start.sh")) With {.UseShellExecute = False}).WaitForExit()
        Next
        Http("http://127.0.0.1:8081/reset", "")
    End Sub

    ' The program saves My.Settings itself; the POS of the other tests stays without the PPOB panel,
    ' and the top-ups left unpaid in its open sale are cancelled by closing it (answered OK).
    Public Sub Dispose() Implements IDisposable.Dispose
        MySettings.Default.PPOB_AutoShow = False : MySettings.Default.ProviderPPOB = "PPOB Nusantara"
        MySettings.Default.Save()
        fx.Answer("OK")
        For Each s In Application.OpenForms.OfType(Of Sales)().ToList()
            s.Close()
        Next
    End Sub

    Private Shared Function Here(<Runtime.CompilerServices.CallerFilePath> Optional f As String = "") As String
        Return Path.GetDirectoryName(f)
    End Function

    Private Shared Function Http(url As String, Optional body As String = Nothing) As String
        Using w As New WebClient
            Return If(body Is Nothing, w.DownloadString(url), w.UploadString(url, body))
        End Using
    End Function

    Private Shared Sub WaitFor(cond As Func(Of Boolean))
        Dim until = Date.Now.AddSeconds(30)
        While Not cond()
            If Date.Now > until Then Throw New TimeoutException()
            Application.DoEvents() : Threading.Thread.Sleep(20)
        End While
    End Sub

    ' The POS with its PPOB panel; the MoPul subscription runs out at once on a new install, and the
    ' program's own check (the activation server refuses) gives the one-month trial.
    Private Sub OpenPpob(tokenPrice As Integer)
        Http("http://127.0.0.1:8081/pricelist", "{""products"":[{""code"":""hpln20000"",""op"":""PLN"",""nominal"":""20000"",""type"":""pln"",""price"":" & tokenPrice & "}," &
             "{""code"":""htelkomsel10000"",""op"":""TELKOMSEL"",""nominal"":""10000"",""type"":""pulsa"",""price"":10200},{""code"":""xld10000"",""op"":""XL"",""nominal"":""10000"",""type"":""pulsa"",""price"":10150}]," &
             """meters"":[{""hp"":""5300099"",""name"":""BUDI"",""tarif"":""R1/900VA""}]," &
             """bills"":[{""code"":""PLNPOSTPAID"",""hp"":""5300001"",""name"":""SITI"",""period"":""202612"",""nominal"":100000,""admin"":2500}]}")
        Dim lapsed = MySettings.Default.Mopul_Expired < Date.Today
        App.Sales.Show()
        SalesFixture.Pump()
        If lapsed Then
            WaitFor(Function() Not App.Sales.BW_Expired.IsBusy)
            Assert.Equal(Date.Today.AddMonths(1), MySettings.Default.Mopul_Expired)
            App.Sales.Dispose()
            App.Sales.Show()
            SalesFixture.Pump()
        End If
        App.Sales.btnReload.PerformClick()
    End Sub

    Private Function Prepaid(meter As String) As String
        App.Sales.btnPrabayar.PerformClick()
        App.Sales.cboTipe.Text = "PLN Prepaid"
        App.Sales.txtNumber.Text = meter
        App.Sales.txtKodePulsa.Text = "20"
        Dim ref = App.Sales.txtReff_ID.Text
        App.Sales.btnTopup.PerformClick()
        Return ref
    End Function

    <Fact>
    Public Sub PrepaidTokenFromSalesIsBoughtSavedAndPrinted()
        Http("http://127.0.0.1:8081/deposit?amount=50000", "")
        OpenPpob(20500)
        Dim ref = Prepaid("5300099")
        Assert.Equal("1", CStr(fx.Scalar("SELECT Status FROM MoPulPrepaid WHERE Ref_ID=@p0", ref)).Trim())
        Assert.Contains("<ref_id>" & ref & "</ref_id>", Http("http://127.0.0.1:8081/transactions"))
        Dim slip = File.ReadAllText(Path.Combine(fx.Spool, "POS58.prn"))
        Assert.Contains("IDPEL : 5300099", slip)
        Assert.Contains("TARIF : R1/900VA", slip)
    End Sub

    <Fact>
    Public Sub ProviderRefusalIsShownAndSaved()
        OpenPpob(99999999)
        Dim ref = Prepaid("5300098")
        Assert.StartsWith("SALDO TIDAK CUKUP", App.Sales.RTBResponse.Text)
        Assert.Equal("2", CStr(fx.Scalar("SELECT Status FROM MoPulPrepaid WHERE Ref_ID=@p0", ref)).Trim())
    End Sub

    ' A top-up that cannot reach the provider shows the connection error, not the reply to the top-up before it.
    <Fact>
    Public Sub TopUpThatCannotReachTheProviderShowsAConnectionError()
        OpenPpob(99999999)
        Prepaid("5300098")
        Assert.StartsWith("SALDO TIDAK CUKUP", App.Sales.RTBResponse.Text)
        GetType(Sales).GetField("URL", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(App.Sales, "http://127.0.0.1:9/prepaid")
        Prepaid("5300098")
        Assert.Equal("KONEKSI ERROR", App.Sales.RTBResponse.Text)
    End Sub

    <Fact>
    Public Sub BillInquiredFromSalesIsPaidSavedAndPrinted()
        Http("http://127.0.0.1:8081/deposit?amount=200000", "")
        OpenPpob(20500)
        App.Sales.btnPascaBayar.PerformClick()
        App.Sales.cboTipe.Text = "PLN Pasca Bayar"
        App.Sales.txtNumber.Text = "5300001"
        Dim ref = App.Sales.txtReff_ID_Postpaid.Text
        App.Sales.btnTopup.PerformClick()
        Assert.Contains("NAMA    : SITI", App.Postpaid_Result.RTB.Text)
        App.Postpaid_Result.btnBayar.PerformClick()
        Assert.Equal("NR" & App.Postpaid_Result.str_id, CStr(fx.Scalar("SELECT noref FROM MoPulPostpaid WHERE ref_id=@p0", ref)))
        Dim slip = File.ReadAllText(Path.Combine(fx.Spool, "POS58.prn"))
        Assert.Contains("TAGIHAN : 100,000", slip)
        Assert.Contains("NR" & App.Postpaid_Result.str_id, slip)
    End Sub

    ' With the online copy on, the bill inquired is queued for upload under a key that finds its row.
    <Fact>
    Public Sub InquiredBillIsQueuedForUploadUnderItsOwnRow()
        MySettings.Default.SemiOnlineDB = True
        Try
            OpenPpob(20500)
            App.Sales.btnPascaBayar.PerformClick()
            App.Sales.cboTipe.Text = "PLN Pasca Bayar"
            App.Sales.txtNumber.Text = "5300001"
            Dim ref = App.Sales.txtReff_ID_Postpaid.Text
            App.Sales.btnTopup.PerformClick()
            Dim col = CStr(fx.Scalar("SELECT TOP 1 KeyCol FROM DataUploader WHERE TableName='MoPulPostpaid' AND KeyVal=@p0", ref))
            Assert.Equal(1, CInt(fx.Scalar("SELECT COUNT(*) FROM MoPulPostpaid WHERE " & col & "=@p0", ref)))
        Finally
            MySettings.Default.SemiOnlineDB = False
            App.Postpaid_Result.Close()
        End Try
    End Sub

    ' A bill inquiry the provider refuses (an unknown number) shows its answer code and description
    ' (MoPulPostpaidResponse) in place of the bill inquired before.
    <Fact>
    Public Sub RefusedBillInquiryShowsTheAnswerCodeAndDescription()
        OpenPpob(20500)
        App.Sales.btnPascaBayar.PerformClick()
        App.Sales.cboTipe.Text = "PLN Pasca Bayar"
        For Each number In {"5300001", "5399999"}
            App.Sales.txtNumber.Text = number
            App.Sales.btnTopup.PerformClick()
        Next
        Assert.StartsWith("14: INCORRECT DESTINATION NUMBER", App.Sales.RTBResponse.Text)
        Assert.False(App.Postpaid_Result.Visible)
    End Sub

    ' The sales summary MDI_Parent's sender timer queues for each registered chat is sent by the bot program
    ' MDI_Parent starts with the settings it hands on (Telegram\BriroviaBOT.exe, put beside the program as built).
    <Fact>
    Public Sub DailySalesReportReachesTelegram()
        Dim chat = CStr(Environment.TickCount And &HFFFFFF), bot = Path.Combine(Windows.Forms.Application.StartupPath, "Telegram")
        fx.Scalar("INSERT INTO Telegram_Registered VALUES (@p0,'Bos')", chat)
        Directory.CreateDirectory(bot)
        For Each f In Directory.GetFiles(Path.Combine(Here(), "..", "..", "build", "Brirovia", "Telegram"))
            File.Copy(f, Path.Combine(bot, Path.GetFileName(f)), True)
        Next
        MySettings.Default.Telegram_Report = True
        Try
            fx.Answer("No")
            App.MDI_Parent.Show()
            fx.Answer("OK")
            App.MDI_Parent.SEND_Sumaries()
            WaitFor(Function() Http("http://127.0.0.1:8082/sent").Contains("""chat_id"":""" & chat & """,""text"":""\u0060\u0060\u0060 Laporan Penjualan"))
        Finally
            MySettings.Default.Telegram_Report = False
            App.MDI_Parent.TimerTelegramSender.Stop()
            Dim pid = Path.Combine(bot, "BriroviaBOT.pid")
            If File.Exists(pid) Then Process.GetProcessById(CInt(File.ReadAllText(pid))).Kill()
        End Try
    End Sub

    <Fact>
    Public Sub XmppMessageGoesOutAndComesIn()
        Dim bos As New agsXMPP.XmppClientConnection("toko.lan"), got As String = Nothing
        bos.Open("bos", "y")
        bos.MesagageGrabber.Add(New agsXMPP.Jid("kasir@toko.lan"), New agsXMPP.Collections.BareJidComparer, Sub(s, m, d) got = m.Body, Nothing)
        App.MDI_Parent.toolMessenger.PerformClick()
        Assert.Equal("SessionStarted", App.MDI_Parent.xmppStatus.Text)
        App.XMPP_Messenger.txtMsg.Text = "stok habis"
        App.XMPP_Messenger.btnSend.PerformClick()
        Assert.Equal("stok habis", got)
        bos.Send(New agsXMPP.protocol.client.Message(New agsXMPP.Jid("kasir@toko.lan"), agsXMPP.protocol.client.MessageType.chat, "kirim besok"))
        WaitFor(Function() App.XMPP_Messenger.RTB.Text.Contains("BOS--> kirim besok"))
    End Sub

    <Fact>
    Public Sub HotspotVoucherIsCreatedAndListed()
        MySettings.Default.Hotspot_Host = "127.0.0.1" : MySettings.Default.Hotspot_UserName = "admin" : MySettings.Default.Hotspot_DefaultProfile = "default"
        Dim m = App.Mikrotik
        m.Show()
        m.btnConnect.PerformClick()
        m.txtJumlahVoucher.Text = "1" : m.txtPanjangVoucher.Text = "6"
        fx.Answer("No")
        m.btnGenerate.PerformClick()
        Using con = tik4net.ConnectionFactory.CreateConnection(tik4net.TikConnectionType.Api)
            con.Open(MySettings.Default.Hotspot_Host, MySettings.Default.Hotspot_UserName, MySettings.Default.Hotspot_Password)
            Dim users = con.CreateCommandAndParameters("/ip/hotspot/user/print").ExecuteList().Select(Function(s) s.GetResponseField("name")).ToList()
            Assert.Single(users)
            Assert.Equal(6, users(0).Length)
        End Using
        m.Close()
    End Sub

    <Fact>
    Public Sub HotspotVoucherIsNotPrintedWhenTheRouterRefusesIt()
        MySettings.Default.Hotspot_Host = "127.0.0.1" : MySettings.Default.Hotspot_UserName = "" : MySettings.Default.Hotspot_DefaultProfile = "default"
        Dim slip = Path.Combine(fx.Spool, "POS58.prn")
        Dim before = If(File.Exists(slip), File.ReadAllText(slip).Length, 0)
        Dim m = App.Mikrotik
        m.Show()
        m.txtJumlahVoucher.Text = "1" : m.txtPanjangVoucher.Text = "6" : m.cboProfileHotspot.Text = "default"
        fx.Answer("No")
        Try
            GetType(Mikrotik).GetMethod("Proses_Print", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(m, Nothing)
        Finally
            MySettings.Default.Hotspot_UserName = "admin"
            m.Close()
        End Try
        Assert.DoesNotContain("VOUCHER HOTSPOT", If(File.Exists(slip), File.ReadAllText(slip).Substring(before), ""))
    End Sub
End Class
