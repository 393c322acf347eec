Imports System.IO
Imports System.Text.RegularExpressions
Imports Brirovia.My

' More PPOB jobs from the POS: phone top-ups (first answered as in process, then checked), a PLN
' token for a meter the provider knows or not, and the Server Pulsa provider set up from Settings.
Partial Public Class OnlineTests

    ' Two top-ups in a row each get their own reference, a saved row and a line in the sale; the status
    ' check from the list of top-ups saves the provider's final answer.
    <Fact>
    Public Sub PhoneTopUpsInARowAreSavedAddedAndCompletedByTheStatusCheck()
        Http("http://127.0.0.1:8081/deposit?amount=50000", "")
        OpenPpob(20500)
        App.Sales.RefreshDatabaseToolStripMenuItem.PerformClick()
        Dim refs As New List(Of String)
        For Each number In {"081234567890", "081734567890"}
            App.Sales.btnPrabayar.PerformClick()
            App.Sales.cboTipe.Text = "Pulsa/Data"
            App.Sales.txtNumber.Text = number
            App.Sales.txtKodePulsa.Text = "10"
            refs.Add(App.Sales.txtReff_ID.Text)
            App.Sales.btnTopup.PerformClick()
            Assert.StartsWith("PROCESS", App.Sales.RTBResponse.Text)
        Next
        Assert.NotEqual(refs(0), refs(1))
        Assert.Equal(2, CInt(fx.Scalar("SELECT COUNT(*) FROM JualDetailTemp WHERE NoFak=@p0 AND KodeBrg IN ('htelkomsel10000','xld10000')", App.Sales.txtNoFak.Text)))
        For Each ref In refs
            Assert.Equal("0", CStr(fx.Scalar("SELECT Status FROM MoPulPrepaid WHERE Ref_ID=@p0", ref)).Trim())
            App.Sales.btnCek.PerformClick()
            App.Prepaid_List.DGV.CurrentCell = App.Prepaid_List.DGV.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("Ref_ID").Value) = ref).Cells("Ref_ID")
            App.Prepaid_List.btnCek.PerformClick()
            Assert.Equal("1", CStr(fx.Scalar("SELECT Status FROM MoPulPrepaid WHERE Ref_ID=@p0", ref)).Trim())
            Assert.StartsWith("SN", CStr(fx.Scalar("SELECT SN FROM MoPulPrepaid WHERE Ref_ID=@p0", ref)))
        Next
    End Sub

    ' A Shopee Pay top-up buys the nominal typed, not the next larger one.
    <Fact>
    Public Sub ShopeePayTopUpBuysTheNominalTyped()
        Http("http://127.0.0.1:8081/deposit?amount=50000", "")
        OpenPpob(20500)
        Http("http://127.0.0.1:8081/pricelist", "{""products"":[{""code"":""shopeepay20"",""op"":""SHOPEEPAY"",""nominal"":""20000"",""type"":""etoll"",""price"":20200}," &
             "{""code"":""shopeepay30"",""op"":""SHOPEEPAY"",""nominal"":""30000"",""type"":""etoll"",""price"":30200}]}")
        App.Sales.btnReload.PerformClick()
        App.Sales.btnPrabayar.PerformClick()
        App.Sales.cboTipe.Text = "Shopee Pay"
        App.Sales.txtNumber.Text = "081234567890"
        App.Sales.txtKodePulsa.Text = "20"
        Dim ref = App.Sales.txtReff_ID.Text
        App.Sales.btnTopup.PerformClick()
        Assert.Equal("shopeepay20", CStr(fx.Scalar("SELECT Code FROM MoPulPrepaid WHERE Ref_ID=@p0", ref)).Trim())
    End Sub

    ' The token names the customer the provider has for the meter; a meter it doesn't know is refused.
    <Fact>
    Public Sub TokenNamesTheMetersCustomerAndAnUnknownMeterIsRefused()
        Http("http://127.0.0.1:8081/deposit?amount=50000", "")
        OpenPpob(20500)
        Prepaid("5300001")
        Assert.Contains("NAMA  : SITI", File.ReadAllText(Path.Combine(fx.Spool, "POS58.prn")))
        Dim ref = Prepaid("5399999")
        Assert.StartsWith("INCORRECT DESTINATION NUMBER", App.Sales.RTBResponse.Text)
        Assert.Equal("2", CStr(fx.Scalar("SELECT Status FROM MoPulPrepaid WHERE Ref_ID=@p0", ref)).Trim())
    End Sub

    ' Settings › Aktifkan PPOB registers with Server Pulsa (the one-time code read where the provider's
    ' panel shows it); gives the e-mail registered.
    Private Function ActivateServerPulsa() As String
        Dim email = "toko" & (Environment.TickCount And &HFFFFFF) & "@contoh.id"
        Dim drive As New Timer With {.Interval = 200}
        AddHandler drive.Tick, Sub()
                                   Dim a = Application.OpenForms.OfType(Of SP_Aktivasi)().FirstOrDefault()
                                   If a Is Nothing Then Return
                                   drive.Stop()
                                   a.txtWA.Text = "081234567890" : a.txtEmail.Text = email
                                   a.btnKirimKode.PerformClick()
                                   a.txtOTP.Text = Regex.Match(Http("http://127.0.0.1:8081/daftar"), """email"":""" & email & """[^}]*""otp"":""(\d+)""").Groups(1).Value
                                   a.btnAktifkan.PerformClick()
                                   a.btnTutup.PerformClick()
                               End Sub
        Http("http://127.0.0.1:8081/reset", "")
        App.Settings.Show()
        App.Settings.TabSetting.SelectedTab = App.Settings.TabPage9
        App.Settings.txtServerPulsaURL.Text = "http://127.0.0.1:8081"
        drive.Start()
        App.Settings.btnAktifkanPPOB.PerformClick()
        Return email
    End Function

    ' Pascabayar through Server Pulsa lists the provider's bill products and pays one.
    <Fact>
    Public Sub ServerPulsaActivatedFromSettingsListsAndPaysBills()
        Try
            Dim email = ActivateServerPulsa()
            Assert.Equal("Server Pulsa", MySettings.Default.ProviderPPOB)
            Assert.Contains("""email"":""" & email & """,""kodeAgen"":""" & MySettings.Default.ServerPulsaKodeAgen & """", Http("http://127.0.0.1:8081/daftar"))
            fx.Scalar("DELETE FROM MopulPricelistPostpaid")
            Http("http://127.0.0.1:8081/deposit?amount=200000", "")
            OpenPpob(20500)
            App.Sales.btnPascaBayar.PerformClick()
            App.Sales.cboTipe.SelectedValue = "PLNPOSTPAID"
            App.Sales.txtNumber.Text = "5300001"
            App.Sales.btnTopup.PerformClick()
            Assert.Contains("NAMA    : SITI", App.Postpaid_Result.RTB.Text)
            App.Postpaid_Result.btnBayar.PerformClick()
            Assert.StartsWith("NR", CStr(fx.Scalar("SELECT noref FROM MoPulPostpaid WHERE ref_id=@p0", App.Postpaid_Result.ref_id)))
        Finally
            MySettings.Default.ProviderPPOB = "MobilePulsa"
            fx.Scalar("DELETE FROM MopulPricelistPostpaid")
            fx.Scalar("INSERT INTO MopulPricelistPostpaid (Code,Nama,Type) VALUES ('PLNPOSTPAID','PLN Pasca Bayar','pascabayar')")
            App.Settings.Close()
        End Try
    End Sub

    ' A PLN token through Server Pulsa is saved and fills the token slip, as with MobilePulsa. The POS is
    ' opened anew under each provider (it reads the provider's settings when it opens and keeps the
    ' last top-up's type).
    <Fact>
    Public Sub ServerPulsaTokenIsSavedAndFillsTheTokenSlip()
        Try
            ActivateServerPulsa()
            Http("http://127.0.0.1:8081/deposit?amount=50000", "")
            App.Sales.Dispose()
            OpenPpob(20500)
            Dim ref = Prepaid("5300099")
            Assert.Equal("1", CStr(fx.Scalar("SELECT Status FROM MoPulPrepaid WHERE Ref_ID=@p0", ref)).Trim())
            Assert.Equal(CStr(fx.Scalar("SELECT SN FROM MoPulPrepaid WHERE Ref_ID=@p0", ref)).Split("/"c)(0), App.DP_Listrik.TOKEN)
            Assert.Equal("5300099", App.DP_Listrik.IDPEL)
            Assert.Equal("R1/900VA", App.DP_Listrik.TARIF)
        Finally
            MySettings.Default.ProviderPPOB = "MobilePulsa"
            App.Settings.Close()
            App.Sales.Dispose()
        End Try
    End Sub
End Class
