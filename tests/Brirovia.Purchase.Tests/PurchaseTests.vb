Imports System.Reflection
Imports App = Brirovia.My.MyProject

' The purchase, item and stock jobs through the program's own forms (their default instances), against the SQL
' Server stand-in. The database, settings and message-box answers come from the sales tests' fixture (linked):
' items BRG1 (HPP 3000, 100 in stock) and BRG2 (HPP 8000, 50) at location TK. Here a supplier and a second
' location GD are added.
<Collection("sales")>
Public Class PurchaseTests
    Private ReadOnly fx As SalesFixture

    ' Pembelian and PO open as children of MDI_Parent, so it is shown first (declining a database upgrade).
    Public Sub New(f As SalesFixture)
        fx = f
        fx.Answer("No")
        If Not App.Forms.MDI_Parent.Visible Then App.Forms.MDI_Parent.Show()
        fx.Answer("OK")
        fx.Messages.Clear()
        SalesFixture.Exec(fx.Cs, "IF NOT EXISTS (SELECT * FROM Supplier WHERE Kode='S01') INSERT INTO Supplier (Kode,Nama,Alamat,Telepon,SaldoAwal) VALUES ('S01','PT Sumber','Jl. Pasar','0',0);" &
                                 "IF NOT EXISTS (SELECT * FROM Lokasi WHERE Kode='GD') INSERT INTO Lokasi (Kode,Nama) VALUES ('GD','Gudang');" &
                                 "IF NOT EXISTS (SELECT * FROM Jenis) INSERT INTO Jenis (KodeJenis,NamaJenis) VALUES (1,'Umum')")
        ' What the program loads at start: locations, suppliers, the cash account.
        SELECT_Lokasi_Startup()
        SELECT_Supplier_Startup()
        App.Forms.MDI_Parent.Kas = Brirovia.My.Settings.Kas
    End Sub

    Private Shared Sub Raise(c As Control, onEvent As String, e As EventArgs)
        c.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        SalesFixture.Pump()
    End Sub

    Private Shared Sub Press(c As Control, k As Keys)
        Raise(c, "OnKeyDown", New KeyEventArgs(k))
    End Sub

    Private Shared Sub Click(c As Control)
        Raise(c, "OnClick", EventArgs.Empty)
    End Sub

    Private Shared Sub Type(c As Control, text As String, Optional k As Keys = Keys.None)
        c.Text = text
        If k <> Keys.None Then Press(c, k)
    End Sub

    Private Shared Function Opened(Of T As Form)(frm As T) As T
        frm.Show()
        SalesFixture.Pump()
        Return frm
    End Function

    ' Picks a row of a list form's grid the way a double click does.
    Private Shared Sub DoubleClickRow(g As DataGridView, column As String, value As String)
        Dim row = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(column).Value) = value)
        g.CurrentCell = row.Cells(column)
        Raise(g, "OnCellDoubleClick", New DataGridViewCellEventArgs(row.Cells(column).ColumnIndex, row.Index))
    End Sub

    Private Function Num(sql As String, ParamArray p() As Object) As Decimal
        Return CDec(fx.Scalar(sql, p))
    End Function

    Private Function Stock(kode As String, lokasi As String) As Decimal
        Return Num("SELECT ISNULL(SUM(Stock),0) FROM Lokasi_Stock WHERE Kode=@p0 AND Lokasi=@p1", kode, lokasi)
    End Function

    Private Shared Sub NewBarang(b As Barang, kode As String)
        Click(b.btnBaru)
        Type(b.txtKodeBrg, kode) : Type(b.txtNama, "Gula 1kg") : b.cboJenis.SelectedIndex = 0
        Type(b.txtSatuan, "PCS") : Type(b.txtSatuan_G, "0") : Type(b.txtHPP, "10000") : Type(b.txtHarga_G, "12000")
        Type(b.txtHarga_GS, "12000") : Type(b.txtHarga_DO, "12000") : Type(b.txtHarga, "13000")
        Type(b.txtDisc, "0") : Type(b.txtMinimum, "0") : Type(b.txtConsignor, "-")
    End Sub

    ' An item of its own, loaded into Barang by its code (Enter) as the user does.
    Private Function LoadedBarang(kode As String) As Barang
        SalesFixture.Exec(fx.Cs, "DELETE FROM Barang WHERE Kode='" & kode & "';" &
                                 "INSERT INTO Barang (Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Harga_GS,Harga_DO,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Point_Enabled) VALUES " &
                                 "('" & kode & "','Gula 1kg',1,'PCS',0,10000,12000,13000,12000,12000,0,0,1,0,'-',1,1,'',1)")
        Dim b = Opened(App.Forms.Barang)
        Click(b.btnBaru)
        Type(b.txtKodeBrg, kode, Keys.Enter)
        Return b
    End Function

    <Fact>
    Public Sub ItemCreatedWithItsPrices()
        Dim b = Opened(App.Forms.Barang)
        NewBarang(b, "P100")
        fx.Answer("No")
        Click(b.btnSimpan)
        Assert.Equal(13000D, Num("SELECT Harga FROM Barang WHERE Kode='P100'"))
        Assert.Equal("Update", b.btnSimpan.Text)
        b.Close()
    End Sub

    ' A taxable item's cost typed with tax prices the item at the set tax rate (here 11 %).
    <Fact>
    Public Sub PriceFromCostWithTaxUsesTheSetRate()
        Dim ppn = Brirovia.My.Settings.PPN, rate = GlobalVariable.PPN_Val
        Brirovia.My.Settings.PPN = True : GlobalVariable.PPN_Val = 1.11
        Try
            Dim b = Opened(App.Forms.Barang)
            Click(b.btnBaru)
            b.chkBKP.Checked = True
            Raise(b.txtHPPIncl, "OnGotFocus", EventArgs.Empty)
            Type(b.txtHPPIncl, "11100", Keys.Enter)
            Assert.Equal(Math.Round(10000 * 1.11 * CDbl(Brirovia.My.Settings.Ratio_HJ), 2), Math.Round(CDbl(b.txtHarga.Text), 2))
            b.Close()
        Finally
            Brirovia.My.Settings.PPN = ppn : GlobalVariable.PPN_Val = rate
        End Try
    End Sub

    <Fact>
    Public Sub ItemWithoutCodeIsRefused()
        Dim b = Opened(App.Forms.Barang)
        NewBarang(b, "")
        Click(b.btnSimpan)
        Assert.Contains(fx.Messages, Function(t) t.StartsWith("Tidak Bisa Menyimpan"))
        Assert.Equal(0D, Num("SELECT COUNT(*) FROM Barang WHERE Kode=''"))
        b.Close()
    End Sub

    <Fact>
    Public Sub ChangedHppShowsInTheItemsHistory()
        Dim b = LoadedBarang("P101")
        Assert.Equal("Update", b.btnSimpan.Text)
        fx.Answer("No")
        Type(b.txtHPP, "11000")
        Click(b.btnSimpan)
        Click(b.btmHistoryHPP)
        Click(App.Forms.History_HPP.btnRefresh)
        Assert.Contains(App.Forms.History_HPP.DGX.Rows.Cast(Of DataGridViewRow), Function(r) CDec(r.Cells("HPP").Value) = 11000D)
        App.Forms.History_HPP.Close() : b.Close()
    End Sub

    ' A mistyped opening stock (a second point) is refused; the stored opening stock stays.
    <Fact>
    Public Sub MistypedOpeningStockKeepsTheStoredOne()
        Dim b = LoadedBarang("P105")
        SalesFixture.Exec(fx.Cs, "DELETE FROM Stock_Awal WHERE KodeBrg='P105'; INSERT INTO Stock_Awal (KodeBrg,Lokasi,Stock_A) VALUES ('P105','" & b.cboLocation.Text & "',5)")
        fx.Answer("No")
        Type(b.txtStock_A, "7..")
        Click(b.btnSimpan)
        Assert.Equal(5D, Num("SELECT ISNULL(SUM(Stock_A),0) FROM Stock_Awal WHERE KodeBrg='P105'"))
        b.Close()
    End Sub

    ' A new HPP saved from the item (its HPP button) keeps its profit-or-loss record when the form closes itself.
    <Fact>
    Public Sub HppChangeSavedFromTheItemKeepsItsProfitRecord()
        Dim b = LoadedBarang("P103")
        SalesFixture.Exec(fx.Cs, "DELETE FROM Stock_Awal WHERE KodeBrg='P103'; INSERT INTO Stock_Awal (KodeBrg,Lokasi,Stock_A) VALUES ('P103','TK',10)")
        Click(b.btnHPP)
        Dim l = App.Forms.LR_By_HPP
        Dim NoTrx = l.txtNoTrx.Text
        fx.Answer("No")
        Raise(l.txtHPP_Baru, "OnGotFocus", EventArgs.Empty)
        Type(l.txtHPP_Baru, "12000", Keys.Enter)
        Click(l.btnSimpan)
        ' Under Mono the form stays open after its Close here; its close handler runs as a close would run it.
        If Not l.IsDisposed Then Raise(l, "OnFormClosed", New FormClosedEventArgs(CloseReason.UserClosing)) : l.Dispose()
        Assert.Equal(20000D, Num("SELECT Subtotal FROM LR_By_HPP WHERE NoTrx=@p0", NoTrx))
        b.Close()
    End Sub

    <Fact>
    Public Sub PriceTierSavedForAnItem()
        Dim b = LoadedBarang("P102")
        Click(b.btnMultiSatuan)
        Dim m = App.Forms.Barang_Barang_Multi_Harga
        Type(m.txtQty_Min, "12") : Type(m.txtSatuan, "LUSIN") : Type(m.txtHarga, "12500")
        Click(m.btnSimpan)
        Assert.Equal(150000D, Num("SELECT Harga_Gab FROM Barang_Multi_Harga WHERE Kode='P102' AND Qty_Min=12"))
        Assert.Equal(1, m.DGX.Rows.Count)
        m.Close() : b.Close()
    End Sub

    <Fact>
    Public Sub CommissionKeptWhenTheNewOneIsMistyped()
        Dim b = LoadedBarang("P103")
        SalesFixture.Exec(fx.Cs, "DELETE FROM Barang_Komisi WHERE KodeBrg='P103';INSERT INTO Barang_Komisi VALUES ('P103',5)")
        Click(b.btnKomisi)
        Dim k = App.Forms.Barang_Komisi
        fx.Answer("No")
        Type(k.txtKomisi, "7..5")
        Click(k.btnSave)
        Assert.Equal(5D, Num("SELECT Komisi FROM Barang_Komisi WHERE KodeBrg='P103'"))
        k.Close() : b.Close()
    End Sub

    ' Item groups kept from the menu: Enter on a row puts it into the edit boxes, as a double click does.
    <Fact>
    Public Sub EnterOnAnItemGroupRowLoadsItForEditing()
        SalesFixture.Exec(fx.Cs, "IF NOT EXISTS (SELECT * FROM Jenis WHERE KodeJenis=2) INSERT INTO Jenis (KodeJenis,NamaJenis) VALUES (2,'Minuman')")
        App.Forms.MDI_Parent.mnuJenis.PerformClick()
        SalesFixture.Pump()
        Dim j = App.Forms.Jenis
        j.DGX.CurrentCell = j.DGX.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "2").Cells(0)
        Press(j.DGX, Keys.Enter)
        Assert.False(j.IsDisposed)
        Assert.Equal("2", j.txtKode.Text)
        Assert.Equal("Minuman", j.txtNama.Text)
        Assert.Equal("Update", j.btnSave.Text)
        j.Close()
    End Sub

    ' Enter on a search that found nothing, and OK without a new code, leave the item groups as they are.
    <Fact>
    Public Sub ItemGroupKeysWithNothingToActOnChangeNothing()
        SalesFixture.Exec(fx.Cs, "IF NOT EXISTS (SELECT * FROM Jenis WHERE KodeJenis=2) INSERT INTO Jenis (KodeJenis,NamaJenis) VALUES (2,'Minuman')")
        App.Forms.MDI_Parent.mnuJenis.PerformClick()
        SalesFixture.Pump()
        Dim j = App.Forms.Jenis
        Type(j.txtKode, "999")
        Press(j.DGX, Keys.Enter)
        Assert.False(j.IsDisposed)
        Type(j.txtKode, "2") : Type(j.txtKodeBaru, "")
        Click(j.btnOK)
        Assert.Equal(1, CInt(fx.Scalar("SELECT COUNT(*) FROM Jenis WHERE KodeJenis=2")))
        j.Close()
    End Sub

    <Fact>
    Public Sub UnitCostCalculatorFollowsAChangedQuantity()
        Dim c = Opened(App.Forms.Calculator_Disc)
        Type(c.txtQty, "10") : Type(c.txtHPP, "1000000") : Type(c.txtDisc1, "10") : Type(c.txtDisc2, "5")
        Type(c.txtQty, "20")
        Assert.Equal("42,750.00", c.txtHPP_OK.Text)
        c.Close()
    End Sub

    <Fact>
    Public Sub PurchaseOfTwoItemsRaisesTheirStock()
        Dim s1 = Stock("BRG1", "TK"), s2 = Stock("BRG2", "TK")
        Dim p = App.Forms.Purchase
        p.Jenis_Purchase = "New"
        ' Joined before it is shown, as Purchase_List's New does: joined in its Load, Mono keeps painting
        ' the closed form.
        p.MdiParent = App.Forms.MDI_Parent
        Opened(p)
        Type(p.txtKode_S, "S01", Keys.Enter)
        For Each line In {({"BRG1", "10", "3000"}), ({"BRG2", "4", "8000"})}
            Type(p.txtKodeBarang, line(0), Keys.Enter)
            Type(p.txtQty, line(1)) : Type(p.txtHPP, line(2))
            Press(p.txtDisc, Keys.Enter) : Press(p.txtDisc2, Keys.Enter) : Press(p.txtDisc3, Keys.Enter)
        Next
        fx.Answer("No")
        Type(p.txtBayar, "62000")
        Click(p.btnSimpan)
        Assert.Equal(s1 + 10, Stock("BRG1", "TK"))
        Assert.Equal(s2 + 4, Stock("BRG2", "TK"))
        p.Close()
    End Sub

    ' A scanned pack barcode (DUS of 12) selects the pack unit and fills the quantity with one pack: 12 items,
    ' also when the location is asked for first (multi-location).
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub PackBarcodeFillsOnePack(multi As Boolean)
        SalesFixture.Exec(fx.Cs, "DELETE FROM Barang_Multi_Harga WHERE Kode='BRG2';" &
                                 "INSERT INTO Barang_Multi_Harga (Kode,Qty_Min,Harga,Harga_Gab,Margin,Keterangan,Barcode) VALUES ('BRG2',12,9000,108000,0,'DUS','PK12')")
        Refresh_Barang()
        Dim p = App.Forms.Purchase
        Brirovia.My.Settings.MultiLocation = multi
        Try
            p.Jenis_Purchase = "New"
            p.MdiParent = App.Forms.MDI_Parent
            Opened(p)
            Type(p.txtKodeBarang, "PK12", Keys.Enter)
            If multi Then Type(p.cboLocation, "TK", Keys.Enter)
            Press(p.txtDisc, Keys.Enter) : Press(p.txtDisc2, Keys.Enter) : Press(p.txtDisc3, Keys.Enter)
            Assert.Equal(12D, Num("SELECT Qty FROM BeliDetailTemp WHERE NoFak=@p0 AND KodeBrg='BRG2'", p.txtNoFak.Text))
        Finally
            p.Close()
            Brirovia.My.Settings.MultiLocation = False
            SalesFixture.Exec(fx.Cs, "DELETE FROM Barang_Multi_Harga WHERE Kode='BRG2'")
            Refresh_Barang()
        End Try
    End Sub

    ' A new purchase order for supplier S01 with one line of BRG2 at 8,000, entered as a user does.
    Private Function NewPurchaseOrderWithALine(Qty As String) As PO
        Dim po = App.Forms.PO
        po.Jenis_PO = "New"
        po.MdiParent = App.Forms.MDI_Parent
        Opened(po)
        Type(po.txtKode_S, "S01", Keys.Enter)
        Type(po.txtKodeBarang, "BRG2", Keys.Enter)
        Type(po.txtQty, Qty) : Type(po.txtHPP, "8000") : Type(po.txtDisc, "0")
        Press(po.txtDisc, Keys.Enter) : Press(po.txtDisc2, Keys.Enter) : Press(po.txtDisc3, Keys.Enter) : Press(po.txtKeterangan, Keys.Enter)
        Return po
    End Function

    <Fact>
    Public Sub PurchaseOrderMadeAndListed()
        Dim po = NewPurchaseOrderWithALine("6")
        Dim NoPO = po.txtNoFak.Text
        Type(po.txtBayar, "48000")
        Click(po.btnSimpan)
        Assert.Equal(48000D, Num("SELECT Total FROM POHead WHERE NoFaktur=@p0", NoPO))
        Dim l = Opened(App.Forms.PO_List)
        Click(l.btnRefresh)
        Assert.Contains(l.DGX.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells("NoFaktur").Value) = NoPO)
        po.Close() : l.Close()
    End Sub

    <Fact>
    Public Sub PurchaseOrderLeavesNoLineWhenItsOnlyLineIsDeleted()
        Dim po = NewPurchaseOrderWithALine("2")
        Dim NoPO = po.txtNoFak.Text
        Assert.Equal(1, po.DGX.RowCount)
        po.DGX.CurrentCell = po.DGX.Rows(0).Cells("KodeBrg")
        fx.Answer("Yes")
        Press(po.DGX, Keys.Delete)
        fx.Answer("OK")
        Assert.Equal(0, CInt(fx.Scalar("SELECT COUNT(*) FROM PODetailTemp WHERE NoFak=@p0", NoPO)))
        Assert.Equal(0, po.DGX.RowCount)
        po.Close()
    End Sub

    <Fact>
    Public Sub PurchaseReturnAndPayablePaymentRecorded()
        SalesFixture.Exec(fx.Cs, "DELETE FROM BeliHead WHERE NoFaktur='BX1'; DELETE FROM BeliDetail WHERE NoFak='BX1';" &
                                 "INSERT INTO BeliHead (NoFaktur,TglFaktur,JTempo,Supplier,Total,Discount,Disc_Akhir,Bayar,Sisa,Lunas,Sisa_Faktur,Jurnal_ID,PPN) VALUES ('BX1',CAST(GETDATE() AS date),CAST(GETDATE() AS date),'S01',30000,0,0,0,30000,0,30000,'Auto','Non PPN');" &
                                 "INSERT INTO BeliDetail (NoFak,Idx,TglFak,KodeBrg,HPP,Discount,Qty,SubTotal,SubDiscount,UserID,Lokasi) VALUES ('BX1',1,CAST(GETDATE() AS date),'BRG1',3000,0,10,30000,0,'ADM','TK')")
        Dim s1 = Stock("BRG1", "TK")
        Dim r = Opened(App.Forms.Purchase_Return)
        Type(r.txtKode_S, "S01", Keys.Enter)
        Click(r.btnCariFaktur)
        DoubleClickRow(App.Forms.Purchase_List.DGX, "NoFaktur", "BX1")
        Assert.Equal("BX1", r.txtNoFakBeli.Text)
        Type(r.txtKodeBrg, "BRG1", Keys.Enter)
        Type(r.txtQty, "2", Keys.Enter)
        Click(r.btnSimpan)
        Assert.Equal(s1 - 2, Stock("BRG1", "TK"))
        Assert.Equal(24000D, Num("SELECT Sisa_Faktur FROM BeliHead WHERE NoFaktur='BX1'"))
        Dim h = Opened(App.Forms.Hutang_Faktur)
        Type(h.txtKode_S, "S01", Keys.Enter)
        Click(h.btnCari)
        DoubleClickRow(App.Forms.Purchase_List.DGX, "NoFaktur", "BX1")
        Assert.Equal(24000D, CDec(h.txtNominal.Text))
        Click(h.btnSimpan)
        Assert.Equal(24000D, Num("SELECT SUM(Bayar) FROM Hutang WHERE Beli_ID='BX1'"))
        Assert.True(CBool(fx.Scalar("SELECT Lunas FROM BeliHead WHERE NoFaktur='BX1'")))
        Dim l = Opened(App.Forms.Hutang_List)
        Click(l.btnRefresh)
        Assert.Contains(l.DGX.Rows.Cast(Of DataGridViewRow), Function(x) CStr(x.Cells("Beli_ID").Value) = "BX1")
        r.Close() : h.Close() : l.Close()
    End Sub

    ' A return worth more than the invoice still owes is paid back in cash, not set against the invoice.
    <Fact>
    Public Sub ReturnOnAPaidInvoiceIsRefundedInCash()
        SalesFixture.Exec(fx.Cs, "DELETE FROM BeliHead WHERE NoFaktur='BX2';" &
                                 "INSERT INTO BeliHead (NoFaktur,TglFaktur,Supplier,Total,Bayar,Sisa,Lunas,Sisa_Faktur) VALUES ('BX2',CAST(GETDATE() AS date),'S01',16000,16000,0,1,0)")
        Dim r = Opened(App.Forms.Purchase_Return)
        Type(r.txtKode_S, "S01", Keys.Enter)
        r.txtNoFakBeli.Text = "BX2" : r.Sisa_Faktur = 0
        Type(r.txtKodeBrg, "BRG2", Keys.Enter)
        Type(r.txtQty, "1", Keys.Enter)
        Dim NoTrx = r.txtNoTrx.Text
        Click(r.btnSimpan)
        Assert.Equal(Brirovia.My.Settings.Kas, CStr(fx.Scalar("SELECT Kas_ID FROM ReturBeliHead WHERE NoTrx=@p0", NoTrx)))
        Assert.Equal(0D, Num("SELECT Sisa_Faktur FROM BeliHead WHERE NoFaktur='BX2'"))
        r.Close()
    End Sub

    <Fact>
    Public Sub StockOpnameSetsTheCountedStock()
        Dim s2 = Stock("BRG2", "TK")
        Dim o = Opened(App.Forms.Stock_Opname)
        Type(o.txtKodeBarang, "BRG2", Keys.Enter)
        Assert.Equal(s2, CDec(o.txtStock.Text))
        Type(o.txtStockFisik, CStr(s2 - 3))
        Click(o.btnSimpan)
        Assert.Equal(s2 - 3, Stock("BRG2", "TK"))
        o.Close()
    End Sub

    <Fact>
    Public Sub StockSplitTakesFromOneItemAndAddsToTheOther()
        Dim s1 = Stock("BRG1", "TK"), s2 = Stock("BRG2", "TK")
        Dim ps = Opened(App.Forms.Pecah_Stock)
        Type(ps.txtKodeBrg, "BRG1", Keys.Enter)
        Type(ps.txtQty, "8", Keys.Enter)
        Type(ps.txtKodeBrg2, "BRG2", Keys.Enter)
        Type(ps.txtQty2, "3", Keys.Enter)
        Click(ps.btnSimpan)
        Assert.Equal(s1 - 8, Stock("BRG1", "TK"))
        Assert.Equal(s2 + 3, Stock("BRG2", "TK"))
        ps.Close()
    End Sub

    ' A split whose second row is refused (here by a trigger failing on a row that adds stock) keeps neither row.
    <Fact>
    Public Sub StockSplitWhoseSecondRowFailsKeepsNeither()
        Dim s1 = Stock("BRG1", "TK")
        SalesFixture.Exec(fx.Cs, "CREATE TABLE PecahStock_Uji (Kode nvarchar(50) NOT NULL)")
        SalesFixture.Exec(fx.Cs, "CREATE TRIGGER PecahStock_Uji_Ins ON PecahStock AFTER INSERT AS INSERT INTO PecahStock_Uji (Kode) SELECT NULL FROM inserted WHERE Qty > 0")
        Dim ps = Opened(App.Forms.Pecah_Stock)
        Try
            Type(ps.txtKodeBrg, "BRG1", Keys.Enter)
            Type(ps.txtQty, "8", Keys.Enter)
            Type(ps.txtKodeBrg2, "BRG2", Keys.Enter)
            Type(ps.txtQty2, "3", Keys.Enter)
            fx.Answer("No")
            Click(ps.btnSimpan)
        Finally
            fx.Answer("OK")
            SalesFixture.Exec(fx.Cs, "DROP TRIGGER PecahStock_Uji_Ins; DROP TABLE PecahStock_Uji")
            ps.Close()
        End Try
        Assert.Equal(s1, Stock("BRG1", "TK"))
        Assert.DoesNotContain("Save Success", fx.Messages)
    End Sub

    ' A target quantity of 0 is not calculated, so no HPP update divides by it.
    <Fact>
    Public Sub StockSplitToZeroQuantityIsNotCalculated()
        Dim hpp = Num("SELECT HPP FROM Barang WHERE Kode='BRG2'")
        Dim ps = Opened(App.Forms.Pecah_Stock)
        Type(ps.txtKodeBrg, "BRG1", Keys.Enter)
        Type(ps.txtQty, "8", Keys.Enter)
        Type(ps.txtKodeBrg2, "BRG2", Keys.Enter)
        fx.Answer("Yes")
        Type(ps.txtQty2, "0", Keys.Enter)
        Assert.Equal(hpp, Num("SELECT HPP FROM Barang WHERE Kode='BRG2'"))
        Assert.False(ps.btnSimpan.Enabled)
        ps.Close()
    End Sub

    <Fact>
    Public Sub StockTransferMovesStockToTheOtherLocationAndIsListed()
        Dim s1 = Stock("BRG1", "TK"), g1 = Stock("BRG1", "GD")
        Dim t = App.Forms.Stock_Transfer
        t.Status_Trx = "New"
        Opened(t)
        t.cboLocationFrom.Text = "TK" : t.cboLocationTo.Text = "GD"
        Type(t.txtKodeBrg, "BRG1", Keys.Enter)
        Type(t.txtQty, "5")
        Click(t.btnSubmit)
        Dim NoTrx = t.txtNo_Trx.Text
        fx.Answer("No")
        Click(t.btnSimpan)
        Assert.Equal(s1 - 5, Stock("BRG1", "TK"))
        Assert.Equal(g1 + 5, Stock("BRG1", "GD"))
        t.Close()
        Dim tl = Opened(App.Forms.Stock_Transfer_List)
        Assert.Contains(tl.DGX.Rows.Cast(Of DataGridViewRow), Function(x) CStr(x.Cells("No_Trx").Value) = NoTrx)
        tl.Close()
    End Sub

    <Fact>
    Public Sub StockReportShowsTheStockOfEachLocation()
        SalesFixture.Exec(fx.Cs, "IF NOT EXISTS (SELECT * FROM Barang WHERE Kode='BRG3') INSERT INTO Barang (Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Harga_GS,Harga_DO,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Point_Enabled) VALUES " &
                                 "('BRG3','Pasta Gigi',1,'PCS',0,6000,7000,8000,7000,7000,0,0,1,0,'-',1,1,'',1);" &
                                 "DELETE FROM Stock_Awal WHERE KodeBrg='BRG3'; INSERT INTO Stock_Awal (KodeBrg,Lokasi,Stock_A) VALUES ('BRG3','TK',2),('BRG3','GD',7)")
        Dim rpt = Opened(App.Forms.R_Sales_Supplier2)
        Type(rpt.txtCariNama, "Pasta")
        Dim stock = Function(lokasi As String) CDec(rpt.DGX.Rows.Cast(Of DataGridViewRow).Single(Function(x) CStr(x.Cells("Kode").Value) = "BRG3" And CStr(x.Cells("Lokasi").Value) = lokasi).Cells("Stock").Value)
        Assert.Equal({7D, 2D}, {stock("GD"), stock("TK")})
        rpt.Close()
    End Sub

    <Fact>
    Public Sub StockOpnameWithoutItemCodeIsRefused()
        Dim o = Opened(App.Forms.Stock_Opname)
        Type(o.txtStockFisik, "5")
        Click(o.btnSimpan)
        Assert.Contains("Kode Barang Belum Diisi", fx.Messages)
        o.Close()
    End Sub

    <Fact>
    Public Sub PurchaseReturnOfZeroQuantityIsRefused()
        Dim r = Opened(App.Forms.Purchase_Return)
        Type(r.txtKodeBrg, "BRG1", Keys.Enter)
        Type(r.txtQty, "0", Keys.Enter)
        Assert.Contains("Qty Tidak Boleh 0", fx.Messages)
        Assert.Equal(0, r.DGX.Rows.Count)
        r.Close()
    End Sub

    <Fact>
    Public Sub PayablePaymentOfZeroIsRefused()
        Dim h = Opened(App.Forms.Hutang_Faktur)
        h.txtKode_S.Text = "S01" : h.txtNama_S.Text = "PT Sumber" : h.txtNoFakBeli.Text = "BX0" : h.txtNominal.Text = "0"
        Click(h.btnSimpan)
        Assert.Contains("Nominal Tidak Boleh 0", fx.Messages)
        Assert.Equal(0D, Num("SELECT COUNT(*) FROM Hutang WHERE Beli_ID='BX0'"))
        h.Close()
    End Sub

    <Fact>
    Public Sub XprinterStickersGoToTheLabelPrinterAsTspl()
        Brirovia.My.Settings.Printer_Barcode = "XP-360B"
        Dim x = Opened(App.Forms.Barcode_Xprinter)
        Type(x.txtKodeBrg, "BRG1", Keys.Enter)
        Type(x.txtJumlah, "3")
        Click(x.btnPrint)
        Dim job = IO.File.ReadAllText(IO.Path.Combine(fx.Spool, "XP-360B.prn"))
        Assert.Contains("TEXT 8,4,""1"",0,1,1,""Sabun""", job)
        Assert.Contains("BARCODE 8,22,""128"",58,1,0,1,2,""BRG1""", job)
        Assert.EndsWith("PRINT 3" & vbCrLf, job)
        x.Close()
    End Sub
End Class
