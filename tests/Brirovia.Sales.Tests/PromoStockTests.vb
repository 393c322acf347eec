' A promo added while the program runs: the item cache was first filled with no rows (a location with
' no stock yet), so its Promo_X column took the type the database gives the view's ISNULL(p.KP, '0'),
' text; Proses Stock then loads the promo code into it and the POS sells the item with its free line.
<Collection("sales")>
Public Class PromoStockTests
    Private ReadOnly fx As SalesFixture

    Public Sub New(f As SalesFixture)
        fx = f
        fx.Answer("OK")
        fx.Messages.Clear()
        App.MDI_Parent.Read_Setting()
    End Sub

    <Fact>
    Public Sub PromoAddedAfterAnEmptyItemCacheIsSoldAfterProsesStock()
        Brirovia.My.MySettings.Default.Location = "GD"
        GlobalVariable.dtFBarang = New DataTable
        Refresh_Barang()
        Try
            fx.Scalar("INSERT INTO Stock_Awal (KodeBrg,Lokasi,Stock_A) VALUES ('BRG2','GD',10)")
            With App.Promo_X
                .Show()
                SalesFixture.Pump()
                .txtKP.Text = "P2"
                .txtKodeBrg.Text = "BRG2"
                Press(.txtKodeBrg, Keys.Enter)
                Press(.txtQty, Keys.Enter)
                .txtKodeBrg2.Text = "BRG2"
                Press(.txtKodeBrg2, Keys.Enter)
                Press(.txtHarga, Keys.Enter)
                .Close()
            End With
            GetType(DevComponents.DotNetBar.ButtonItem).GetMethod("RaiseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(App.MDI_Parent.btnProsesStok, Nothing)
            SalesFixture.Pump()
            App.Sales.Show()
            SalesFixture.Pump()
            Dim noFak = App.Sales.txtNoFak.Text
            App.Sales.txtKodeBarang.Text = "BRG2"
            Press(App.Sales.txtKodeBarang, Keys.Enter)
            Assert.DoesNotContain(fx.Messages, Function(m) m.Contains("Couldn't store"))
            Assert.Contains(fx.Messages, Function(m) m.Contains("Promo X Dapat X"))
            Assert.Equal(1D, CDec(fx.Scalar("SELECT Qty FROM JualDetailTemp WHERE NoFak=@p0 AND KodeBrg='BRG2' AND Harga=0", noFak)))
            App.Sales.BARU()
        Finally
            fx.Scalar("DELETE FROM Promo_X_Free WHERE KP='P2'")
            fx.Scalar("DELETE FROM Promo_X_Head WHERE KP='P2'")
            fx.Scalar("DELETE FROM Stock_Awal WHERE Lokasi='GD'")
            Brirovia.My.MySettings.Default.Location = "TK"
            Refresh_Barang()
        End Try
    End Sub
End Class
