''' <summary>
''' Fixed assets. The schema has no asset register, so this lists the asset accounts outside current assets
''' (category 1 Aktiva, any group but 11 Aktiva Lancar) with their opening balance (Akun_Daftar) and their balance
''' at the last Tutup Buku (Akun_Awal), and the total of those balances.
''' </summary>
Public Class Aktiva_List
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Dim dt = ParamTable("SELECT a.KodeAkun, a.NamaAkun, g.GroupName, d.Saldo_Awal, a.Saldo_Awal AS Saldo FROM Akun_Awal a " &
                              "INNER JOIN Akun_Daftar d ON d.KodeAkun = a.KodeAkun LEFT JOIN Akun_Group g ON g.GID = a.GID " &
                              "WHERE a.CID = 1 AND a.GID <> 11 ORDER BY a.KodeAkun")
        DGX.DataSource = dt
        Dim Total As Decimal = 0
        For Each r As DataRow In dt.Rows
            If Not IsDBNull(r("Saldo")) Then Total += CDec(r("Saldo"))
        Next
        For Each c In {"Saldo_Awal", "Saldo"}
            DGX.Columns(c).DefaultCellStyle.Format = "###,##0.#0"
            DGX.Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        txtTotal.Text = Format(Total, "###,##0.#0")
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub Aktiva_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

        btnRefresh_Click(sender, e)
    End Sub
End Class
