Imports System.Data.SqlClient

' Warranty service requests ("Service Garansi", MDI_Parent's btnService): a customer's item taken
' in with its complaint, then moved through Diterima / Diproses / Selesai / Diambil. The list shows
' the open requests, or the customer's when one is chosen; picking a row loads it for an update.
Public Class Service
    Private Sub Service_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

        cboStatus.Items.Clear()
        cboStatus.Items.AddRange({"Diterima", "Diproses", "Selesai", "Diambil"})
        BARU()
    End Sub

    Private Sub BARU()
        txtNoTrx.Text = GET_NEW_NUM("NoTrx", "Service", 12, "SV", "yy", "", "")
        dtTanggal.Value = Today
        For Each t As TextBox In {txtNoFaktur, txtKodeBarang, txtKeluhan, txtKeterangan}
            t.Text = ""
        Next
        lblNamaBrg.Text = ""
        cboStatus.Text = "Diterima"
        Tampil()
    End Sub

    Private Sub Tampil()
        Dim cmd As New SqlCommand("SELECT s.NoTrx,s.Tanggal,s.Customer,c.Nama,s.KodeBrg,s.NoFaktur,s.Keluhan,s.Status,s.Keterangan FROM Service s LEFT JOIN Customer c ON c.Kode=s.Customer " &
                                  "WHERE (@Kode='' AND s.Status<>'Diambil') OR s.Customer=@Kode ORDER BY s.NoTrx DESC")
        cmd.Parameters.AddWithValue("@Kode", txtKode_C.Text)
        Dim dt As New DataTable
        Using rd As SqlDataReader = ExecuteReaderSafe(cmd)
            dt.Load(rd)
        End Using
        DGX.DataSource = dt
    End Sub

    Public Sub CEK_Customer()
        Dim cmd As New SqlCommand("SELECT Nama FROM Customer WHERE Kode=@Kode")
        cmd.Parameters.AddWithValue("@Kode", txtKode_C.Text)
        Dim Nama As Object = ExecuteScalarSafe(cmd)
        txtNama_C.Text = If(Nama Is Nothing, "", Nama.ToString)
        If Nama Is Nothing Then MsgBox("Customer " & txtKode_C.Text & " tidak ditemukan.", MsgBoxStyle.Exclamation)
        Tampil()
    End Sub

    Private Sub CEK_Barang()
        Dim cmd As New SqlCommand("SELECT Nama FROM Barang WHERE Kode=@Kode")
        cmd.Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
        Dim Nama As Object = ExecuteScalarSafe(cmd)
        lblNamaBrg.Text = If(Nama Is Nothing, "", Nama.ToString)
    End Sub

    Private Sub Fields_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKode_C.KeyDown, txtKodeBarang.KeyDown
        If e.KeyCode = Keys.F5 And sender Is txtKode_C Then
            btnCariCustomer.PerformClick()
        ElseIf e.KeyCode = Keys.Enter Then
            If sender Is txtKode_C Then CEK_Customer() Else CEK_Barang()
        End If
    End Sub

    Private Sub btnCariCustomer_Click(sender As Object, e As EventArgs) Handles btnCariCustomer.Click
        With Find_Customer
            .Status = "Service"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DGX_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        If DGX.CurrentRow Is Nothing Then Exit Sub
        With DGX.CurrentRow
            txtNoTrx.Text = .Cells("NoTrx").Value
            dtTanggal.Value = .Cells("Tanggal").Value
            txtKode_C.Text = .Cells("Customer").Value.ToString
            txtNama_C.Text = .Cells("Nama").Value.ToString
            txtKodeBarang.Text = .Cells("KodeBrg").Value.ToString
            txtNoFaktur.Text = .Cells("NoFaktur").Value.ToString
            txtKeluhan.Text = .Cells("Keluhan").Value.ToString
            cboStatus.Text = .Cells("Status").Value.ToString
            txtKeterangan.Text = .Cells("Keterangan").Value.ToString
        End With
        CEK_Barang()
    End Sub

    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click
        If txtNama_C.Text = "" Or lblNamaBrg.Text = "" Or txtKeluhan.Text.Trim = "" Then
            MsgBox("Customer, barang dan keluhan harus diisi.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim cmd As New SqlCommand("IF EXISTS (SELECT 1 FROM Service WHERE NoTrx=@NoTrx) UPDATE Service SET Status=@Status,Keterangan=@Ket,Keluhan=@Keluhan WHERE NoTrx=@NoTrx " &
                                  "ELSE INSERT INTO Service (NoTrx,Tanggal,Customer,KodeBrg,NoFaktur,Keluhan,Status,Keterangan,User_ID) VALUES (@NoTrx,@Tanggal,@Customer,@KodeBrg,@NoFaktur,@Keluhan,@Status,@Ket,@User_ID)")
        With cmd.Parameters
            .AddWithValue("@NoTrx", txtNoTrx.Text)
            .AddWithValue("@Tanggal", dtTanggal.Value)
            .AddWithValue("@Customer", txtKode_C.Text)
            .AddWithValue("@KodeBrg", txtKodeBarang.Text)
            .AddWithValue("@NoFaktur", txtNoFaktur.Text)
            .AddWithValue("@Keluhan", txtKeluhan.Text)
            .AddWithValue("@Status", cboStatus.Text)
            .AddWithValue("@Ket", txtKeterangan.Text)
            .AddWithValue("@User_ID", User_ID)
        End With
        ExecuteNonQuerySafe(cmd, "Service", True, True)
        BARU()
    End Sub

    Private Sub btnBaru_Click(sender As Object, e As EventArgs) Handles btnBaru.Click
        BARU()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
