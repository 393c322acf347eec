Imports System.IO
Imports Brirovia.My

' Customers › Buat Member (Member_Generator, opened as Customer_List's button opens it): a card per number, each
' with its Code 128 barcode and the card picture Gambar\Member.png that ships beside the program.
<Collection("sales")>
Public Class MemberCardTests
    Private ReadOnly fx As SalesFixture

    Public Sub New(f As SalesFixture)
        fx = f
        fx.Answer("No")
        ' Under the runner the program's folder (StartupPath) is the runner's: the picture is put there as the
        ' build puts it beside Brirovia.exe.
        Dim pic = Path.Combine(Windows.Forms.Application.StartupPath, "Gambar", "Member.png")
        Directory.CreateDirectory(Path.GetDirectoryName(pic))
        File.Copy(Path.Combine(Path.GetDirectoryName(GetType(MemberCardTests).Assembly.Location), "Gambar", "Member.png"), pic, True)
        If Not MyProject.Forms.MDI_Parent.Visible Then MyProject.Forms.MDI_Parent.Show()
    End Sub

    <Fact>
    Sub Buat_Member_makes_a_card_for_each_number()
        Dim g = MyProject.Forms.Member_Generator
        g.MdiParent = MyProject.Forms.MDI_Parent : g.Show()
        g.txtJumlah.Text = "2" : g.txtFront.Text = "M" : g.txtSeriAwal.Text = "1"
        g.btnProses.PerformClick()
        Assert.Equal("M0002", g.txtSeriAkhir.Text)
        Dim cards = ParamTable("SELECT Kode, Member FROM Member ORDER BY Kode").Rows.Cast(Of DataRow)
        Assert.Equal({"M0001", "M0002"}, cards.Select(Function(r) CStr(r("Kode"))))
        Assert.All(cards, Sub(r) Assert.Equal(&H89, CType(r("Member"), Byte())(0)))
        g.Close()
    End Sub

    <Fact>
    Sub Buat_Member_with_a_zero_count_keeps_the_cards_made_before()
        Dim g = MyProject.Forms.Member_Generator
        g.MdiParent = MyProject.Forms.MDI_Parent : g.Show()
        g.txtJumlah.Text = "2" : g.txtFront.Text = "K" : g.txtSeriAwal.Text = "1"
        g.btnProses.PerformClick()
        g.txtJumlah.Text = "0"
        g.btnProses.PerformClick()
        Assert.Equal({"K0001", "K0002"}, ParamTable("SELECT Kode FROM Member ORDER BY Kode").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Kode"))))
        g.Close()
    End Sub
End Class
