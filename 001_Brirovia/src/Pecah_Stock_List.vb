''' <summary>
''' Lists the stock splits (PecahStock: the source item leaves with a negative Qty, the target enters with a positive
''' one, both under one NoTrx) of a date range, and opens Pecah_Stock for a new one.
''' </summary>
Public Class Pecah_Stock_List
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        DGX.DataSource = ParamTable("SELECT p.NoTrx, p.Tanggal, p.KodeBrg, b.Nama, p.Qty, b.Satuan, p.Lokasi, p.User_ID FROM PecahStock p LEFT JOIN Barang b ON b.Kode=p.KodeBrg WHERE p.Tanggal >= @Dari AND p.Tanggal < @Sampai ORDER BY p.NoTrx, p.Qty",
                                    "@Dari", dtDari.Value.Date, "@Sampai", dtSampai.Value.Date.AddDays(1))
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        With Pecah_Stock
            .Jenis_Penggunaan_BB = "New"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub Pecah_Stock_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub Pecah_Stock_List_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        btnRefresh_Click(sender, e)
    End Sub
End Class
