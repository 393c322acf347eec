' The read-only invoice, members and points, the "buy X get Y" promo and the quantity filters,
' through the program's own forms against the SQL Server stand-in.
<Collection("sales")>
Public Class MemberPromoTests
    Private ReadOnly fx As SalesFixture

    Public Sub New(f As SalesFixture)
        fx = f
        fx.Answer("OK")
        App.MDI_Parent.Read_Setting()
    End Sub

    ' Sells qty of an item in the POS with Auto Qty off, as the cashier types it.
    Private Shared Sub Sell(kode As String, qty As String)
        With App.Sales
            .chkQty.Checked = False
            .txtKodeBarang.Text = kode
            Press(.txtKodeBarang, Keys.Enter)
            .txtQty.Text = qty
            Press(.txtQty, Keys.Enter)
        End With
    End Sub

    Private Sub Pay(cash As String)
        App.Sales.BayarToolStripMenuItem.PerformClick()
        SalesFixture.Pump()
        App.Payment.txtCash.Text = cash
        App.Payment.btnOK.PerformClick()
        SalesFixture.Pump()
        App.Payment_CashBack.OK_Button.PerformClick()
    End Sub

    <Fact>
    Public Sub CreditInvoiceOpensReadOnlyAndClosesLeavingItUntouched()
        fx.Answer("No")
        App.MDI_Parent.Show()
        fx.Answer("OK")
        Dim noFak As String
        With App.Sales_Faktur
            .Jenis_Sales = "New"
            .Status_Sales = "Sales"
            .Show()
            SalesFixture.Pump()
            .txtKode_C.Text = "C01"
            Press(.txtKode_C, Keys.Enter)
            .txtKodeBarang.Text = "BRG2"
            Press(.txtKodeBarang, Keys.Enter)
            noFak = .txtNoFak.Text
            .txtBayar.Text = "0"
            Press(.txtBayar, Keys.Enter)
            .txtJW.Text = "30"
            Press(.txtJW, Keys.Enter)
            fx.Answer("No")
            .btnSimpan.PerformClick()
            SalesFixture.Pump()
            fx.Answer("OK")
            .Close()
        End With
        With App.Sales_List_Faktur
            .Status_Form = "Sales"
            .Show()
            .btnRefresh.PerformClick()
            .DGX.CurrentCell = .DGX.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = noFak).Cells(0)
            .PrintUlangToolStripMenuItem.PerformClick()
            .Close()
        End With
        Dim viewer = App.Sales_Faktur_ReadOnly
        Assert.Equal(noFak, viewer.txtNoFak.Text)
        Assert.Equal(1, viewer.DGX.RowCount)
        viewer.TutupToolStripMenuItem.PerformClick()
        SalesFixture.Pump()
        Assert.True(viewer.IsDisposed)
        Assert.Equal(0, GlobalVariable.Sales_Form_Status2)
        Assert.Equal(12000D, CDec(fx.Scalar("SELECT Sisa_Faktur FROM JualHead WHERE NoFaktur=@p0 AND Total=12000 AND Bayar=0", noFak)))
        Assert.Equal(1, CInt(fx.Scalar("SELECT COUNT(*) FROM JualDetail WHERE NoFak=@p0", noFak)))
        Assert.Equal(0, CInt(fx.Scalar("SELECT COUNT(*) FROM JualDetailTemp WHERE NoFak=@p0", noFak)))
        Assert.DoesNotContain(fx.Messages, Function(m) m.Contains("belum tersimpan"))
    End Sub

    <Fact>
    Public Sub MemberPickedWithF4StaysOnTheSaleAndThePosGoesOn()
        fx.Scalar("INSERT INTO Customer (Kode,Nama,Alamat,Region,Telepon,SaldoAwal,Grosir,TipeHarga,NPWP,[Limit]) VALUES ('M04','Sari','Jl. Kenanga','-','0813',0,0,'Standard','-',0)")
        App.Sales.Show()
        SalesFixture.Pump()
        ' The member window is modal: it is filled in and confirmed while ShowDialog runs.
        Dim pick As New Timer With {.Interval = 100}
        AddHandler pick.Tick, Sub()
                                  If Not App.Customer_Member.Visible Then Return
                                  pick.Stop()
                                  App.Customer_Member.txtKode.Text = "M04"
                                  Press(App.Customer_Member.txtKode, Keys.Enter)
                                  App.Customer_Member.btnOK.PerformClick()
                              End Sub
        pick.Start()
        App.Sales.CariMemberToolStripMenuItem.PerformClick()
        pick.Dispose()
        SalesFixture.Pump()
        Assert.True(App.Sales.Enabled)
        Assert.Equal("M04", App.Sales.txtKode_C.Text)
        Assert.Equal("Sari", App.Sales.txtNama_C.Text)
        Sell("BRG1", "1")
        Assert.Equal(1, App.Sales.DGX.RowCount)
        App.Sales.BARU()
    End Sub

    <Fact>
    Public Sub MembersPointsAreAddedToHisBalance()
        fx.Scalar("INSERT INTO Customer (Kode,Nama,Alamat,Region,Telepon,SaldoAwal,Grosir,TipeHarga,NPWP,[Limit]) VALUES ('M03','Tono','Jl. Anggrek','-','0812',0,0,'Standard','-',0)")
        fx.Scalar("INSERT INTO Point (Kode,Joined,Expired,Conversion,Point) VALUES ('M03',@p0,@p1,10000,30)", Today, Today.AddYears(1))
        Brirovia.My.MySettings.Default.Point_Enabled = True
        Try
            App.Sales.Show()
            SalesFixture.Pump()
            App.Sales.txtKode_C.Text = "M03"
            Press(App.Sales.txtKode_C, Keys.Enter)
            Sell("BRG1", "4")
            Pay("20000")
        Finally
            Brirovia.My.MySettings.Default.Point_Enabled = False
        End Try
        Assert.Equal(32D, CDec(fx.Scalar("SELECT Point FROM Point WHERE Kode='M03'")))
    End Sub

    <Fact>
    Public Sub BuyThreeGetOneAddsTheFreeLineAndTheSaleSavesBoth()
        With App.Promo_X
            .Show()
            SalesFixture.Pump()
            .txtKP.Text = "P1"
            .txtKodeBrg.Text = "BRG1"
            Press(.txtKodeBrg, Keys.Enter)
            .txtQty.Text = "3"
            Press(.txtQty, Keys.Enter)
            .txtKodeBrg2.Text = "BRG1"
            Press(.txtKodeBrg2, Keys.Enter)
            Press(.txtHarga, Keys.Enter)
            .Close()
        End With
        Refresh_Barang()
        Try
            App.Sales.Show()
            SalesFixture.Pump()
            Dim noFak = App.Sales.txtNoFak.Text
            Sell("BRG1", "6")
            Assert.Contains(fx.Messages, Function(m) m.Contains("Promo X Dapat X"))
            Assert.Equal(2, App.Sales.DGX.RowCount)
            Pay("30000")
            Assert.Equal(2D, CDec(fx.Scalar("SELECT Qty FROM JualDetail WHERE NoFak=@p0 AND KodeBrg='BRG1' AND Harga=0", noFak)))
            Assert.Equal(6D, CDec(fx.Scalar("SELECT Qty FROM JualDetail WHERE NoFak=@p0 AND KodeBrg='BRG1' AND Harga=5000", noFak)))
        Finally
            fx.Scalar("DELETE FROM Promo_X_Free WHERE KP='P1'")
            fx.Scalar("DELETE FROM Promo_X_Head WHERE KP='P1'")
            Refresh_Barang()
        End Try
    End Sub

    <Fact>
    Public Sub LettersAreRefusedInPointAndStockUseQuantities()
        For Each box In {App.Point_Use.txtQty, App.Penggunaan_Stock.txtQty}
            Dim e As New KeyPressEventArgs("a"c)
            GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {e})
            Assert.Equal(Chr(0), e.KeyChar)
        Next
    End Sub
End Class
