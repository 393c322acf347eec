' The invoice's head as Sales_Faktur saves it, through the program's own forms against the SQL Server stand-in.
<Collection("sales")>
Public Class FakturTests
    Private ReadOnly fx As SalesFixture

    Public Sub New(f As SalesFixture)
        fx = f
        fx.Answer("OK")
        App.MDI_Parent.Read_Setting()
    End Sub

    Private Shared Sub Type(c As Control, text As String)
        c.Text = text
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New KeyEventArgs(Keys.Enter)})
        SalesFixture.Pump()
    End Sub

    ' An order delivered as an invoice paid in part: the head keeps the thousands typed (the boxes show
    ' "5,000"), the order gets the same Bayar and Sisa, and Charge is 0 as on any invoice.
    <Fact>
    Public Sub OrderDeliveredOnCreditKeepsPaidRemainderAndChargeZero()
        Dim noFak As String
        fx.Answer("No")
        App.MDI_Parent.Show()
        fx.Answer("OK")
        With App.Sales_Order
            .Jenis_Sales = "New"
            .Show()
            SalesFixture.Pump()
            Type(.txtKode_C, "C01")
            Type(.txtKodeBarang, "BRG1")
            Type(.txtQty, "4")
            noFak = .txtNoFak.Text
            Type(.txtBayar, "0")
            Type(.dtKirim, "")
            fx.Answer("No")
            .btnSimpan.PerformClick()
            fx.Answer("OK")
            .Close()
        End With
        With App.Sales_List_Order
            .Show()
            .btnRefresh.PerformClick()
            .DGX.CurrentCell = .DGX.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = noFak).Cells(0)
            .KIRIM()
            .Close()
        End With
        With App.Sales_Faktur
            Assert.Equal(1, .DGX.RowCount)
            Type(.txtBayar, "5000")
            Type(.txtJW, "30")
            fx.Answer("No")
            .btnSimpan.PerformClick()
            fx.Answer("OK")
            .Close()
        End With
        Assert.Equal(0D, CDec(fx.Scalar("SELECT ISNULL(Charge,-1) FROM JualHead WHERE NoFaktur=@p0", noFak)))
        Assert.Equal(5000D, CDec(fx.Scalar("SELECT Bayar FROM JualHead WHERE NoFaktur=@p0", noFak)))
        Assert.Equal(15000D, CDec(fx.Scalar("SELECT Sisa FROM JualHead WHERE NoFaktur=@p0", noFak)))
        Assert.Equal(5000D, CDec(fx.Scalar("SELECT Bayar FROM JualHeadOrder WHERE NoFaktur=@p0", noFak)))
        Assert.Equal(15000D, CDec(fx.Scalar("SELECT Sisa FROM JualHeadOrder WHERE NoFaktur=@p0", noFak)))
    End Sub

    ' A new invoice saved with Cancel at the print prompt stays on the form; saving it again keeps
    ' its line once.
    <Fact>
    Public Sub InvoiceSavedAgainAfterCancelledPrintKeepsItsLineOnce()
        Dim noFak As String
        With App.Sales_Faktur
            .Jenis_Sales = "New"
            .Status_Sales = "Sales"
            .Show()
            SalesFixture.Pump()
            Type(.txtKode_C, "C01")
            Type(.txtKodeBarang, "BRG2")
            noFak = .txtNoFak.Text
            Type(.txtBayar, "0")
            Type(.txtJW, "30")
            fx.Answer("Cancel")
            .btnSimpan.PerformClick()
            fx.Answer("No")
            .btnSimpan.PerformClick()
            fx.Answer("OK")
            .Close()
        End With
        Assert.Equal(1, CInt(fx.Scalar("SELECT COUNT(*) FROM JualDetail WHERE NoFak=@p0", noFak)))
    End Sub
End Class
