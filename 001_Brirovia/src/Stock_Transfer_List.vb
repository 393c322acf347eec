''' <summary>
''' Lists the stock transfers (Stock_Transfer_Head) of a date range; Transfer Baru opens Stock_Transfer for a new
''' number, a double click opens the chosen transfer with its lines.
''' </summary>
Public Class Stock_Transfer_List
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        DGX.DataSource = ParamTable("SELECT No_Trx, Tanggal, Dari, Ke, UserName FROM Stock_Transfer_Head WHERE Tanggal >= @Dari AND Tanggal < @Sampai ORDER BY No_Trx",
                                    "@Dari", dtDari.Value.Date, "@Sampai", dtSampai.Value.Date.AddDays(1))
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        With Stock_Transfer
            .Status_Trx = "New"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DGX_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        If DGX.CurrentRow Is Nothing Then Exit Sub
        With Stock_Transfer
            ' Any status but "New" keeps Load from drawing a fresh number; the head is filled after Load.
            .Status_Trx = "Edit"
            .MdiParent = MDI_Parent
            .Show()
            .txtNo_Trx.Text = DGX("No_Trx", DGX.CurrentRow.Index).Value
            .dtTanggal.Value = DGX("Tanggal", DGX.CurrentRow.Index).Value
            .cboLocationFrom.Text = DGX("Dari", DGX.CurrentRow.Index).Value.ToString
            .cboLocationTo.Text = DGX("Ke", DGX.CurrentRow.Index).Value.ToString
            .SELECT_Stock_Transfer()
            .DGX_Stock_Transfer()
            .FORMAT_DGX()
            .Focus()
        End With
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub Stock_Transfer_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

    Private Sub Stock_Transfer_List_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        btnRefresh_Click(sender, e)
    End Sub
End Class
