Imports System.Reflection
Imports App = Brirovia.My.MyProject

' The supplier list, the purchase's F5 supplier search and the purchase list, which read the views Supplier_Detail
' (by name and by position) and Beli_Head (by position), through the program's own forms against the SQL Server
' stand-in. The database, settings and message-box answers come from the sales tests' fixture (linked).
<Collection("sales")>
Public Class SupplierTests
    Private ReadOnly fx As SalesFixture

    ' The supplier search and the supplier form open as children of MDI_Parent, so it is shown first (declining a
    ' database upgrade).
    Public Sub New(f As SalesFixture)
        fx = f
        fx.Answer("No")
        If Not App.Forms.MDI_Parent.Visible Then App.Forms.MDI_Parent.Show()
        fx.Answer("OK")
        fx.Messages.Clear()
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

    Private Shared Function Row(g As DataGridView, column As String, value As String) As DataGridViewRow
        Return g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(column).Value) = value)
    End Function

    Private Shared Sub DoubleClickRow(g As DataGridView, column As String, value As String)
        Dim r = Row(g, column, value)
        g.CurrentCell = r.Cells(column)
        Raise(g, "OnCellDoubleClick", New DataGridViewCellEventArgs(r.Cells(column).ColumnIndex, r.Index))
    End Sub

    ' The supplier's Saldo as the refreshed supplier list shows it.
    Private Shared Function Saldo(l As Supplier_List, kode As String) As Decimal
        Click(l.btnPreview)
        Return CDec(Row(l.DGX, "Kode", kode).Cells("Saldo").Value)
    End Function

    <Fact>
    Public Sub SupplierAddedInTheListIsFoundWithF5AndItsSaldoFollowsPurchaseReturnAndPayment()
        Dim mdi = App.Forms.MDI_Parent
        mdi.mnuSupplier.PerformClick()
        SalesFixture.Pump()
        Dim l = App.Forms.Supplier_List
        Click(l.btnNew)
        Dim s = App.Forms.Supplier
        Type(s.txtKode, "S21", Keys.Enter)
        Type(s.txtNama, "CV Dua") : Type(s.txtAlamat, "Jl. Dua") : Type(s.txtTelp, "022") : Type(s.txtSaldo_A, "0")
        Click(s.btnSimpan)
        s.Close()
        Assert.Equal(0D, Saldo(l, "S21"))

        mdi.mnuPembelian.PerformClick()
        SalesFixture.Pump()
        Click(App.Forms.Purchase_List.btnNew)
        App.Forms.Purchase_List.Close()
        Dim p = App.Forms.Purchase
        Press(p.txtKode_S, Keys.F5)
        DoubleClickRow(App.Forms.Find_Supplier.DGX, "Kode", "S21")
        Assert.Equal("S21", p.txtKode_S.Text)
        Dim NoFak = p.txtNoFak.Text
        Type(p.txtKodeBarang, "BRG1", Keys.Enter)
        Type(p.txtQty, "10") : Type(p.txtHPP, "3000")
        Press(p.txtDisc, Keys.Enter) : Press(p.txtDisc2, Keys.Enter) : Press(p.txtDisc3, Keys.Enter)
        Type(p.txtBayar, "0", Keys.Enter)
        Type(p.txtJW, "30", Keys.Enter)
        Click(p.btnSimpan)
        p.Close()
        Assert.Equal(30000D, Saldo(l, "S21"))

        Dim r = Opened(App.Forms.Purchase_Return)
        Type(r.txtKode_S, "S21", Keys.Enter)
        Click(r.btnCariFaktur)
        DoubleClickRow(App.Forms.Purchase_List.DGX, "NoFaktur", NoFak)
        Type(r.txtKodeBrg, "BRG1", Keys.Enter)
        Type(r.txtQty, "2", Keys.Enter)
        Click(r.btnSimpan)
        r.Close()
        Assert.Equal(24000D, Saldo(l, "S21"))

        Dim h = Opened(App.Forms.Hutang_Faktur)
        Type(h.txtKode_S, "S21", Keys.Enter)
        Click(h.btnCari)
        DoubleClickRow(App.Forms.Purchase_List.DGX, "NoFaktur", NoFak)
        Click(h.btnSimpan)
        h.Close()
        Assert.Equal(0D, CDec(fx.Scalar("SELECT Sisa_Faktur FROM BeliHead WHERE NoFaktur=@p0", NoFak)))
        Assert.Equal(0D, Saldo(l, "S21"))
        l.Close()
    End Sub

    ' Editing a cell of the purchase list writes back the row's Sisa_Faktur and Lunas (grid columns 11 and 13).
    <Fact>
    Public Sub EditingThePurchaseListKeepsAPaidInvoicePaid()
        SalesFixture.Exec(fx.Cs, "DELETE FROM BeliHead WHERE NoFaktur='BX3';" &
                                 "INSERT INTO BeliHead (NoFaktur,TglFaktur,JTempo,Supplier,Total,Discount,Disc_Akhir,Bayar,Sisa,Lunas,Sisa_Faktur,Jurnal_ID,PPN) VALUES ('BX3',CAST(GETDATE() AS date),CAST(GETDATE() AS date),'S01',16000,0,0,16000,0,1,0,'Auto','Non PPN')")
        App.Forms.MDI_Parent.mnuPembelian.PerformClick()
        SalesFixture.Pump()
        Dim l = App.Forms.Purchase_List
        Dim r = Row(l.DGX, "NoFaktur", "BX3")
        l.DGX.CurrentCell = r.Cells("Sisa_Faktur")
        Raise(l.DGX, "OnCellEndEdit", New DataGridViewCellEventArgs(r.Cells("Sisa_Faktur").ColumnIndex, r.Index))
        Assert.True(CBool(fx.Scalar("SELECT Lunas FROM BeliHead WHERE NoFaktur='BX3'")))
        l.Close()
    End Sub
End Class
