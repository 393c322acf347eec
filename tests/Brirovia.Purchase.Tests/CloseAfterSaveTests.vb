Imports System.Reflection
Imports App = Brirovia.My.MyProject

' Pembelian and PO close after a save, opened from their lists inside the shown main window, as the user
' does it (the lists' New buttons, the form's own X / Tutup). Any error the message loop reports fails.
<Collection("sales")>
Public Class CloseAfterSaveTests
    Private ReadOnly fx As SalesFixture
    Private ReadOnly errors As New List(Of String)

    Public Sub New(f As SalesFixture)
        fx = f
        SalesFixture.Exec(fx.Cs, "IF NOT EXISTS (SELECT * FROM Supplier WHERE Kode='S01') INSERT INTO Supplier (Kode,Nama,Alamat,Telepon,SaldoAwal) VALUES ('S01','PT Sumber','Jl. Pasar','0',0)")
        SELECT_Lokasi_Startup()
        SELECT_Supplier_Startup()
        App.Forms.MDI_Parent.Kas = Brirovia.My.Settings.Kas
        fx.Answer("No")
        App.Forms.MDI_Parent.Show()
        Pump()
    End Sub

    Private Sub Failed(sender As Object, e As Threading.ThreadExceptionEventArgs)
        errors.Add(e.Exception.Message)
    End Sub

    Private Shared Sub Pump()
        For i = 1 To 20 : SalesFixture.Pump() : Threading.Thread.Sleep(20) : Next
    End Sub

    Private Shared Sub Type(c As Control, text As String, Optional k As Keys = Keys.None)
        c.Text = text
        If k <> Keys.None Then c.GetType().GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
        SalesFixture.Pump()
    End Sub

    <Fact>
    Public Sub PurchaseClosesWithItsXAfterASaveWhileTheListShowsInvoices()
        SalesFixture.Exec(fx.Cs, "IF NOT EXISTS (SELECT * FROM BeliHead WHERE NoFaktur='BC1') INSERT INTO BeliHead (NoFaktur,TglFaktur,Supplier,Total,Bayar,Sisa,Lunas,Sisa_Faktur) VALUES ('BC1',CAST(GETDATE() AS date),'S01',1000,1000,0,1,0)")
        AddHandler Application.ThreadException, AddressOf Failed
        Try
            Dim l = App.Forms.Purchase_List
            l.Show() : Pump()
            l.btnNew.PerformClick() : Pump()
            Dim p = App.Forms.Purchase
            Type(p.txtKode_S, "S01", Keys.Enter)
            Type(p.txtKodeBarang, "BRG1", Keys.Enter)
            Type(p.txtQty, "2") : Type(p.txtHPP, "3000")
            Type(p.txtDisc, "", Keys.Enter) : Type(p.txtDisc2, "", Keys.Enter) : Type(p.txtDisc3, "", Keys.Enter)
            Type(p.txtBayar, "6000", Keys.Enter)
            Dim NoFak = p.txtNoFak.Text
            p.btnSimpan.PerformClick() : Pump()
            Assert.Equal(6000D, CDec(fx.Scalar("SELECT Total FROM BeliHead WHERE NoFaktur=@p0", NoFak)))
            p.Close() : Pump()
            Assert.True(p.IsDisposed)
            Assert.Contains(l.DGX.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells("NoFaktur").Value) = NoFak)
            l.Close() : Pump()
        Finally
            RemoveHandler Application.ThreadException, AddressOf Failed
        End Try
        Assert.Empty(errors)
    End Sub

    <Fact>
    Public Sub PurchaseOrderClosesWithTutupAfterASave()
        AddHandler Application.ThreadException, AddressOf Failed
        Try
            Dim l = App.Forms.PO_List
            l.Show() : Pump()
            l.btnNew.PerformClick() : Pump()
            Dim po = App.Forms.PO
            Type(po.txtKode_S, "S01", Keys.Enter)
            Type(po.txtKodeBarang, "BRG2", Keys.Enter)
            Type(po.txtQty, "6") : Type(po.txtHPP, "8000")
            Type(po.txtDisc, "0", Keys.Enter) : Type(po.txtDisc2, "", Keys.Enter) : Type(po.txtDisc3, "", Keys.Enter) : Type(po.txtKeterangan, "", Keys.Enter)
            Type(po.txtBayar, "48000", Keys.Enter)
            Dim NoPO = po.txtNoFak.Text
            po.btnSimpan.PerformClick() : Pump()
            Assert.Equal(48000D, CDec(fx.Scalar("SELECT Total FROM POHead WHERE NoFaktur=@p0", NoPO)))
            po.btnClose.PerformClick() : Pump()
            Assert.True(po.IsDisposed)
            l.Close() : Pump()
        Finally
            RemoveHandler Application.ThreadException, AddressOf Failed
        End Try
        Assert.Empty(errors)
    End Sub
End Class
