Imports System.Data.SqlClient

' Commissions paid (Komisi) in a date range; Baru lists the invoices still unpaid
' (Komisi_SalesList); Delete cancels a payment.
Public Class Komisi_List
    Private Sub Komisi_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

        dtDari.Value = New Date(Today.Year, Today.Month, 1)
        dtSampai.Value = Today
        btnRefresh.PerformClick()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Dim cmd As New SqlCommand("SELECT k.NoTrx,k.TglTrx,k.Customer,c.Nama,k.Total FROM Komisi k LEFT JOIN Customer c ON c.Kode=k.Customer WHERE k.TglTrx>=@Dari AND k.TglTrx<@Sampai ORDER BY k.TglTrx DESC")
        cmd.Parameters.AddWithValue("@Dari", dtDari.Value.Date)
        cmd.Parameters.AddWithValue("@Sampai", dtSampai.Value.Date.AddDays(1))
        Dim dt As New DataTable
        Using rd As SqlDataReader = ExecuteReaderSafe(cmd)
            dt.Load(rd)
        End Using
        DGX.DataSource = dt
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        With Komisi_SalesList
            .MdiParent = MdiParent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DGX_KeyDown(sender As Object, e As KeyEventArgs) Handles DGX.KeyDown
        If e.KeyCode <> Keys.Delete Or DGX.CurrentRow Is Nothing Then Exit Sub
        If MsgBox("Hapus komisi " & DGX.CurrentRow.Cells("NoTrx").Value & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim cmd As New SqlCommand("DELETE FROM Komisi WHERE NoTrx=@NoTrx")
        cmd.Parameters.AddWithValue("@NoTrx", DGX.CurrentRow.Cells("NoTrx").Value)
        ExecuteNonQuerySafe(cmd, "Komisi_List", True, True)
        btnRefresh.PerformClick()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
