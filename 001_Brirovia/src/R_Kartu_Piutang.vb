Imports System.Data.SqlClient

' Receivable card of one customer. The opening balance at the start of the range is the customer's
' opening balance plus the unpaid part of earlier sales less earlier payments (as in
' Customer_Detail); then each sale on credit (Debet) and each payment (Kredit) in the range with the
' running balance. Opened from MDI_Parent; Find_Customer ("Kartu Piutang") fills the customer.
Public Class R_Kartu_Piutang
    Private Sub R_Kartu_Piutang_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
    End Sub

    Private Sub txtKode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKode.KeyDown
        If e.KeyCode = Keys.F5 Then btnCari.PerformClick()
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Dim cmd As New SqlCommand("SELECT Nama,Alamat FROM Customer WHERE Kode=@Kode")
        cmd.Parameters.AddWithValue("@Kode", txtKode.Text)
        Dim dt As New DataTable
        Using rd As SqlDataReader = ExecuteReaderSafe(cmd)
            If rd IsNot Nothing Then dt.Load(rd)
        End Using
        If dt.Rows.Count = 0 Then
            MsgBox("Customer dengan kode " & txtKode.Text & " tidak ditemukan. Tekan F5 untuk mencari", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        txtNama.Text = dt.Rows(0)("Nama").ToString
        txtAlamat.Text = dt.Rows(0)("Alamat").ToString
        btnRefresh.PerformClick()
    End Sub

    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        With Find_Customer
            .Status = "Kartu Piutang"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        If txtKode.Text = "" Then
            MsgBox("Silahkan pilih customer", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim cmd As New SqlCommand("SELECT ISNULL((SELECT SUM(SaldoAwal) FROM Customer WHERE Kode=@Kode),0)" &
                                  "+ISNULL((SELECT SUM(Sisa) FROM JualHead WHERE Customer=@Kode AND TglFaktur<@Dari),0)" &
                                  "-ISNULL((SELECT SUM(Bayar) FROM Piutang WHERE Customer=@Kode AND TglFaktur<@Dari),0)")
        cmd.Parameters.AddWithValue("@Kode", txtKode.Text)
        cmd.Parameters.AddWithValue("@Dari", dtDari.Value.Date)
        Dim Saldo As Double = SafeDecimal(ExecuteScalarSafe(cmd))
        lblSaldoAwal.Text = "Saldo Awal : " & Format(Saldo, "###,##0")
        cmd = New SqlCommand("SELECT TglFaktur AS Tanggal,NoFaktur AS NoTrx,'Penjualan' AS Keterangan,Sisa AS Debet,CAST(0 AS decimal(18,2)) AS Kredit " &
                             "FROM JualHead WHERE Customer=@Kode AND Sisa<>0 AND TglFaktur>=@Dari AND TglFaktur<@Sampai UNION ALL " &
                             "SELECT TglFaktur,NoFaktur,'Pembayaran',CAST(0 AS decimal(18,2)),Bayar FROM Piutang WHERE Customer=@Kode AND TglFaktur>=@Dari AND TglFaktur<@Sampai " &
                             "ORDER BY Tanggal,NoTrx")
        cmd.Parameters.AddWithValue("@Kode", txtKode.Text)
        cmd.Parameters.AddWithValue("@Dari", dtDari.Value.Date)
        cmd.Parameters.AddWithValue("@Sampai", dtSampai.Value.Date.AddDays(1))
        Dim dt As New DataTable
        Using rd As SqlDataReader = ExecuteReaderSafe(cmd)
            If rd IsNot Nothing Then dt.Load(rd)
        End Using
        dt.Columns.Add("Saldo", GetType(Double))
        For Each r As DataRow In dt.Rows
            Saldo += SafeDecimal(r("Debet")) - SafeDecimal(r("Kredit"))
            r("Saldo") = Saldo
        Next
        DGX.DataSource = dt
        lblSaldo.Text = "Saldo Akhir : " & Format(Saldo, "###,##0")
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
