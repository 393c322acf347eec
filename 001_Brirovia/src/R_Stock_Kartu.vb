Imports System.Data.SqlClient

' Stock card of one item: the stock at the start of the range (opening stock and every movement
' before it), then each movement of the range (Stock_Mutasi: purchases, sales, returns, use,
' transfers, splits, adjustments) as in/out quantities with the running stock. One location, or all
' when none is chosen. Opened from MDI_Parent's btnKartuStok; Find_Barang ("Kartu Stock") fills the
' item code.
Public Class R_Stock_Kartu
    Private Sub R_Stock_Kartu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

    Private Sub txtKodeBrg_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKodeBrg.KeyDown
        If e.KeyCode = Keys.Enter Then btnRefresh.PerformClick()
        If e.KeyCode = Keys.F5 Then btnCari.PerformClick()
    End Sub

    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        With Find_Barang
            .Lokasi = My.Settings.Location
            .Status = "Kartu Stock"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Dim cmd As New SqlCommand("SELECT Nama FROM Barang WHERE Kode=@Kode")
        cmd.Parameters.AddWithValue("@Kode", txtKodeBrg.Text)
        Dim Nama As Object = ExecuteScalarSafe(cmd)
        If Nama Is Nothing Then
            MsgBox("Barang dengan kode " & txtKodeBrg.Text & " tidak ditemukan. Tekan F5 untuk mencari", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        txtNamaBrg.Text = Nama.ToString
        Dim Lokasi As String = If(cboLokasi.Text = "", "", " AND Lokasi=@Lokasi")
        cmd = New SqlCommand("SELECT ISNULL(SUM(Qty),0) FROM Stock_Mutasi WHERE Kode=@Kode AND (Tanggal IS NULL OR Tanggal<@Dari)" & Lokasi)
        cmd.Parameters.AddWithValue("@Kode", txtKodeBrg.Text)
        cmd.Parameters.AddWithValue("@Dari", dtDari.Value.Date)
        cmd.Parameters.AddWithValue("@Lokasi", cboLokasi.Text)
        Dim Stock As Double = SafeDecimal(ExecuteScalarSafe(cmd))
        lblSaldoAwal.Text = "Stock Awal : " & Format(Stock, "###,##0.##")
        cmd = New SqlCommand("SELECT Tanggal,Tipe AS Keterangan,Lokasi,Qty FROM Stock_Mutasi WHERE Kode=@Kode AND Tanggal>=@Dari AND Tanggal<@Sampai" & Lokasi & " ORDER BY Tanggal")
        cmd.Parameters.AddWithValue("@Kode", txtKodeBrg.Text)
        cmd.Parameters.AddWithValue("@Dari", dtDari.Value.Date)
        cmd.Parameters.AddWithValue("@Sampai", dtSampai.Value.Date.AddDays(1))
        cmd.Parameters.AddWithValue("@Lokasi", cboLokasi.Text)
        Dim Mutasi As New DataTable
        Using rd As SqlDataReader = ExecuteReaderSafe(cmd)
            If rd IsNot Nothing Then Mutasi.Load(rd)
        End Using
        Dim dt As New DataTable
        dt.Columns.Add("Tanggal", GetType(Date))
        dt.Columns.Add("Keterangan")
        dt.Columns.Add("Lokasi")
        For Each c In {"Masuk", "Keluar", "Stock"}
            dt.Columns.Add(c, GetType(Double))
        Next
        For Each r As DataRow In Mutasi.Rows
            Dim Qty As Double = SafeDecimal(r("Qty"))
            Stock += Qty
            dt.Rows.Add(r("Tanggal"), r("Keterangan"), r("Lokasi"), Math.Max(Qty, 0), Math.Max(-Qty, 0), Stock)
        Next
        DGX.DataSource = dt
        lblSaldo.Text = "Stock Akhir : " & Format(Stock, "###,##0.##")
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
