' The Dashboard's Rekap "Total Nilai Stok": the cost of the stock the program keeps (the Stock view of
' Lokasi_Stock). In the fixture Sabun (HPP 3000) is bought 20 times and sold 15 times.
<Collection("reports")>
Public Class DashboardTests
    Private ReadOnly fx As ReportsFixture

    Public Sub New(f As ReportsFixture)
        fx = f
        fx.Watch()
    End Sub

    <Fact>
    Public Sub RekapShowsTheStockValue()
        Dim d As New Dashboard
        d.Show()
        Application.DoEvents()
        Assert.Equal("15,000", d.txtNilaiStok.Text)
        Assert.Empty(fx.Messages)
        d.Close()
    End Sub
End Class
