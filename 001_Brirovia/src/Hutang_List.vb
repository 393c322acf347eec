''' <summary>
''' Lists payable payments (Hutang_Query) of a date range, or every payment to the supplier chosen in Supplier_List
''' ("From List Supplier"). Bayar Hutang opens Hutang_Faktur; Hapus removes a payment and gives its amount back to
''' the invoice's remaining debt.
''' </summary>
Public Class Hutang_List
    Public Hutang_State As String

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Const Sql As String = "SELECT NoFaktur, TglFaktur, Supplier, Nama, Beli_ID, Bayar, Kas_ID, Keterangan, User_ID FROM Hutang_Query "
        If Hutang_State = "From List Supplier" Then
            DGX.DataSource = ParamTable(Sql & "WHERE Supplier=@Supplier ORDER BY NoFaktur", "@Supplier", Supplier_List.Kode_S)
        Else
            DGX.DataSource = ParamTable(Sql & "WHERE TglFaktur >= @Dari AND TglFaktur < @Sampai ORDER BY NoFaktur", "@Dari", dtDari.Value.Date, "@Sampai", dtSampai.Value.Date.AddDays(1))
        End If
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        With Hutang_Faktur
            .Status = "New"
            .FromKasir = False
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnHapus_Click(sender As Object, e As EventArgs) Handles btnHapus.Click
        If DGX.CurrentRow Is Nothing Then Exit Sub
        Dim NoFaktur As String = DGX("NoFaktur", DGX.CurrentRow.Index).Value
        If CekLock(DGX("TglFaktur", DGX.CurrentRow.Index).Value) Then Exit Sub
        If MsgBox("Hapus Pembayaran Hutang " & NoFaktur & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        ParamExec("UPDATE BeliHead SET Sisa_Faktur=Sisa_Faktur+@Bayar, Lunas=0 WHERE NoFaktur=@Beli_ID",
                  "@Bayar", CDec(DGX("Bayar", DGX.CurrentRow.Index).Value), "@Beli_ID", DGX("Beli_ID", DGX.CurrentRow.Index).Value)
        ParamExec("DELETE FROM Hutang WHERE NoFaktur=@NoFaktur", "@NoFaktur", NoFaktur)
        Uploader_INS("Hutang", "NoFaktur", NoFaktur, "Delete", "", "")
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub Hutang_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

    Private Sub Hutang_List_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        btnRefresh_Click(sender, e)
    End Sub
End Class
