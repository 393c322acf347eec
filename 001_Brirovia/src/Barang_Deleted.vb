''' <summary>
''' Items removed from Barang (copies kept in Barang_Deleted). A double click puts the chosen item's data into the
''' new-entry Barang form, which saves it as a new item.
''' </summary>
Public Class Barang_Deleted
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        DGX.DataSource = ParamTable("SELECT Kode, Nama, Jenis, Satuan, Satuan_G, HPP, Harga_G, Harga_GS, Harga, Harga_DO, Disc, Stock_Minimum, Consignor, Status, Stocked, BKP, Point_Enabled FROM Barang_Deleted WHERE Kode LIKE @Cari OR Nama LIKE @Cari ORDER BY Nama",
                                    "@Cari", "%" & txtCari.Text & "%")
    End Sub

    Private Sub DGX_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim R As DataGridViewRow = DGX.Rows(e.RowIndex)
        Dim N = Function(c As String) Format(CDec(If(IsDBNull(R.Cells(c).Value), 0, R.Cells(c).Value)), "###,##0.#0")
        Dim B = Function(c As String) Not IsDBNull(R.Cells(c).Value) AndAlso CBool(R.Cells(c).Value)
        With Barang
            .txtKodeBrg.Text = R.Cells("Kode").Value.ToString
            .txtNama.Text = R.Cells("Nama").Value.ToString
            If Not IsDBNull(R.Cells("Jenis").Value) Then .cboJenis.SelectedValue = R.Cells("Jenis").Value
            .txtSatuan.Text = R.Cells("Satuan").Value.ToString
            .txtSatuan_G.Text = N("Satuan_G") : .txtHPP.Text = N("HPP") : .txtHarga_G.Text = N("Harga_G")
            .txtHarga_GS.Text = N("Harga_GS") : .txtHarga.Text = N("Harga") : .txtHarga_DO.Text = N("Harga_DO")
            .txtDisc.Text = N("Disc") : .txtMinimum.Text = N("Stock_Minimum")
            .txtConsignor.Text = R.Cells("Consignor").Value.ToString
            .chkStatus.Checked = B("Status") : .chkStocked.Checked = B("Stocked") : .chkBKP.Checked = B("BKP") : .chkPointEnabled.Checked = B("Point_Enabled")
            .btnSimpan.Enabled = True
            .Focus()
        End With
        Close()
    End Sub

    Private Sub txtCari_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCari.KeyDown
        If e.KeyCode = Keys.Enter Then btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub Barang_Deleted_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
