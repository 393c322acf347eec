' POS > Ubah Qty on a line of an item without a promo: the line is read back from JualDetailTemp_Q2, whose
' Promo_X and QP the POS takes as a String and a Double; the new quantity reaches the item's multi-price
' tier (3 and more at 4,500), so the line is priced anew.
<Collection("sales")>
Public Class ChangeQtyTests
    Private ReadOnly fx As SalesFixture

    Private Shared ReadOnly Property App As Brirovia.My.MyProject.MyForms
        Get
            Return Brirovia.My.MyProject.Forms
        End Get
    End Property

    Public Sub New(f As SalesFixture)
        fx = f
        fx.Answer("OK")
        fx.Messages.Clear()
        App.MDI_Parent.Read_Setting()
    End Sub

    <Fact>
    Public Sub ChangedQuantityIsSavedOnTheLine()
        fx.Scalar("INSERT INTO Barang_Multi_Harga (Kode,Qty_Min,Harga,Harga_Gab,Margin,Keterangan,Barcode) VALUES ('BRG1',3,4500,4500,0,'','')")
        Refresh_Barang()
        Try
            App.Sales.Show()
            SalesFixture.Pump()
            Dim noFak = App.Sales.txtNoFak.Text
            App.Sales.txtKodeBarang.Text = "BRG1"
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(App.Sales.txtKodeBarang, {New KeyEventArgs(Keys.Enter)})
            SalesFixture.Pump()
            App.Sales.UbahQtyToolStripMenuItem.PerformClick()
            SalesFixture.Pump()
            App.Sales_Change_Qty.txtNewQty.Text = "3"
            App.Sales_Change_Qty.btnOK.PerformClick()
            SalesFixture.Pump()
            Assert.Equal(3D, CDec(fx.Scalar("SELECT Qty FROM JualDetailTemp WHERE NoFak=@p0", noFak)))
            Assert.Equal(4500D, CDec(fx.Scalar("SELECT Harga FROM JualDetailTemp WHERE NoFak=@p0", noFak)))
            Assert.Equal(13500D, CDec(fx.Scalar("SELECT Subtotal FROM JualDetailTemp WHERE NoFak=@p0", noFak)))
            Assert.Equal(3D, CDec(App.Sales.DGX.Item("Qty", 0).Value))
            Assert.Equal("", App.Sales.txtKodeBarang.Text)
            App.Sales.BARU()
        Finally
            fx.Scalar("DELETE FROM Barang_Multi_Harga WHERE Kode='BRG1'")
            Refresh_Barang()
        End Try
    End Sub
End Class
