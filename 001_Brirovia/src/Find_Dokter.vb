Imports System.Data.SqlClient

' Doctor picker for the POS (Status "Sales" or "Sales_Multi"): typing filters by name, a
' double-click or Enter puts the doctor on the sale.
Public Class Find_Dokter
    Public Status As String

    Private Sub Find_Dokter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

        txtCari.Text = ""
        Cari()
        txtCari.Select()
    End Sub

    Private Sub Cari() Handles txtCari.TextChanged
        Dim cmd As New SqlCommand("SELECT Kode, Nama, Alamat FROM Dokter WHERE Nama LIKE @Cari OR Kode LIKE @Cari ORDER BY Nama")
        cmd.Parameters.AddWithValue("@Cari", "%" & txtCari.Text & "%")
        Dim dt As New DataTable
        Using rd As SqlDataReader = ExecuteReaderSafe(cmd)
            dt.Load(rd)
        End Using
        DGX.DataSource = dt
    End Sub

    Private Sub Pilih()
        If DGX.CurrentRow Is Nothing Then Exit Sub
        Dim Kode As String = DGX.CurrentRow.Cells("Kode").Value.ToString
        If Status = "Sales_Multi" Then
            Sales_Multi.txtKodeDokter.Text = Kode
            Sales_Multi.CEK_Dokter()
        Else
            Sales.txtKodeDokter.Text = Kode
            Sales.CEK_Dokter()
        End If
        Close()
    End Sub

    Private Sub DGX_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        Pilih()
    End Sub

    Private Sub Find_Dokter_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Pilih()
        ElseIf e.KeyCode = Keys.Down And txtCari.Focused Then
            DGX.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            Close()
        End If
    End Sub
End Class
