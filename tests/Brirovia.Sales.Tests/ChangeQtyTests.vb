' POS > Ubah Qty on a line of an item without a promo: the line is read back from JualDetailTemp_Q2, whose
' Promo_X and QP the POS takes as a String and a Double; the new quantity reaches the item's multi-price
' tier (12 and more at 3,700 each, as Multi Harga saves it: Harga the unit price, Harga_Gab the pack's
' 44,400), so the line is priced at the tier's unit price, and back at the standard 5,000 below it.
<Collection("sales")>
Public Class ChangeQtyTests
    Private ReadOnly fx As SalesFixture

    Public Sub New(f As SalesFixture)
        fx = f
        fx.Answer("OK")
        fx.Messages.Clear()
        App.MDI_Parent.Read_Setting()
    End Sub

    Private Shared Sub Enter(c As Control)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New KeyEventArgs(Keys.Enter)})
        SalesFixture.Pump()
    End Sub

    Private Shared Sub UbahQty(qty As String)
        App.Sales.UbahQtyToolStripMenuItem.PerformClick()
        SalesFixture.Pump()
        App.Sales_Change_Qty.txtNewQty.Text = qty
        App.Sales_Change_Qty.btnOK.PerformClick()
        SalesFixture.Pump()
    End Sub

    <Fact>
    Public Sub ChangedQuantityIsSavedOnTheLine()
        fx.Scalar("INSERT INTO Barang_Multi_Harga (Kode,Qty_Min,Harga,Harga_Gab,Margin,Keterangan,Barcode) VALUES ('BRG1',12,3700,44400,0,'PCS','')")
        Refresh_Barang()
        Try
            App.Sales.Show()
            SalesFixture.Pump()
            Dim noFak = App.Sales.txtNoFak.Text
            App.Sales.txtKodeBarang.Text = "BRG1"
            Enter(App.Sales.txtKodeBarang)
            ' The tier's unit (PCS at 12) is offered beside the base unit: Enter keeps the base unit.
            Enter(App.Sales.cboSatuan)
            UbahQty("12")
            Assert.Equal(12D, CDec(fx.Scalar("SELECT Qty FROM JualDetailTemp WHERE NoFak=@p0", noFak)))
            Assert.Equal(3700D, CDec(fx.Scalar("SELECT Harga FROM JualDetailTemp WHERE NoFak=@p0", noFak)))
            Assert.Equal(44400D, CDec(fx.Scalar("SELECT Subtotal FROM JualDetailTemp WHERE NoFak=@p0", noFak)))
            Assert.Equal(12D, CDec(App.Sales.DGX.Item("Qty", 0).Value))
            Assert.Equal("", App.Sales.txtKodeBarang.Text)
            UbahQty("2")
            Assert.Equal(5000D, CDec(fx.Scalar("SELECT Harga FROM JualDetailTemp WHERE NoFak=@p0", noFak)))
            App.Sales.BARU()
        Finally
            fx.Scalar("DELETE FROM Barang_Multi_Harga WHERE Kode='BRG1'")
            Refresh_Barang()
        End Try
    End Sub

    ' A pack whose multi-price falls below cost (12 for 30,000: 2,500 each, HPP 3,000) is sold at cost while
    ' sales under cost are off.
    <Fact>
    Public Sub PackPricedBelowCostIsSavedAtCost()
        fx.Scalar("INSERT INTO Barang_Multi_Harga (Kode,Qty_Min,Harga,Harga_Gab,Margin,Keterangan,Barcode) VALUES ('BRG1',12,2500,30000,0,'LSN','')")
        Refresh_Barang()
        Try
            App.Sales.Show()
            SalesFixture.Pump()
            Dim noFak = App.Sales.txtNoFak.Text
            App.Sales.txtKodeBarang.Text = "BRG1"
            Enter(App.Sales.txtKodeBarang)
            Enter(App.Sales.cboSatuan)
            App.Sales.UbahQtyToolStripMenuItem.PerformClick()
            SalesFixture.Pump()
            App.Sales_Change_Qty.cboSatuan.SelectedValue = 12.0
            App.Sales_Change_Qty.txtNewQty.Text = "1"
            App.Sales_Change_Qty.btnOK.PerformClick()
            SalesFixture.Pump()
            Assert.Equal(3000D, CDec(fx.Scalar("SELECT Harga FROM JualDetailTemp WHERE NoFak=@p0", noFak)))
        Finally
            App.Sales.BARU()
            fx.Scalar("DELETE FROM Barang_Multi_Harga WHERE Kode='BRG1'")
            Refresh_Barang()
        End Try
    End Sub
End Class
