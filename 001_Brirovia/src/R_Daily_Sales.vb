Imports System.Data.SqlClient

' Daily sales: one row per day of the range with the number of invoices, sales, discount, net,
' cost of goods (HPP) and profit, summed here from the sales lines (JualDetail). Opened from
' MDI_Parent's btnDailySales.
Public Class R_Daily_Sales
    Private Sub R_Daily_Sales_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

        dtDari.Value = GetFirstDayOfMonth(Date.Today)
        dtSampai.Value = Date.Today
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Dim cmd As New SqlCommand("SELECT NoFak,TglFak,SubTotal,SubDiscount,SubHPP FROM JualDetail WHERE TglFak>=@Dari AND TglFak<@Sampai ORDER BY TglFak")
        cmd.Parameters.AddWithValue("@Dari", dtDari.Value.Date)
        cmd.Parameters.AddWithValue("@Sampai", dtSampai.Value.Date.AddDays(1))
        Dim Lines As New DataTable
        Using rd As SqlDataReader = ExecuteReaderSafe(cmd)
            Lines.Load(rd)
        End Using
        Dim dt As New DataTable
        dt.Columns.Add("Tanggal", GetType(Date))
        For Each c In {"Transaksi", "Penjualan", "Diskon", "Netto", "HPP", "Laba"}
            dt.Columns.Add(c, GetType(Double))
        Next
        Dim Faktur As New HashSet(Of String)
        Dim Row As DataRow = Nothing
        For Each r As DataRow In Lines.Rows
            Dim Tgl As Date = CDate(r("TglFak")).Date
            If Row Is Nothing OrElse CDate(Row("Tanggal")) <> Tgl Then
                Row = dt.Rows.Add(Tgl, 0, 0, 0, 0, 0, 0)
                Faktur.Clear()
            End If
            Dim Jual As Double = SafeDecimal(r("SubTotal")), Disc As Double = SafeDecimal(r("SubDiscount")), HPP As Double = SafeDecimal(r("SubHPP"))
            If Faktur.Add(r("NoFak").ToString) Then Row("Transaksi") += 1
            Row("Penjualan") += Jual
            Row("Diskon") += Disc
            Row("Netto") += Jual - Disc
            Row("HPP") += HPP
            Row("Laba") += Jual - Disc - HPP
        Next
        DGX.DataSource = dt
        lblTotal.Text = Format(If(dt.Rows.Count = 0, 0, dt.Compute("SUM(Netto)", "")), "###,##0")
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
