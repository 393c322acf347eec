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
End Class
