''' <summary>
''' Items that can be bought with points (Barang_Point). The point price (Harga_Point) is changed in the grid and
''' Hapus removes an item from the list. Opened by Point_Use ("Tukar Point") a double click picks the item there.
''' </summary>
Public Class Barang_Point
    Public Status As String

    Private Sub Barang_Point_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
        DGX.DataSource = ParamTable("SELECT Kode, Nama, Satuan, HPP, Harga, Harga_Point FROM Barang_Point WHERE Kode LIKE @Cari OR Nama LIKE @Cari ORDER BY Nama",
                                    "@Cari", "%" & txtCari.Text & "%")
        For Each c As DataGridViewColumn In DGX.Columns
            c.ReadOnly = c.Name <> "Harga_Point"
        Next
    End Sub

    Private Sub DGX_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGX.CellEndEdit
        If Not IsNumeric(DGX("Harga_Point", e.RowIndex).Value) Then Exit Sub
        ParamExec("UPDATE Barang_Point SET Harga_Point=@Harga_Point WHERE Kode=@Kode", "@Harga_Point", CDec(DGX("Harga_Point", e.RowIndex).Value), "@Kode", DGX("Kode", e.RowIndex).Value)
        Uploader_INS("Barang_Point", "Kode", DGX("Kode", e.RowIndex).Value, "Update", "", "")
    End Sub

    Private Sub DGX_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        If e.RowIndex < 0 Or Status <> "Tukar Point" Then Exit Sub
        Point_Use.txtKodeBrg.Text = DGX("Kode", e.RowIndex).Value
        Close()
        Point_Use.CEK_Barang_Point()
    End Sub

    Private Sub btnHapus_Click(sender As Object, e As EventArgs) Handles btnHapus.Click
        If DGX.CurrentRow Is Nothing Then Exit Sub
        Dim Kode As String = DGX("Kode", DGX.CurrentRow.Index).Value
        If MsgBox("Hapus " & Kode & " Dari Barang Point?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        ParamExec("DELETE FROM Barang_Point WHERE Kode=@Kode", "@Kode", Kode)
        Uploader_INS("Barang_Point", "Kode", Kode, "Delete", "", "")
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub txtCari_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCari.KeyDown
        If e.KeyCode = Keys.Enter Then btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub Barang_Point_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub Barang_Point_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Status = ""
    End Sub
End Class
