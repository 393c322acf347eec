Imports System.Data.SqlClient

' Pending POS sales (PendingHead / PendingDetail), opened by Sales' Cari Pending. A double-click or
' Enter recalls the sale into Sales; Delete drops it.
Public Class Sales_List_Pending
    Public Sales_List_State As String
    Private dtPending As New DataTable

    Private Sub Sales_List_Pending_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

        dtDari.Value = Today.AddDays(-7)
        dtSampai.Value = Today
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Dim cmd As New SqlCommand("SELECT NoFaktur,TglFaktur,Customer,Total,Discount,Salesman FROM PendingHead WHERE TglFaktur>=@Dari AND TglFaktur<@Sampai ORDER BY NoFaktur DESC")
        cmd.Parameters.AddWithValue("@Dari", dtDari.Value.Date)
        cmd.Parameters.AddWithValue("@Sampai", dtSampai.Value.Date.AddDays(1))
        dtPending = New DataTable
        Using rd As SqlDataReader = ExecuteReaderSafe(cmd)
            dtPending.Load(rd)
        End Using
        DGX.DataSource = dtPending
    End Sub

    Private Sub DGX_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        Recall()
    End Sub

    Private Sub DGX_KeyDown(sender As Object, e As KeyEventArgs) Handles DGX.KeyDown
        If DGX.CurrentRow Is Nothing Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Recall()
        ElseIf e.KeyCode = Keys.Delete AndAlso MsgBox("Hapus pending " & DGX.CurrentRow.Cells("NoFaktur").Value & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim cmd As New SqlCommand("DELETE FROM PendingDetail WHERE NoFak=@NoFak; DELETE FROM PendingHead WHERE NoFaktur=@NoFak; DELETE FROM JualHead WHERE NoFaktur=@NoFak AND Total IS NULL")
            cmd.Parameters.AddWithValue("@NoFak", DGX.CurrentRow.Cells("NoFaktur").Value)
            ExecuteNonQuerySafe(cmd, "Sales_List_Pending", True, True)
            btnRefresh.PerformClick()
        End If
    End Sub

    ' The pending lines go back into JualDetailTemp under their own number and Sales shows them
    ' as a pending sale, so paying it saves under that number and cancelling keeps it pending.
    Public Sub Recall()
        If DGX.CurrentRow Is Nothing Or Sales_List_State <> "From Sales" Then Exit Sub
        Dim NoFak As String = DGX.CurrentRow.Cells("NoFaktur").Value
        Dim cmd As New SqlCommand("DELETE FROM JualDetailTemp WHERE NoFak=@NoFak; " &
            "INSERT INTO JualDetailTemp(NoFak,Idx,TglFak,Jenis,KodeBrg,NamaBrg,HPP,Harga,Discount,Qty,Satuan,SubHPP,SubTotal,SubDiscount,UserID,Lokasi,BKP,Point_Enabled,Satuan2,Konversi) " &
            "SELECT p.NoFak,p.Idx,p.TglFak,p.Jenis,p.KodeBrg,b.Nama,p.HPP,p.Harga,p.Discount,p.Qty,b.Satuan,p.SubHPP,p.SubTotal,p.SubDiscount,p.UserID,p.Lokasi,p.BKP,b.Point_Enabled,p.Satuan2,p.Konversi " &
            "FROM PendingDetail p JOIN Barang b ON b.Kode=p.KodeBrg WHERE p.NoFak=@NoFak")
        cmd.Parameters.AddWithValue("@NoFak", NoFak)
        ExecuteNonQuerySafe(cmd, "Sales_List_Pending", True, True)
        With Sales
            .txtNoFak.Text = NoFak
            .Jenis_Sales = "Pending"
            .Pending = True
            .txtKode_C.Text = DGX.CurrentRow.Cells("Customer").Value.ToString
            .cboSalesman.Text = DGX.CurrentRow.Cells("Salesman").Value.ToString
            .Show()
            .CEK_Customer()
            .INS_DGX()
            .SUM_DB()
            If My.Settings.Usaha_Jasa Then
                .SUM_BRG()
                .SUM_JASA()
            End If
            .SUM_NonBKP()
            .BayarToolStripMenuItem.Enabled = True
            .PendingTransaksiToolStripMenuItem.Enabled = True
        End With
        Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
