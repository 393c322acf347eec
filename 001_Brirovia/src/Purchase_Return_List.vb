''' <summary>
''' Lists the purchase returns (ReturBeliHead with the supplier's name) of a date range and opens Purchase_Return
''' for a new one.
''' </summary>
Public Class Purchase_Return_List
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        DGX.DataSource = ParamTable("SELECT r.NoTrx, r.Tanggal, r.Supplier, s.Nama, r.NoFaktur, r.Nominal, r.Kas_ID, r.Lokasi, r.Keterangan, r.User_ID FROM ReturBeliHead r LEFT JOIN Supplier s ON s.Kode=r.Supplier WHERE r.Tanggal >= @Dari AND r.Tanggal < @Sampai ORDER BY r.NoTrx",
                                    "@Dari", dtDari.Value.Date, "@Sampai", dtSampai.Value.Date.AddDays(1))
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        With Purchase_Return
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub Purchase_Return_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dtDari.Value = New Date(Today.Year, Today.Month, 1)
        dtSampai.Value = Today
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub Purchase_Return_List_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        btnRefresh_Click(sender, e)
    End Sub
End Class
