Imports System.Data.SqlClient

' Receivable payment on one sales invoice (Piutang), opened from Piutang_List, the POS and the
' customer list. Saving records the payment and lowers the invoice's Sisa_Faktur, marking it
' Lunas when nothing is left.
Public Class Piutang_Faktur
    Public Source As String
    Public Status As String
    Public Sisa_Awal As Double

    Private Sub Piutang_Faktur_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

        BARU()
    End Sub

    Public Sub BARU()
        For Each t As TextBox In {txtKode_C, txtNama_C, txtNoFakJual, txtNominal, txtSalesman, txtKeterangan}
            t.Text = ""
        Next
        Sisa_Awal = 0
        dtTanggal.Value = Today
        txtKode_C.Select()
    End Sub

    Public Sub CEK_Customer()
        Dim cmd As New SqlCommand("SELECT Nama FROM Customer WHERE Kode=@Kode")
        cmd.Parameters.AddWithValue("@Kode", txtKode_C.Text)
        Dim Nama As Object = ExecuteScalarSafe(cmd)
        txtNama_C.Text = If(Nama Is Nothing, "", Nama.ToString)
        If Nama Is Nothing Then MsgBox("Customer " & txtKode_C.Text & " tidak ditemukan.", MsgBoxStyle.Exclamation)
    End Sub

    ' The invoices still open for the customer are picked in Sales_List_Faktur, which fills
    ' txtNoFakJual, txtNominal, Sisa_Awal and txtSalesman.
    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        If txtNama_C.Text = "" Then
            MsgBox("Pilih customer dahulu.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        With Sales_List_Faktur
            .Status_Form = "From Piutang"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click
        Dim Bayar As Double
        Double.TryParse(txtNominal.Text.Replace(",", ""), Bayar)
        If txtNoFakJual.Text = "" Or Bayar <= 0 Then
            MsgBox("Faktur dan nominal pembayaran harus diisi.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If Bayar > Sisa_Awal Then
            MsgBox("Pembayaran melebihi sisa piutang " & Format(Sisa_Awal, "###,##0") & ".", MsgBoxStyle.Exclamation)
            txtNominal.SelectAll()
            Exit Sub
        End If
        If CekLock(dtTanggal.Value) Then Exit Sub
        Dim NoTrx As String = GET_NEW_NUM("NoFaktur", "Piutang", 12, "PP", "yy", "", "")
        Dim cmd As New SqlCommand("INSERT INTO Piutang (NoFaktur,TglFaktur,Customer,Bayar,Keterangan,Jurnal_ID,ID_Penjualan,Salesman,Kas_ID,User_ID) VALUES (@NoTrx,@Tgl,@Customer,@Bayar,@Ket,'Auto',@NoFak,@Salesman,@Kas_ID,@User_ID); " &
                                  "UPDATE JualHead SET Sisa_Faktur=Sisa_Faktur-@Bayar, Lunas=CASE WHEN Sisa_Faktur-@Bayar<=0 THEN 1 ELSE 0 END WHERE NoFaktur=@NoFak")
        With cmd.Parameters
            .AddWithValue("@NoTrx", NoTrx)
            .AddWithValue("@Tgl", dtTanggal.Value)
            .AddWithValue("@Customer", txtKode_C.Text)
            .AddWithValue("@Bayar", Bayar)
            .AddWithValue("@Ket", txtKeterangan.Text)
            .AddWithValue("@NoFak", txtNoFakJual.Text)
            .AddWithValue("@Salesman", txtSalesman.Text)
            .AddWithValue("@Kas_ID", If(MDI_Parent.Kas, ""))
            .AddWithValue("@User_ID", User_ID)
        End With
        ExecuteNonQuerySafe(cmd, "Piutang_Faktur", True, True)
        Uploader_INS("Piutang", "NoFaktur", NoTrx, "Insert", "", "")
        Uploader_INS("JualHead", "NoFaktur", txtNoFakJual.Text, "Update", "", "")
        If Piutang_List.Visible Then Piutang_List.btnRefresh.PerformClick()
        BARU()
    End Sub

    Private Sub txtKode_C_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKode_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            CEK_Customer()
        ElseIf e.KeyCode = Keys.F5 Then
            btnCariCustomer.PerformClick()
        End If
    End Sub

    Private Sub btnCariCustomer_Click(sender As Object, e As EventArgs) Handles btnCariCustomer.Click
        With Find_Customer
            .Status = "Piutang_Faktur"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
