Imports System.Data.SqlClient

' Stock per item over a period: opening stock, each kind of movement in the period and the closing
' stock, from Lokasi_Stock_Periodic for the period written to Stock_Periode (as R_Dead_Stock does).
' Items without stock or movement are left out. Opened from MDI_Parent's btnStockPeriodic.
Public Class R_Stock_Periodic
    Private Sub R_Stock_Periodic_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

        dtDari.Value = GetFirstDayOfMonth(Date.Today)
        dtSampai.Value = Date.Today
        With cboLokasi
            .DataSource = dtLokasi
            .DisplayMember = "Kode"
            .ValueMember = "Kode"
            .Text = My.Settings.Location
        End With
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Dim cmd As New SqlCommand("UPDATE Stock_Periode SET Dari=@Dari,Sampai=@Sampai")
        cmd.Parameters.AddWithValue("@Dari", dtDari.Value.Date)
        cmd.Parameters.AddWithValue("@Sampai", dtSampai.Value.Date.AddDays(1).AddSeconds(-1))
        ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        cmd = New SqlCommand("SELECT Kode,Nama,Satuan,Lokasi,Awal,Beli,Jual,Retur_Jual,Retur_Beli,Penggunaan,Transfer_In,Transfer_Out,Pecah_Stock,Penyesuaian,Stock " &
                             "FROM Lokasi_Stock_Periodic WHERE (Awal<>0 OR Stock<>0 OR Beli<>0 OR Jual<>0 OR Retur_Jual<>0 OR Retur_Beli<>0 OR Penggunaan<>0 " &
                             "OR Transfer_In<>0 OR Transfer_Out<>0 OR Pecah_Stock<>0 OR Penyesuaian<>0)" & If(cboLokasi.Text = "", "", " AND Lokasi=@Lokasi") & " ORDER BY Jenis,Kode")
        cmd.Parameters.AddWithValue("@Lokasi", cboLokasi.Text)
        Dim dt As New DataTable
        Using rd As SqlDataReader = ExecuteReaderSafe(cmd)
            If rd IsNot Nothing Then dt.Load(rd)
        End Using
        DGX.DataSource = dt
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
