''' <summary>
''' Lists the members' savings entries (Anggota_Simpanan, with the member's name from Anggota_Daftar_Q) of a date
''' range. Setor Simpanan opens Anggota_Simpanan for a new entry, which refreshes this list after its save; Hapus
''' removes an entry together with its journal (Jurnal_ID).
''' </summary>
Public Class Anggota_Simpanan_List
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        DGX.DataSource = ParamTable("SELECT s.NoTrx, s.TglTrx, s.NoAnggota, q.Nama, s.SP, s.SW, s.SS, s.Jurnal_ID FROM Anggota_Simpanan s " &
                                    "LEFT JOIN Anggota_Daftar_Q q ON q.NoAnggota = s.NoAnggota WHERE s.TglTrx >= @Dari AND s.TglTrx < @Sampai ORDER BY s.NoTrx",
                                    "@Dari", dtDari.Value.Date, "@Sampai", dtSampai.Value.Date.AddDays(1))
        For Each c In {"SP", "SW", "SS"}
            DGX.Columns(c).DefaultCellStyle.Format = "###,##0.#0"
            DGX.Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        With Anggota_Simpanan
            .Status = "New"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnHapus_Click(sender As Object, e As EventArgs) Handles btnHapus.Click
        If DGX.CurrentRow Is Nothing Then Exit Sub
        Dim NoTrx As String = DGX("NoTrx", DGX.CurrentRow.Index).Value.ToString
        Dim Jurnal_ID As String = DGX("Jurnal_ID", DGX.CurrentRow.Index).Value.ToString
        If CekLock(CDate(DGX("TglTrx", DGX.CurrentRow.Index).Value)) Then Exit Sub
        If MsgBox("Hapus Simpanan " & NoTrx & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        ParamExec("DELETE FROM Anggota_Simpanan WHERE NoTrx=@NoTrx", "@NoTrx", NoTrx)
        Uploader_INS("Anggota_Simpanan", "NoTrx", NoTrx, "Delete", "", "")
        If Jurnal_ID <> "" Then
            ParamExec("DELETE FROM Jurnal_Detail WHERE No_Trx=@No_Trx", "@No_Trx", Jurnal_ID)
            ParamExec("DELETE FROM Jurnal_Head WHERE No_Trx=@No_Trx", "@No_Trx", Jurnal_ID)
        End If
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub Anggota_Simpanan_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
