Imports System.Net
Imports Brirovia.My

' A customer added from the customer list reaches the online-customer stand-in (stubs/OnlineCustomer)
' with the expiry the form computes: a year from today.
<Collection("sales")>
Public Class CustomerExpiryTests
    Private ReadOnly fx As SalesFixture
    Private Shared ReadOnly App As MyProject.MyForms = MyProject.Forms

    Public Sub New(f As SalesFixture)
        fx = f
        fx.Answer("OK")
        MySettings.Default.Online_Database = "http://127.0.0.1:8083"
    End Sub

    Private Shared Sub Press(c As Control, k As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
        SalesFixture.Pump()
    End Sub

    <Fact>
    Public Sub CustomerAddedInTheListGoesOnlineWithItsExpiry()
        App.Customer_List.Show()
        App.Customer_List.btnNew.PerformClick()
        With App.Customer
            .txtKode.Text = "EXP1"
            Press(.txtKode, Keys.Enter)
            .txtNama.Text = "Dewi" : .txtAlamat.Text = "Jl. Dahlia" : .txtRegion.Text = "-" : .txtTelp.Text = "0815" : .txtSaldo_A.Text = "0"
            ' The list opens the form as a child of MDI_Parent, which stays hidden here (showing it starts
            ' its Telegram bot for the whole run), so Simpan is clicked through OnClick.
            GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(.btnSimpan, {EventArgs.Empty})
        End With
        Dim until = Date.Now.AddSeconds(30), list = ""
        Do
            Application.DoEvents() : Threading.Thread.Sleep(50)
            Using w As New WebClient
                list = w.DownloadString("http://127.0.0.1:8083/customers")
            End Using
        Loop Until list.Contains("""Kode"":""EXP1""") OrElse Date.Now > until
        Dim online = Newtonsoft.Json.Linq.JArray.Parse(list).Children().First(Function(c) CStr(c("Kode")) = "EXP1")
        Assert.Equal("Dewi", CStr(online("Nama")))
        Assert.Equal(Today.AddYears(1).ToString("yyyy-MM-dd"), CStr(online("Expired")))
        App.Customer.Close()
        App.Customer_List.Close()
    End Sub

    ' A points update with no saldo, point or expiry to change sends nothing, so the module's last
    ' request (here deleting another customer) is not sent again.
    <Fact>
    Public Sub PointUpdateWithNothingToChangeDoesNotRepeatTheLastRequest()
        Online_MySQL.Delete_Customer("UPD1")
        Using w As New WebClient
            w.DownloadString("http://127.0.0.1:8083/api/customer/insert.php?kode=UPD1&nama=Rina&synced=Y")
            Online_MySQL.cKode = "UPD2"
            Online_MySQL.Update_Point_Saldo()
            Assert.Contains("""Kode"":""UPD1""", w.DownloadString("http://127.0.0.1:8083/customers"))
        End Using
    End Sub
End Class
