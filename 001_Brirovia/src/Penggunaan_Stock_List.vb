''' <summary>
''' Lists the saved stock uses (PStockHead with their total) of a date range. Baru opens Penggunaan_Stock for a new
''' number; a double click loads the chosen one into it for editing (its lines copied to PStockDetailTemp).
''' </summary>
Public Class Penggunaan_Stock_List
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        DGX.DataSource = ParamTable("SELECT NoTrx, Tanggal, Total, Jurnal_ID FROM PStockHead WHERE Tanggal >= @Dari AND Tanggal < @Sampai ORDER BY NoTrx",
                                    "@Dari", dtDari.Value.Date, "@Sampai", dtSampai.Value.Date.AddDays(1))
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        With Penggunaan_Stock
            If PenggunaanStok_Form_Status = 0 Then .Jenis_Penggunaan_BB = "New"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DGX_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        If DGX.CurrentRow Is Nothing Then Exit Sub
        ' An open entry holds a reserved number of its own; it has to be saved or cancelled first.
        If PenggunaanStok_Form_Status = 1 Then
            MsgBox("Tutup Form Penggunaan Stock Terlebih Dahulu", MsgBoxStyle.Exclamation) : Exit Sub
        End If
        Dim NoTrx As String = DGX("NoTrx", DGX.CurrentRow.Index).Value
        If CekLock(DGX("Tanggal", DGX.CurrentRow.Index).Value) Then Exit Sub
        ParamExec("DELETE FROM PStockDetailTemp WHERE NoTrx=@NoTrx", "@NoTrx", NoTrx)
        ParamExec("INSERT INTO PStockDetailTemp (NoTrx,Idx,Tanggal,KodeBarang,NamaBarang,HPP,Qty,Subtotal,UserID,Lokasi,Point_Used) SELECT NoTrx,Idx,Tanggal,KodeBarang,Nama,HPP,Qty,SubTotal,UserID,Lokasi,Point_Used FROM PStock_Detail WHERE NoTrx=@NoTrx", "@NoTrx", NoTrx)
        ' Saving reuses the head and temp-line commands that New mode makes (INS_NUM, the first line).
        cmdPStockHead = New SqlClient.SqlCommand
        cmdPStockDetailTemp = New SqlClient.SqlCommand
        With Penggunaan_Stock
            .Jenis_Penggunaan_BB = "Edit"
            .MdiParent = MDI_Parent
            .Show()
            .txtNoTrx.Text = NoTrx
            .dtTanggal.Value = DGX("Tanggal", DGX.CurrentRow.Index).Value
            .INS_DGX()
            .SUM_DB()
            .Focus()
        End With
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub Penggunaan_Stock_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
End Class
