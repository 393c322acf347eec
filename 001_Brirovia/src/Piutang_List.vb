Imports System.Data.SqlClient

' Receivable payments (Piutang) in a date range: all of them ("Show All") or one customer's
' ("From List Customer", Customer_List.Kode_C). Baru opens Piutang_Faktur; Delete cancels a
' payment and gives the amount back to its invoice.
Public Class Piutang_List
    Public Piutang_State As String = "Show All"

    Private Sub Piutang_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
        Dim cmd As New SqlCommand("SELECT p.NoFaktur,p.TglFaktur,p.Customer,c.Nama,p.ID_Penjualan,p.Bayar,p.Salesman,p.Keterangan,p.User_ID FROM Piutang p LEFT JOIN Customer c ON c.Kode=p.Customer " &
                                  "WHERE p.TglFaktur>=@Dari AND p.TglFaktur<@Sampai AND (@Kode='' OR p.Customer=@Kode) ORDER BY p.NoFaktur DESC")
        cmd.Parameters.AddWithValue("@Dari", dtDari.Value.Date)
        cmd.Parameters.AddWithValue("@Sampai", dtSampai.Value.Date.AddDays(1))
        cmd.Parameters.AddWithValue("@Kode", If(Piutang_State = "From List Customer", Customer_List.Kode_C, ""))
        Dim dt As New DataTable
        Using rd As SqlDataReader = ExecuteReaderSafe(cmd)
            dt.Load(rd)
        End Using
        DGX.DataSource = dt
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        With Piutang_Faktur
            .Source = "List"
            .Status = "New"
            .MdiParent = MdiParent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DGX_KeyDown(sender As Object, e As KeyEventArgs) Handles DGX.KeyDown
        If e.KeyCode <> Keys.Delete Or DGX.CurrentRow Is Nothing Then Exit Sub
        If Not Editing Then
            MsgBox("Anda Tidak Memiliki Hak Untuk Melakukan Penghapusan Data.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If CekLock(DGX.CurrentRow.Cells("TglFaktur").Value) Then Exit Sub
        If MsgBox("Hapus pembayaran " & DGX.CurrentRow.Cells("NoFaktur").Value & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim cmd As New SqlCommand("UPDATE JualHead SET Sisa_Faktur=Sisa_Faktur+@Bayar, Lunas=0 WHERE NoFaktur=@NoFak; DELETE FROM Piutang WHERE NoFaktur=@NoTrx")
        cmd.Parameters.AddWithValue("@Bayar", DGX.CurrentRow.Cells("Bayar").Value)
        cmd.Parameters.AddWithValue("@NoFak", DGX.CurrentRow.Cells("ID_Penjualan").Value)
        cmd.Parameters.AddWithValue("@NoTrx", DGX.CurrentRow.Cells("NoFaktur").Value)
        ExecuteNonQuerySafe(cmd, "Piutang_List", True, True)
        btnRefresh.PerformClick()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
