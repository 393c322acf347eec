' Grafik Omzet Bulanan: the form sums the year it is given (typed as text) by month into
' Grafik_Bulanan, the table its chart reads.
<Collection("reports")>
Public Class GrafikTests
    Private ReadOnly fx As ReportsFixture

    Public Sub New(f As ReportsFixture)
        fx = f
        fx.Watch()
    End Sub

    <Fact>
    Public Sub MonthlyTurnoverChartSumsTheYearsSalesByMonth()
        With Global.Brirovia.My.MyProject.Forms.R_Grafik_Omzet_B
            .Show()
            .txtTahun.Text = CStr(ReportsFixture.D1.Year)
            .btnGrafik.PerformClick()
            Assert.Empty(fx.Messages)
            Using c As New SqlConnection(fx.Cs), cmd As New SqlCommand("SELECT Bulan, SubTotal FROM Grafik_Bulanan", c)
                c.Open()
                Using r = cmd.ExecuteReader()
                    Assert.True(r.Read())
                    Assert.Equal({3.0, 75000.0}, {CDbl(r(0)), CDbl(r(1))})
                    Assert.False(r.Read())
                End Using
            End Using
            Assert.Contains("GRAFIK OMZET BULANAN TAHUN " & ReportsFixture.D1.Year, cryRpt.ToText())
            .Close()
        End With
    End Sub

    ' An invoice's closing discount counts once, on the location it was sold from, however many lines
    ' the invoice has and whatever else the month sold elsewhere.
    <Fact>
    Public Sub MonthlyChartTakesEachInvoicesClosingDiscountOnce()
        Dim sql = Sub(text As String)
                      Using c As New SqlConnection(fx.Cs), cmd As New SqlCommand(text, c)
                          cmd.Parameters.AddWithValue("@d", New DateTime(2025, 5, 10, 10, 0, 0))
                          c.Open()
                          cmd.ExecuteNonQuery()
                      End Using
                  End Sub
        sql("INSERT INTO JualHead (NoFaktur,TglFaktur,Customer,Total,Discount,Bayar,Sisa,Sisa_Faktur,Disc_Akhir) VALUES ('GB1',@d,'C01',20000,0,19000,0,0,1000),('GB2',@d,'C01',5000,0,5000,0,0,0);" &
            "INSERT INTO JualDetail (NoFak,Idx,TglFak,KodeBrg,HPP,Harga,Discount,Qty,SubHPP,SubTotal,SubDiscount,Jenis,UserID,Lokasi) VALUES " &
            "('GB1',1,@d,'BRG1',3000,5000,0,2,6000,10000,0,1,'ADM','TK'),('GB1',2,@d,'BRG1',3000,5000,0,2,6000,10000,0,1,'ADM','TK'),('GB2',1,@d,'BRG1',3000,5000,0,1,3000,5000,0,1,'ADM','GD')")
        Try
            With Global.Brirovia.My.MyProject.Forms.R_Grafik_Omzet_B
                .Show()
                .txtTahun.Text = "2025"
                .btnGrafik.PerformClick()
                .Close()
            End With
            Assert.Empty(fx.Messages)
            Using c As New SqlConnection(fx.Cs), cmd As New SqlCommand("SELECT SubDiscount FROM Grafik_Bulanan WHERE Bulan=5 AND Lokasi=@l", c)
                c.Open()
                cmd.Parameters.AddWithValue("@l", "TK")
                Assert.Equal(1000D, CDec(cmd.ExecuteScalar()))
                cmd.Parameters("@l").Value = "GD"
                Assert.Equal(0D, CDec(cmd.ExecuteScalar()))
            End Using
        Finally
            sql("DELETE FROM JualDetail WHERE NoFak IN ('GB1','GB2');DELETE FROM JualHead WHERE NoFaktur IN ('GB1','GB2')")
        End Try
    End Sub
End Class
