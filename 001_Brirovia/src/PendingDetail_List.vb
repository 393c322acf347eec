Imports System.Data.SqlClient

' Report of the pending POS lines (PendingDetail with their head) in a date range; opened from
' MDI_Parent's btnR_Pending.
Public Class PendingDetail_List
    Private Sub PendingDetail_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager.ManagerStyle = My.Settings.Style
        If My.Settings.Style = 0 Then Me.BackColor = Color.FromArgb(194, 217, 247)
        If My.Settings.Style = 1 Then Me.BackColor = Color.FromArgb(202, 205, 214)
        If My.Settings.Style = 2 Then Me.BackColor = Color.FromArgb(125, 125, 125)
        If My.Settings.Style = 3 Then Me.BackColor = Color.FromArgb(238, 243, 250)
        If My.Settings.Style = 4 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 5 Then Me.BackColor = Color.FromArgb(207, 221, 238)
        If My.Settings.Style = 6 Then Me.BackColor = Color.FromArgb(211, 211, 211)
        If My.Settings.Style = 7 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 8 Then Me.BackColor = Color.FromArgb(208, 215, 226)
        If My.Settings.Style = 9 Then Me.BackColor = Color.White

        dtDari.Value = Today.AddDays(-30)
        dtSampai.Value = Today
        btnRefresh.PerformClick()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Dim cmd As New SqlCommand("SELECT d.NoFak,d.TglFak,h.Customer,d.KodeBrg,b.Nama,d.Qty/d.Konversi AS Qty,d.Satuan2,d.Harga*d.Konversi AS Harga,d.SubTotal-d.SubDiscount AS Total,d.UserID " &
                                  "FROM PendingDetail d LEFT JOIN PendingHead h ON h.NoFaktur=d.NoFak LEFT JOIN Barang b ON b.Kode=d.KodeBrg " &
                                  "WHERE d.TglFak>=@Dari AND d.TglFak<@Sampai ORDER BY d.NoFak,d.Idx")
        cmd.Parameters.AddWithValue("@Dari", dtDari.Value.Date)
        cmd.Parameters.AddWithValue("@Sampai", dtSampai.Value.Date.AddDays(1))
        Dim dt As New DataTable
        Using rd As SqlDataReader = ExecuteReaderSafe(cmd)
            dt.Load(rd)
        End Using
        DGX.DataSource = dt
        Dim Total As Double = 0
        For Each r As DataRow In dt.Rows
            Total += CDbl(r("Total"))
        Next
        lblTotal.Text = Format(Total, "###,##0")
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
