Imports System.Data.SqlClient

' Sales return entry (ReturJualHead / ReturJual), opened from Sales_Return_List and the POS. The
' returned goods go back into stock at the location; the value is refunded in cash or taken off
' the invoice's open balance (Sisa_Faktur). Lines are kept in GlobalVariable.dtReturJual, which
' DP_Sales_Return_Small prints.
Public Class Sales_Return
    Public Source As String
    Public Status_Transaksi As String
    Public Sisa_Faktur As Double
    Private HPP As Double

    Private Sub Sales_Return_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

        cboMetode.Items.Clear()
        cboMetode.Items.AddRange({"Tunai", "Potong Piutang"})
        BARU()
    End Sub

    Public Sub BARU()
        dtReturJual = New DataTable
        For Each c As String In {"Idx", "KodeBrg", "Lokasi", "HPP", "Nama", "Harga", "Qty", "SubHarga"}
            dtReturJual.Columns.Add(c, If(c = "KodeBrg" Or c = "Lokasi" Or c = "Nama", GetType(String), GetType(Double)))
        Next
        DGX.DataSource = dtReturJual
        txtNoTrx.Text = GET_NEW_NUM("NoTrx", "ReturJualHead", 12, "RJ", "yy", "", "")
        dtTanggal.Value = Today
        For Each t As TextBox In {txtKode_C, txtNama_C, txtNoFakJual, txtSalesman, txtKodeBarang, txtQty, txtHarga, txtNominal}
            t.Text = ""
        Next
        lblNamaBrg.Text = ""
        Sisa_Faktur = 0
        cboMetode.Text = "Tunai"
        Status_Transaksi = "New"
        txtKode_C.Select()
    End Sub

    Public Sub CEK_Customer()
        Dim cmd As New SqlCommand("SELECT Nama FROM Customer WHERE Kode=@Kode")
        cmd.Parameters.AddWithValue("@Kode", txtKode_C.Text)
        Dim Nama As Object = ExecuteScalarSafe(cmd)
        If Nama Is Nothing Then
            MsgBox("Customer " & txtKode_C.Text & " tidak ditemukan.", MsgBoxStyle.Exclamation)
            txtNama_C.Text = ""
        Else
            txtNama_C.Text = Nama.ToString
            txtNoFakJual.Select()
        End If
    End Sub

    ' The price offered is the one the item was sold at on the invoice, else its list price.
    Public Sub CEK_Barang()
        Dim cmd As New SqlCommand("SELECT b.Nama, b.HPP, ISNULL((SELECT TOP 1 Harga - Discount FROM JualDetail WHERE NoFak=@NoFak AND KodeBrg=b.Kode), b.Harga) AS Harga FROM Barang b WHERE b.Kode=@Kode")
        cmd.Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
        cmd.Parameters.AddWithValue("@NoFak", txtNoFakJual.Text)
        Using rd As SqlDataReader = ExecuteReaderSafe(cmd)
            If rd.Read Then
                lblNamaBrg.Text = rd("Nama").ToString
                HPP = rd("HPP")
                txtHarga.Text = Format(rd("Harga"), "###,##0.##")
                txtQty.Text = 1
                txtQty.Select()
            Else
                MsgBox("Barang " & txtKodeBarang.Text & " tidak ditemukan.", MsgBoxStyle.Exclamation)
                lblNamaBrg.Text = ""
                txtKodeBarang.SelectAll()
            End If
        End Using
    End Sub

    Private Sub btnTambah_Click(sender As Object, e As EventArgs) Handles btnTambah.Click
        Dim Qty, Harga As Double
        If lblNamaBrg.Text = "" OrElse Not Double.TryParse(txtQty.Text, Qty) OrElse Qty <= 0 OrElse Not Double.TryParse(txtHarga.Text.Replace(",", ""), Harga) Then
            MsgBox("Barang, Qty atau Harga tidak valid.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' An item returned against an invoice cannot exceed what the invoice sold, less what was
        ' already returned on it.
        If txtNoFakJual.Text <> "" Then
            Dim cmd As New SqlCommand("SELECT ISNULL((SELECT SUM(Qty) FROM JualDetail WHERE NoFak=@NoFak AND KodeBrg=@Kode),0) - " &
                                      "ISNULL((SELECT SUM(r.Qty) FROM ReturJual r JOIN ReturJualHead h ON h.NoTrx=r.NoTrx WHERE h.NoFaktur=@NoFak AND r.KodeBrg=@Kode),0)")
            cmd.Parameters.AddWithValue("@NoFak", txtNoFakJual.Text)
            cmd.Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
            Dim Boleh As Double = CDbl(ExecuteScalarSafe(cmd)) - Val(dtReturJual.Compute("SUM(Qty)", "KodeBrg='" & txtKodeBarang.Text.Replace("'", "''") & "'").ToString)
            If Qty > Boleh Then
                MsgBox("Qty retur melebihi penjualan. Maksimum " & Boleh & ".", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If
        dtReturJual.Rows.Add(dtReturJual.Rows.Count + 1, txtKodeBarang.Text, My.Settings.Location, HPP, lblNamaBrg.Text, Harga, Qty, Harga * Qty)
        txtNominal.Text = Format(CDbl(dtReturJual.Compute("SUM(SubHarga)", "")), "###,##0")
        txtKodeBarang.Text = ""
        lblNamaBrg.Text = ""
        txtQty.Text = ""
        txtHarga.Text = ""
        txtKodeBarang.Select()
    End Sub

    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click
        If dtReturJual.Rows.Count = 0 Or txtKode_C.Text = "" Then
            MsgBox("Customer dan barang retur harus diisi.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim Nominal As Double = CDbl(dtReturJual.Compute("SUM(SubHarga)", ""))
        If cboMetode.Text = "Potong Piutang" And (txtNoFakJual.Text = "" Or Nominal > Sisa_Faktur) Then
            MsgBox("Potong piutang memerlukan faktur dengan sisa piutang minimal " & Format(Nominal, "###,##0") & ".", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If CekLock(dtTanggal.Value) Then Exit Sub
        Dim cmd As New SqlCommand("INSERT INTO ReturJualHead (NoTrx,Tanggal,Customer,NoFaktur,Nominal,Metode,Jurnal_ID,Kas_ID,User_ID,Lokasi,Keterangan) " &
                                  "VALUES (@NoTrx,@Tanggal,@Customer,@NoFaktur,@Nominal,@Metode,'Auto',@Kas_ID,@User_ID,@Lokasi,@Ket)")
        With cmd.Parameters
            .AddWithValue("@NoTrx", txtNoTrx.Text)
            .AddWithValue("@Tanggal", dtTanggal.Value)
            .AddWithValue("@Customer", txtKode_C.Text)
            .AddWithValue("@NoFaktur", txtNoFakJual.Text)
            .AddWithValue("@Nominal", Nominal)
            .AddWithValue("@Metode", cboMetode.Text)
            .AddWithValue("@Kas_ID", If(MDI_Parent.Kas, ""))
            .AddWithValue("@User_ID", User_ID)
            .AddWithValue("@Lokasi", My.Settings.Location)
            .AddWithValue("@Ket", txtSalesman.Text)
        End With
        ExecuteNonQuerySafe(cmd, "Sales_Return", True, True)
        For Each r As DataRow In dtReturJual.Rows
            Dim cmdD As New SqlCommand("INSERT INTO ReturJual (NoTrx,Tanggal,Idx,KodeBrg,Lokasi,Qty,Harga,HPP,SubHarga,SubHPP,UserID) VALUES (@NoTrx,@Tanggal,@Idx,@Kode,@Lokasi,@Qty,@Harga,@HPP,@SubHarga,@SubHPP,@UserID)")
            With cmdD.Parameters
                .AddWithValue("@NoTrx", txtNoTrx.Text)
                .AddWithValue("@Tanggal", dtTanggal.Value)
                .AddWithValue("@Idx", r("Idx"))
                .AddWithValue("@Kode", r("KodeBrg"))
                .AddWithValue("@Lokasi", r("Lokasi"))
                .AddWithValue("@Qty", r("Qty"))
                .AddWithValue("@Harga", r("Harga"))
                .AddWithValue("@HPP", r("HPP"))
                .AddWithValue("@SubHarga", r("SubHarga"))
                .AddWithValue("@SubHPP", r("HPP") * r("Qty"))
                .AddWithValue("@UserID", User_ID)
            End With
            ExecuteNonQuerySafe(cmdD, "Sales_Return", True, True)
        Next
        If cboMetode.Text = "Potong Piutang" Then
            Dim cmdP As New SqlCommand("UPDATE JualHead SET Sisa_Faktur=Sisa_Faktur-@Nominal, Lunas=CASE WHEN Sisa_Faktur-@Nominal<=0 THEN 1 ELSE 0 END WHERE NoFaktur=@NoFaktur")
            cmdP.Parameters.AddWithValue("@Nominal", Nominal)
            cmdP.Parameters.AddWithValue("@NoFaktur", txtNoFakJual.Text)
            ExecuteNonQuerySafe(cmdP, "Sales_Return", True, True)
        End If
        Uploader_INS("ReturJualHead", "NoTrx", txtNoTrx.Text, "Insert", "", "")
        Uploader_INS("ReturJual", "NoTrx", txtNoTrx.Text, "Insert", "", "")
        DP_Sales_Return_Small.Print_To_Printer()
        BARU()
    End Sub

    Private Sub btnCariCustomer_Click(sender As Object, e As EventArgs) Handles btnCariCustomer.Click
        With Find_Customer
            .Status = "Sales_Return"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnCariFaktur_Click(sender As Object, e As EventArgs) Handles btnCariFaktur.Click
        With Sales_List_Faktur
            .Status_Form = "From Sales_Return"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnCariBarang_Click(sender As Object, e As EventArgs) Handles btnCariBarang.Click
        With Find_Barang
            .Lokasi = My.Settings.Location
            .Status = "Sales_Return"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Fields_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKode_C.KeyDown, txtKodeBarang.KeyDown, txtQty.KeyDown, txtHarga.KeyDown
        If e.KeyCode = Keys.F5 Then
            If sender Is txtKode_C Then btnCariCustomer.PerformClick() Else btnCariBarang.PerformClick()
        ElseIf e.KeyCode = Keys.Enter Then
            If sender Is txtKode_C Then
                CEK_Customer()
            ElseIf sender Is txtKodeBarang Then
                CEK_Barang()
            Else
                btnTambah.PerformClick()
            End If
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
