''' <summary>The cost (HPP) history of one item from History_HPP, newest first, with the supplier of each change.</summary>
Public Class History_HPP
    Public KodeBrg As String

    Private Sub History_HPP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
    End Sub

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
