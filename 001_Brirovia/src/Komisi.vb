Imports System.Data.SqlClient

' Commission paid on one sales invoice (Komisi): each line earns its item's Barang_Komisi percent
' of the line's net amount. The member is the invoice's customer unless one was picked first.
Public Class Komisi
    Private Total As Double

    Private Sub Komisi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
    End Sub

    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        With Sales_List_Faktur
            .Status_Form = "Komisi"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnCariMember_Click(sender As Object, e As EventArgs) Handles btnCariMember.Click
        With Find_Customer
            .Status = "Komisi"
            .Show()
            .Focus()
        End With
    End Sub

    Public Sub CEK_Sales()
        Dim cmd As New SqlCommand("SELECT h.Customer, c.Nama, (SELECT COUNT(*) FROM Komisi WHERE NoTrx=h.NoFaktur) AS Paid FROM JualHead h LEFT JOIN Customer c ON c.Kode=h.Customer WHERE h.NoFaktur=@NoTrx")
        cmd.Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
        Using rd As SqlDataReader = ExecuteReaderSafe(cmd)
            If Not rd.Read Then
                MsgBox("Faktur " & txtNoTrx.Text & " tidak ditemukan.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            If rd("Paid") > 0 Then
                MsgBox("Komisi faktur " & txtNoTrx.Text & " sudah dibayar.", MsgBoxStyle.Exclamation)
                txtNoTrx.Text = ""
                Exit Sub
            End If
            If txtMember.Text = "" Then
                txtMember.Text = rd("Customer").ToString
                txtNama.Text = rd("Nama").ToString
            End If
        End Using
        Dim cmdD As New SqlCommand("SELECT d.KodeBrg, b.Nama, d.Qty/d.Konversi AS Qty, d.Satuan2 AS Satuan, d.SubTotal-d.SubDiscount AS Total, ISNULL(k.Komisi,0) AS Persen, " &
                                   "(d.SubTotal-d.SubDiscount)*ISNULL(k.Komisi,0)/100 AS Komisi FROM JualDetail d JOIN Barang b ON b.Kode=d.KodeBrg " &
                                   "LEFT JOIN Barang_Komisi k ON k.KodeBrg=d.KodeBrg WHERE d.NoFak=@NoTrx ORDER BY d.Idx")
        cmdD.Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
        Dim dt As New DataTable
        Using rd As SqlDataReader = ExecuteReaderSafe(cmdD)
            dt.Load(rd)
        End Using
        DGX.DataSource = dt
        Total = If(dt.Rows.Count = 0, 0, CDbl(dt.Compute("SUM(Komisi)", "")))
        txtTotal.Text = Format(Total, "###,##0")
    End Sub

    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click
        If txtNoTrx.Text = "" Or Total <= 0 Then
            MsgBox("Tidak ada komisi untuk dibayar.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If CekLock(dtTanggal.Value) Then Exit Sub
        Dim cmd As New SqlCommand("INSERT INTO Komisi (NoTrx,TglTrx,Customer,Total,Kas_ID,Jurnal_ID) VALUES (@NoTrx,@Tgl,@Customer,@Total,@Kas_ID,'Auto')")
        With cmd.Parameters
            .AddWithValue("@NoTrx", txtNoTrx.Text)
            .AddWithValue("@Tgl", dtTanggal.Value)
            .AddWithValue("@Customer", txtMember.Text)
            .AddWithValue("@Total", Total)
            .AddWithValue("@Kas_ID", If(MDI_Parent.Kas, ""))
        End With
        ExecuteNonQuerySafe(cmd, "Komisi", True, True)
        Uploader_INS("Komisi", "NoTrx", txtNoTrx.Text, "Insert", "", "")
        If Komisi_List.Visible Then Komisi_List.btnRefresh.PerformClick()
        Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
