Imports System.Data.SqlClient

' The sales tests drive the checkout and the other sales forms through their Friend controls and default instances.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Brirovia.Sales.Tests")>

' POS checkout opened by Sales (and Sales_Multi) from Bayar: final discount and card charge in
' rupiah, cash and non-cash amounts. Paying hands Bayar/Sisa to Sales, saves through Sales' own
' Simpan, records the non-cash part in CardDetail, updates member points, prints the receipt on
' the POS printer and shows the change in Payment_CashBack, whose OK starts the next sale.
Public Class Payment
    Public DiscIDR As Double
    Public ChargeIDR As Double
    Public PrintVoucherOnBill As Boolean
    Public Voucher_Reprint As Boolean
    Public txtUser As String
    Public txtPassword As String
    Private Total, GrandTotal, Cash, Card As Double

    Private Function Num(ByVal t As TextBox) As Double
        Dim v As Double
        Double.TryParse(t.Text.Replace(",", ""), v)
        Return v
    End Function

    Private Sub Payment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

        Total = If(Sales.txtGrandTotal.Text = "", 0, CDbl(Sales.txtGrandTotal.Text))
        lblTotal.Text = Format(Total, "###,##0")
        txtDisc.Text = 0
        txtCharge.Text = 0
        txtCard.Text = 0
        txtCash.Text = ""
        Hitung()
        txtCash.Select()
    End Sub

    Private Sub Hitung() Handles txtDisc.TextChanged, txtCharge.TextChanged, txtCash.TextChanged, txtCard.TextChanged
        DiscIDR = Num(txtDisc)
        ChargeIDR = Num(txtCharge)
        Cash = Num(txtCash)
        Card = Num(txtCard)
        GrandTotal = Total - DiscIDR + ChargeIDR
        lblGrandTotal.Text = Format(GrandTotal, "###,##0")
        lblKembali.Text = Format(Cash + Card - GrandTotal, "###,##0")
    End Sub

    Private Sub Payment_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnOK.PerformClick()
        ElseIf e.KeyCode = Keys.Escape Then
            btnCancel.PerformClick()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Hitung()
        If Sales.DGX.RowCount = 0 Then
            MsgBox("Belum ada barang yang dijual.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If DiscIDR < 0 Or ChargeIDR < 0 Or DiscIDR > Total Then
            MsgBox("Discount atau Charge tidak valid.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If Card > GrandTotal Then
            MsgBox("Pembayaran non tunai melebihi total.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Only a member may leave a balance; a walk-in customer ("000") pays in full.
        If Cash + Card < GrandTotal And Sales.txtKode_C.Text = "000" Then
            MsgBox("Pembayaran kurang " & Format(GrandTotal - Cash - Card, "###,##0") & ".", MsgBoxStyle.Exclamation)
            txtCash.Select()
            Exit Sub
        End If

        ' Bayar is what was paid up to the grand total and Sisa what is left unpaid; the change is given back, not booked.
        Sales.txtBayar.Text = Format(Math.Min(Cash + Card, GrandTotal), "###,##0")
        Sales.txtSisa.Text = Format(Math.Max(GrandTotal - Cash - Card, 0), "###,##0")
        Sales.SimpanToolStripMenuItem.Enabled = True
        Sales.SimpanToolStripMenuItem.PerformClick()
        ' A recalled pending sale is now a sale: its pending copy goes.
        If Sales.Pending Then
            Sales.DEL_PendingDetail()
            Sales.DEL_PendingHead()
        End If

        If Card > 0 Then
            Dim cmd As New SqlCommand("INSERT INTO CardDetail (NoFaktur,Tanggal,Jenis,Bank,Keterangan,Nominal,Charge,Total,User_ID) VALUES (@NoFaktur,@Tanggal,@Jenis,@Bank,@Keterangan,@Nominal,@Charge,@Total,@User_ID)")
            With cmd.Parameters
                .AddWithValue("@NoFaktur", Sales.txtNoFak.Text)
                .AddWithValue("@Tanggal", Now)
                .AddWithValue("@Jenis", "Kartu")
                .AddWithValue("@Bank", txtBank.Text)
                .AddWithValue("@Keterangan", "POS")
                .AddWithValue("@Nominal", Card)
                .AddWithValue("@Charge", ChargeIDR)
                .AddWithValue("@Total", Card)
                .AddWithValue("@User_ID", User_ID)
            End With
            ExecuteNonQuerySafe(cmd, "Payment", True, True)
        End If

        If My.Settings.Point_Enabled And Sales.Pointed_Member Then
            PointDiscount = DiscIDR
            PointCharge = ChargeIDR
            Point_Kode_C = Sales.txtKode_C.Text
            ' The points are added to the member's balance as it stands in Point.
            Dim cmdPoint As New SqlCommand("SELECT Point FROM Point WHERE Kode=@Kode")
            cmdPoint.Parameters.AddWithValue("@Kode", Point_Kode_C)
            LastPoint = CSng(ExecuteScalarSafe(cmdPoint))
            Hitung_Point_Added()
            Update_Point()
        End If

        Print_Receipt()

        With Payment_CashBack
            .lblKembali.Text = Format(Math.Max(Cash + Card - GrandTotal, 0), "###,##0")
            .lblPoint.Text = If(Sales.Pointed_Member, "POINT : " & Format(Point, "###,##0"), "")
            .Show()
            .OK_Button.Select()
        End With
        Close()
    End Sub

    ' The receipt goes to the POS printer in the size chosen in the settings.
    Private Sub Print_Receipt()
        Dim Kembali As Double = Cash + Card - GrandTotal
        Select Case My.Settings.Ukuran_Nota
            Case "Medium"
                With DP_Medium
                    .Source = "POS"
                    .dtPrintTemp = Sales.dtJualDetailTemp
                    .No_Fak = Sales.txtNoFak.Text
                    .Nama_C = Sales.txtNama_C.Text
                    .Grandtotal = Format(GrandTotal, "###,##0")
                    .Bayar = Format(Cash + Card, "###,##0")
                    .JT = Today
                    .Kembali = Kembali
                    .Reprint = ""
                    .Print_To_Printer()
                End With
            Case "Medium Small"
                With DP_Medium_Small
                    .Source = "POS"
                    .dtPrintTemp = Sales.dtJualDetailTemp
                    .No_Fak = Sales.txtNoFak.Text
                    .Nama_C = Sales.txtNama_C.Text
                    .Grandtotal = Format(GrandTotal, "###,##0")
                    .Bayar = Format(Cash + Card, "###,##0")
                    .Kembali = Kembali
                    .Reprint = ""
                    .Print_To_Printer()
                End With
            Case Else
                With DP_Small
                    .dtPrintTemp = Sales.dtJualDetailTemp
                    .No_Fak = Sales.txtNoFak.Text
                    .Nama_C = Sales.txtNama_C.Text
                    .TotalDisc = CDbl(Sales.txtTotalDisc.Text)
                    .GrandTotal = Format(GrandTotal, "###,##0")
                    .Disc_Akhir = If(DiscIDR > 0, Format(DiscIDR, "###,##0"), "")
                    .ChargeIDR = If(ChargeIDR > 0, Format(ChargeIDR, "###,##0"), "")
                    .Cash = If(Cash > 0, Format(Cash, "###,##0"), "")
                    .Card = If(Card > 0, Format(Card, "###,##0"), "")
                    .CardName = txtBank.Text
                    .JenisKartu = If(Card > 0, "Kartu", "")
                    .Bayar = Format(Cash + Card, "###,##0")
                    .Kembali = Kembali
                    .Reprint = ""
                    .Print_To_Printer()
                End With
        End Select
    End Sub
End Class
