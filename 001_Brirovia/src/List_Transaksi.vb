''' <summary>
''' One list for every journal kind, opened from MDI_Parent with Text "Transaksi " &amp; List_Type: BKM (cash in),
''' BKK (cash out), MUT (cash/bank transfer), NON (non-cash), JUM (general), JUM-P (project) and Auto (journals
''' posted by Proses_Jurnal and the automatic entries). It lists the Jurnal_Head rows of that Jenis_Trx in the
''' date range; Baru and Buka open Transaksi_Jurnal (Transaksi_Jurnal_Project for JUM-P), Hapus removes a journal.
''' </summary>
Public Class List_Transaksi
    Private ReadOnly Property Mode As String
        Get
            Return Text.Replace("Transaksi ", "")
        End Get
    End Property

    Private Function Entry() As Transaksi_Jurnal
        Dim f As Transaksi_Jurnal = If(Mode = "JUM-P", Transaksi_Jurnal_Project, Transaksi_Jurnal)
        f.Jenis = Mode
        f.MdiParent = MDI_Parent
        f.Show()
        f.Focus()
        Return f
    End Function

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' Automatic journals are made by Proses_Jurnal, so the Auto list has no Baru.
        btnNew.Enabled = Mode <> "Auto"
        DGX.DataSource = ParamTable("SELECT No_Trx, Tanggal, Jenis_Trx, Nominal, Posted FROM Jurnal_Head WHERE Jenis_Trx=@Jenis AND Tanggal >= @Dari AND Tanggal < @Sampai ORDER BY No_Trx",
                                    "@Jenis", Mode, "@Dari", dtDari.Value.Date, "@Sampai", dtSampai.Value.Date.AddDays(1))
        DGX.Columns("Nominal").DefaultCellStyle.Format = "###,##0.#0"
        DGX.Columns("Nominal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Entry().btnNew.PerformClick()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click, DGX.DoubleClick
        If DGX.CurrentRow Is Nothing Then Exit Sub
        Entry().LOAD_Jurnal(DGX("No_Trx", DGX.CurrentRow.Index).Value.ToString)
    End Sub

    Private Sub btnHapus_Click(sender As Object, e As EventArgs) Handles btnHapus.Click
        If DGX.CurrentRow Is Nothing Then Exit Sub
        Dim No_Trx As String = DGX("No_Trx", DGX.CurrentRow.Index).Value.ToString
        If CekLock(CDate(DGX("Tanggal", DGX.CurrentRow.Index).Value)) OrElse Transaksi_Jurnal.CEK_Posted(No_Trx) Then Exit Sub
        If MsgBox("Hapus Jurnal " & No_Trx & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        ParamExec("DELETE FROM Jurnal_Detail WHERE No_Trx=@No_Trx", "@No_Trx", No_Trx)
        ParamExec("DELETE FROM Jurnal_Head WHERE No_Trx=@No_Trx", "@No_Trx", No_Trx)
        Uploader_INS("Jurnal_Detail", "No_Trx", No_Trx, "Delete", "", "")
        Uploader_INS("Jurnal_Head", "No_Trx", No_Trx, "Delete", "", "")
        btnRefresh.PerformClick()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub List_Transaksi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
    End Sub
End Class
