Imports System.IO

' The sales jobs as a cashier would do them, through the program's own forms and default
' instances, against the SQL Server stand-in.
<Collection("sales")>
Public Class SalesTests
    Private ReadOnly fx As SalesFixture

    Public Sub New(f As SalesFixture)
        fx = f
        fx.Answer("OK")
        App.MDI_Parent.Read_Setting()
    End Sub

    ' Raises a key on a control as if it were typed, so the form's own KeyDown handler runs.
    Private Shared Sub ScanPos(kode As String)
        App.Sales.txtKodeBarang.Text = kode
        Press(App.Sales.txtKodeBarang, Keys.Enter)
    End Sub

    Private Shared Sub OpenPos()
        App.Sales.Show()
        SalesFixture.Pump()
    End Sub

    Private Sub Pay(cash As String)
        App.Sales.BayarToolStripMenuItem.PerformClick()
        SalesFixture.Pump()
        App.Payment.txtCash.Text = cash
        App.Payment.btnOK.PerformClick()
        SalesFixture.Pump()
    End Sub

    <Fact>
    Public Sub CashSaleOfTwoItemsIsPaidSavedStockReducedAndPrinted()
        Dim s1 = fx.Stock("BRG1"), s2 = fx.Stock("BRG2")
        OpenPos()
        Dim noFak = App.Sales.txtNoFak.Text
        ScanPos("BRG1")
        ScanPos("BRG2")
        Assert.Equal(2, App.Sales.DGX.RowCount)
        Pay("20000")
        Assert.Equal(17000D, CDec(fx.Scalar("SELECT Total FROM JualHead WHERE NoFaktur=@p0", noFak)))
        Assert.Equal(17000D, CDec(fx.Scalar("SELECT Bayar FROM JualHead WHERE NoFaktur=@p0", noFak)))
        Assert.Equal(2, CInt(fx.Scalar("SELECT COUNT(*) FROM JualDetail WHERE NoFak=@p0", noFak)))
        Assert.Equal(s1 - 1, fx.Stock("BRG1"))
        Assert.Equal(s2 - 1, fx.Stock("BRG2"))
        Dim receipt = File.ReadAllText(Path.Combine(fx.Spool, "POS58.prn"))
        Assert.Contains("Sikat Gigi", receipt)
        Assert.Contains("17,000", receipt)
        Assert.Equal("3,000", App.Payment_CashBack.lblKembali.Text)
        App.Payment_CashBack.OK_Button.PerformClick()
        Assert.NotEqual(noFak, App.Sales.txtNoFak.Text)
    End Sub

    ' An item whose code has an apostrophe is found, priced and sold like any other.
    <Fact>
    Public Sub ItemWithAnApostropheInItsCodeIsSoldAtItsPrice()
        If CInt(fx.Scalar("SELECT COUNT(*) FROM Barang WHERE Kode='BRG''3'")) = 0 Then
            SalesFixture.Exec(fx.Cs, "INSERT INTO Barang (Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Harga_GS,Harga_DO,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Point_Enabled) VALUES " &
                                  "('BRG''3','Sisir',1,'PCS',0,2000,3000,4000,3000,3000,0,0,1,0,'-',1,1,'',1);INSERT INTO Stock_Awal (KodeBrg,Lokasi,Stock_A) VALUES ('BRG''3','TK',10)")
            Refresh_Barang()
        End If
        OpenPos()
        Dim noFak = App.Sales.txtNoFak.Text
        ScanPos("BRG'3")
        Assert.Equal(1, App.Sales.DGX.RowCount)
        Pay("5000")
        Assert.Equal(4000D, CDec(fx.Scalar("SELECT Total FROM JualHead WHERE NoFaktur=@p0", noFak)))
        App.Payment_CashBack.OK_Button.PerformClick()
    End Sub

    ' The cash of a POS sale is the Kas account's: JualHead.Kas_ID, which Proses Penjurnalan debits
    ' with the sale's total; the change given back is neither cash kept nor a (negative) receivable.
    <Fact>
    Public Sub CashSaleIsKeptOnTheKasAccountAndJournalledThere()
        Jurnal()
        Dim kas = Debet(App.MDI_Parent.Kas), piutang = Debet(App.MDI_Parent.Piutang)
        OpenPos()
        Dim noFak = App.Sales.txtNoFak.Text
        ScanPos("BRG2")
        Pay("20000")
        App.Payment_CashBack.OK_Button.PerformClick()
        Assert.Equal(App.MDI_Parent.Kas, CStr(fx.Scalar("SELECT Kas_ID FROM JualHead WHERE NoFaktur=@p0", noFak)))
        Assert.Equal(12000D, CDec(fx.Scalar("SELECT Bayar FROM JualHead WHERE NoFaktur=@p0", noFak)))
        Assert.Equal(0D, CDec(fx.Scalar("SELECT Sisa FROM JualHead WHERE NoFaktur=@p0", noFak)))
        Jurnal()
        Assert.Equal(kas + 12000D, Debet(App.MDI_Parent.Kas))
        Assert.Equal(piutang, Debet(App.MDI_Parent.Piutang))
    End Sub

    Private Shared Sub Jurnal()
        App.Proses_Jurnal.Show()
        App.Proses_Jurnal.btnProses.PerformClick()
        App.Proses_Jurnal.Close()
    End Sub

    ' The debit of an account in today's journal.
    Private Function Debet(akun As String) As Decimal
        Return CDec(fx.Scalar("SELECT ISNULL(SUM(Debet),0) FROM Jurnal_Detail WHERE No_Trx=@p0 AND KodeAkun=@p1", Format(Today, "yyMMdd") & "1000", akun))
    End Function

    <Fact>
    Public Sub ShortCashFromWalkInCustomerIsRefused()
        OpenPos()
        Dim noFak = App.Sales.txtNoFak.Text
        ScanPos("BRG2")
        Pay("1000")
        Assert.Contains(fx.Messages, Function(m) m.Contains("Pembayaran kurang"))
        Assert.Equal(0, CInt(fx.Scalar("SELECT COUNT(*) FROM JualDetail WHERE NoFak=@p0", noFak)))
        App.Payment.Close()
        App.Sales.BARU()
    End Sub

    <Fact>
    Public Sub EmptyOrUnknownItemCodeIsRefused()
        OpenPos()
        ScanPos("")
        ScanPos("TIDAKADA")
        Assert.Equal(0, App.Sales.DGX.RowCount)
        App.Sales_Faktur.Jenis_Sales = "New"
        App.Sales_Faktur.Show()
        SalesFixture.Pump()
        App.Sales_Faktur.txtKodeBarang.Text = "TIDAKADA"
        Press(App.Sales_Faktur.txtKodeBarang, Keys.Enter)
        Assert.Contains(fx.Messages, Function(m) m.Contains("TIDAKADA tidak ditemukan"))
        Assert.Equal(0, App.Sales_Faktur.DGX.RowCount)
        App.Sales_Faktur.Close()
    End Sub

    ' A code that is no item opens the item search with the code as its search text, also when the
    ' search has not been opened before.
    <Fact>
    Public Sub UnknownItemCodeOpensTheItemSearchWithIt()
        App.Find_Barang = Nothing
        OpenPos()
        ScanPos("Sikat")
        Assert.Equal(0, App.Sales.DGX.RowCount)
        Assert.True(App.Find_Barang.Visible)
        Assert.Equal("Sikat", App.Find_Barang.txtCariNama.Text)
        App.Find_Barang.Close()
        App.Find_Barang = Nothing
    End Sub

    <Fact>
    Public Sub PendingSaleIsRecalledAndPaid()
        OpenPos()
        Dim noFak = App.Sales.txtNoFak.Text
        ScanPos("BRG1")
        App.Sales.PendingTransaksiToolStripMenuItem.PerformClick()
        SalesFixture.Pump()
        Assert.Equal(1, CInt(fx.Scalar("SELECT COUNT(*) FROM PendingHead WHERE NoFaktur=@p0", noFak)))
        Assert.Equal(0, App.Sales.DGX.RowCount)
        App.Sales.CariPendingToolStripMenuItem.PerformClick()
        SalesFixture.Pump()
        With App.Sales_List_Pending
            .dtDari.Value = Today
            .btnRefresh.PerformClick()
            .DGX.CurrentCell = .DGX.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("NoFaktur").Value) = noFak).Cells(0)
            .Recall()
        End With
        Assert.Equal(noFak, App.Sales.txtNoFak.Text)
        Assert.Equal(1, App.Sales.DGX.RowCount)
        Pay("5000")
        Assert.Equal(1, CInt(fx.Scalar("SELECT COUNT(*) FROM JualDetail WHERE NoFak=@p0", noFak)))
        Assert.Equal(0, CInt(fx.Scalar("SELECT COUNT(*) FROM PendingHead WHERE NoFaktur=@p0", noFak)))
        App.Payment_CashBack.OK_Button.PerformClick()
    End Sub

    ' Deleting a saved sale from the POS sales list removes it and gives its stock back to the POS.
    <Fact>
    Public Sub DeletedSaleIsRemovedAndItsStockGivenBackToThePos()
        OpenPos()
        Dim noFak = App.Sales.txtNoFak.Text
        ScanPos("BRG1")
        Pay("5000")
        App.Payment_CashBack.OK_Button.PerformClick()
        Refresh_Barang()
        Dim pos = Function() CDbl(dtFBarang.Select("Kode='BRG1' AND Lokasi='TK'")(0)("Stock"))
        Dim s1 = pos()
        With App.Sales_List
            .Show()
            .dtDari.Value = Today
            .btnRefresh.PerformClick()
            .DGX.CurrentCell = .DGX.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = noFak).Cells(0)
            fx.Answer("Yes")
            Press(.DGX, Keys.Delete)
            fx.Answer("OK")
            .Close()
        End With
        Assert.Equal(0, CInt(fx.Scalar("SELECT COUNT(*) FROM JualHead WHERE NoFaktur=@p0", noFak)))
        Assert.Equal(s1 + 1, pos())
    End Sub

    ' Makes a credit invoice for customer C01 of two Sikat Gigi with nothing paid; returns its number.
    Private Function MakeInvoice() As String
        With App.Sales_Faktur
            .Jenis_Sales = "New"
            .Status_Sales = "Sales"
            .Show()
            SalesFixture.Pump()
            .txtKode_C.Text = "C01"
            Press(.txtKode_C, Keys.Enter)
            .txtKodeBarang.Text = "BRG2"
            Press(.txtKodeBarang, Keys.Enter)
            .txtKodeBarang.Text = "BRG2"
            Press(.txtKodeBarang, Keys.Enter)
            Assert.Equal(24000D, CDec(.txtGrandTotal.Text))
            Dim noFak = .txtNoFak.Text
            .txtBayar.Text = "0"
            Press(.txtBayar, Keys.Enter)
            .txtJW.Text = "30"
            Press(.txtJW, Keys.Enter)
            fx.Answer("No")
            .btnSimpan.PerformClick()
            SalesFixture.Pump()
            fx.Answer("OK")
            .Close()
            Return noFak
        End With
    End Function

    <Fact>
    Public Sub InvoiceIsMadeListedAndItsReceivablePaid()
        Dim noFak = MakeInvoice()
        Assert.Equal(24000D, CDec(fx.Scalar("SELECT Sisa_Faktur FROM JualHead WHERE NoFaktur=@p0 AND SalesType='Faktur' AND Customer='C01'", noFak)))
        Assert.Equal(1, CInt(fx.Scalar("SELECT COUNT(*) FROM JualDetail WHERE NoFak=@p0", noFak)))
        With App.Sales_List_Faktur
            .Status_Form = "Sales"
            .Show()
            .btnRefresh.PerformClick()
            Assert.Contains(.DGX.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells(0).Value) = noFak)
            .Close()
        End With
        With App.Piutang_Faktur
            .Show()
            .txtKode_C.Text = "C01"
            .CEK_Customer()
            .txtNoFakJual.Text = noFak
            .Sisa_Awal = 24000
            .txtNominal.Text = "30000"
            .btnSimpan.PerformClick()
            Assert.Contains(fx.Messages, Function(m) m.Contains("melebihi sisa piutang"))
            .txtNominal.Text = "10000"
            .btnSimpan.PerformClick()
            .Close()
        End With
        Assert.Equal(10000D, CDec(fx.Scalar("SELECT SUM(Bayar) FROM Piutang WHERE ID_Penjualan=@p0", noFak)))
        Assert.Equal(14000D, CDec(fx.Scalar("SELECT Sisa_Faktur FROM JualHead WHERE NoFaktur=@p0", noFak)))
    End Sub

    <Fact>
    Public Sub ReturnTakesGoodsBackAndLowersTheInvoiceBalance()
        Dim noFak = MakeInvoice()
        Dim s2 = fx.Stock("BRG2")
        With App.Sales_Return
            .Show()
            SalesFixture.Pump()
            .txtKode_C.Text = "C01"
            .CEK_Customer()
            .txtNoFakJual.Text = noFak
            .Sisa_Faktur = 24000
            .txtKodeBarang.Text = "BRG2"
            .CEK_Barang()
            .txtQty.Text = "3"
            .btnTambah.PerformClick()
            Assert.Contains(fx.Messages, Function(m) m.Contains("melebihi penjualan"))
            .txtQty.Text = "1"
            .btnTambah.PerformClick()
            .cboMetode.Text = "Potong Piutang"
            .btnSimpan.PerformClick()
            .Close()
        End With
        Assert.Equal(12000D, CDec(fx.Scalar("SELECT Nominal FROM ReturJualHead WHERE NoFaktur=@p0", noFak)))
        Assert.Equal(s2 + 1, fx.Stock("BRG2"))
        Assert.Equal(12000D, CDec(fx.Scalar("SELECT Sisa_Faktur FROM JualHead WHERE NoFaktur=@p0", noFak)))
    End Sub

    <Fact>
    Public Sub SalesOrderIsMadeListedAndDeliveredAsInvoice()
        Dim noFak As String
        ' The order list sends the order to the invoice form as a child of MDI_Parent, so it is shown
        ' (declining a database upgrade).
        fx.Answer("No")
        App.MDI_Parent.Show()
        fx.Answer("OK")
        With App.Sales_Order
            .Jenis_Sales = "New"
            .Show()
            SalesFixture.Pump()
            .txtKode_C.Text = "C01"
            Press(.txtKode_C, Keys.Enter)
            .txtKodeBarang.Text = "BRG1"
            Press(.txtKodeBarang, Keys.Enter)
            .txtQty.Text = "4"
            Press(.txtQty, Keys.Enter)
            noFak = .txtNoFak.Text
            .txtBayar.Text = "0"
            Press(.txtBayar, Keys.Enter)
            Press(.dtKirim, Keys.Enter)
            fx.Answer("No")
            .btnSimpan.PerformClick()
            fx.Answer("OK")
            .Close()
        End With
        Assert.Equal(20000D, CDec(fx.Scalar("SELECT Total FROM JualHeadOrder WHERE NoFaktur=@p0", noFak)))
        With App.Sales_List_Order
            .Show()
            .btnRefresh.PerformClick()
            .DGX.CurrentCell = .DGX.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = noFak).Cells(0)
            .KIRIM()
        End With
        With App.Sales_Faktur
            Assert.Equal(noFak, .txtNoFak.Text)
            .txtBayar.Text = "20000"
            Press(.txtBayar, Keys.Enter)
            .txtJW.Text = "0"
            Press(.txtJW, Keys.Enter)
            fx.Answer("No")
            .btnSimpan.PerformClick()
            fx.Answer("OK")
            .Close()
        End With
        Assert.True(CBool(fx.Scalar("SELECT Lunas FROM JualHead WHERE NoFaktur=@p0", noFak)))
        Assert.True(CBool(fx.Scalar("SELECT Terkirim FROM JualHeadOrder WHERE NoFaktur=@p0", noFak)))
    End Sub

    ' A sales order printed on the medium direct printer numbers every line, also a line whose item
    ' name is longer than the name column and is cut to it.
    <Fact>
    Public Sub SalesOrderPrintNumbersALineWithALongItemName()
        Dim t As New DataTable
        Using da As New SqlDataAdapter("SELECT * FROM JualDetailTemp WHERE 1=0", fx.Cs)
            da.Fill(t)
        End Using
        Dim longName = "Sikat Gigi Lembut Ekstra Dengan Tutup Kepala Sikat"
        For Each n In {"Sabun", longName}
            Dim r = t.NewRow()
            r("NoFak") = "SO-PRN" : r("NamaBrg") = n : r("Harga") = 5000 : r("Discount") = 0 : r("Qty") = 1
            r("SubTotal") = 5000 : r("SubDiscount") = 0 : r("Satuan") = "PCS" : r("Lokasi") = "TK" : r("BKP") = True
            t.Rows.Add(r)
        Next
        Dim spool = Path.Combine(fx.Spool, "POS58.prn")
        Dim before = If(File.Exists(spool), CInt(New FileInfo(spool).Length), 0)
        Using p As New DP_SO_Medium With {.dtPrintTemp = t}
            p.StartPrint()
            p.PrintBody()
            p.EndPrint()
        End Using
        Dim bytes = File.ReadAllBytes(spool)
        Dim job = Text.Encoding.GetEncoding(28591).GetString(bytes, before, bytes.Length - before)
        Dim eLeft = Chr(27) & "a" & Chr(48)
        Assert.Contains(eLeft & "1   Sabun ", job)
        Assert.Contains(eLeft & "2   " & longName.Substring(0, Brirovia.My.MySettings.Default.lenNama_Medium), job)
    End Sub

    ' With customer special prices on, the multi POS enters the item at the customer's CSP price.
    <Fact>
    Public Sub MultiPosSellsAtTheCustomersSpecialPrice()
        fx.Scalar("INSERT INTO CSP (CSP,Customer,KodeBrg,NamaBrg,Harga) VALUES ('1','C01','BRG1','Sabun',4500)")
        Brirovia.My.MySettings.Default.Customer_Special_Price = True
        Try
            With App.Sales_Multi
                .Show()
                SalesFixture.Pump()
                Dim noFak = .txtNoFak.Text
                .txtKode_C.Text = "C01"
                Press(.txtKode_C, Keys.Enter)
                .txtKodeBarang.Text = "BRG1"
                Press(.txtKodeBarang, Keys.Enter)
                Assert.Equal(4500D, CDec(fx.Scalar("SELECT Harga FROM JualDetailTemp WHERE NoFak=@p0", noFak)))
                .BARU()
            End With
        Finally
            Brirovia.My.MySettings.Default.Customer_Special_Price = False
            fx.Scalar("DELETE FROM CSP")
        End Try
    End Sub

    ' Re-entering the customer reprices the lines already in the order, each at its own item's price.
    <Fact>
    Public Sub SalesOrderRepricedForItsCustomerKeepsEachItemsPrice()
        With App.Sales_Order
            .Jenis_Sales = "New"
            .Show()
            SalesFixture.Pump()
            .txtKode_C.Text = "C01"
            Press(.txtKode_C, Keys.Enter)
            For Each kode In {"BRG1", "BRG2"}
                .txtKodeBarang.Text = kode
                Press(.txtKodeBarang, Keys.Enter)
                .txtQty.Text = "1"
                Press(.txtQty, Keys.Enter)
            Next
            fx.Answer("Yes")
            .txtKode_C.Text = "C01"
            Press(.txtKode_C, Keys.Enter)
            fx.Answer("OK")
            Assert.Equal(12000D, CDec(fx.Scalar("SELECT Harga FROM JualDetailTemp WHERE NoFak=@p0 AND KodeBrg='BRG2'", .txtNoFak.Text)))
            Assert.Equal(17000D, CDec(.txtTotal.Text))
            .Close()
        End With
    End Sub
End Class
