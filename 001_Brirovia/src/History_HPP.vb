''' <summary>The cost (HPP) history of one item from History_HPP, newest first, with the supplier of each change.</summary>
Public Class History_HPP
    Public KodeBrg As String

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        txtKode.Text = KodeBrg
        Dim dt As DataTable = ParamTable("SELECT Nama FROM Barang WHERE Kode=@Kode", "@Kode", KodeBrg)
        txtNama.Text = If(dt.Rows.Count > 0, dt.Rows(0)("Nama").ToString, "")
        DGX.DataSource = ParamTable("SELECT Tanggal, Supplier, NamaBrg, HPP FROM History_HPP WHERE KodeBrg=@Kode ORDER BY Tanggal DESC", "@Kode", KodeBrg)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
