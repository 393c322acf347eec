Imports System.Reflection
Imports App = Brirovia.My.MyProject

' Barang > Hapus keeps the deleted item in Barang_Deleted, whose form lists it and restores it into the Barang form
' (the sales tests' fixture, linked). Barang and Barang_Deleted open as children of MDI_Parent, so
' that is shown first.
<Collection("sales")>
Public Class BarangDeletedTests
    Private ReadOnly fx As SalesFixture

    Public Sub New(f As SalesFixture)
        fx = f
        fx.Answer("No")
        If Not App.Forms.MDI_Parent.Visible Then App.Forms.MDI_Parent.Show()
        fx.Messages.Clear()
        SalesFixture.Exec(fx.Cs, "IF NOT EXISTS (SELECT * FROM Jenis) INSERT INTO Jenis (KodeJenis,NamaJenis) VALUES (1,'Umum')")
    End Sub

    Private Shared Sub Click(c As Control)
        c.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing).Invoke(c, {EventArgs.Empty})
        SalesFixture.Pump()
    End Sub

    Private Function Count(sql As String) As Integer
        Return CInt(fx.Scalar(sql))
    End Function

    <Fact>
    Public Sub DeletedItemIsListedAndRestored()
        App.Forms.MDI_Parent.mnuBarang.PerformClick()
        SalesFixture.Pump()
        Dim b = App.Forms.Barang
        Click(b.btnBaru)
        b.txtKodeBrg.Text = "P200" : b.txtNama.Text = "Teh Celup" : b.cboJenis.SelectedIndex = 0 : b.txtSatuan.Text = "BOX"
        b.txtSatuan_G.Text = "0" : b.txtHPP.Text = "5000" : b.txtHarga_G.Text = "6000" : b.txtHarga_GS.Text = "6000"
        b.txtHarga_DO.Text = "6000" : b.txtHarga.Text = "7000" : b.txtDisc.Text = "0" : b.txtMinimum.Text = "0" : b.txtConsignor.Text = "-"
        fx.Answer("No")
        Click(b.btnSimpan)
        Assert.Equal(1, Count("SELECT COUNT(*) FROM Barang WHERE Kode='P200'"))

        fx.Answer("Yes")
        Click(b.btnHapus)
        Assert.Equal(0, Count("SELECT COUNT(*) FROM Barang WHERE Kode='P200'"))

        fx.Answer("No")
        Click(b.btnBaru)
        Click(b.btnDeleted)
        Dim d = App.Forms.Barang_Deleted
        Dim r = d.DGX.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("Kode").Value) = "P200")
        d.DGX.GetType().GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(d.DGX, {New DataGridViewCellEventArgs(0, r.Index)})
        SalesFixture.Pump()
        Assert.Equal("Teh Celup", b.txtNama.Text)
        Click(b.btnSimpan)
        Assert.Equal(7000D, CDec(fx.Scalar("SELECT Harga FROM Barang WHERE Kode='P200'")))
        Assert.Equal(0, Count("SELECT COUNT(*) FROM Barang_Deleted WHERE Kode='P200'"))
        b.Close()
    End Sub
End Class
