''' <summary>
''' Purchase return: goods of one purchase invoice go back to its supplier. Lines are gathered on screen and saved
''' together into ReturBeliHead / ReturBeli (the stock views count ReturBeli out of stock). When the invoice still
''' owes at least the return's value the return is set against it (Kas_ID empty, Sisa_Faktur lowered, Lunas set when nothing is left);
''' otherwise the supplier pays it back in cash (Kas_ID = the cash account).
''' </summary>
Public Class Purchase_Return
    Public Sisa_Faktur As Double
    Dim dtRetur As New DataTable

    Sub FIRST_LOAD()
        txtNoTrx.Text = GET_NEW_NUM("NoTrx", "ReturBeliHead", 12, "RB", "yy", "", "")
        dtTanggal.Value = Date.Today
        txtKode_S.Text = "" : txtNama_S.Text = "" : txtNoFakBeli.Text = "" : txtKeterangan.Text = ""
        Sisa_Faktur = 0
        dtRetur.Clear()
        CLEAR_TEXT()
        SUM_Retur()
        txtKode_S.Select()
    End Sub

    Sub CLEAR_TEXT()
        txtKodeBrg.Text = "" : txtNamaBrg.Text = "" : txtQty.Text = "" : txtSatuan.Text = "" : txtHPP.Text = ""
    End Sub

    Sub SUM_Retur()
        txtTotal.Text = Format(CDec(If(dtRetur.Rows.Count = 0, 0, dtRetur.Compute("SUM(SubHPP)", ""))), "###,##0.#0")
    End Sub

    Public Sub CEK_Supplier()
        Dim dt As DataTable = ParamTable("SELECT Nama FROM Supplier WHERE Kode=@Kode", "@Kode", txtKode_S.Text)
        txtNoFakBeli.Text = "" : Sisa_Faktur = 0
        If dt.Rows.Count = 0 Then
            txtNama_S.Text = ""
            MsgBox("Supplier Tidak Ditemukan", MsgBoxStyle.Exclamation)
        Else
            txtNama_S.Text = dt.Rows(0)("Nama").ToString
        End If
    End Sub

    ''' <summary>The cost comes from the chosen invoice's line for the item, else from the item.</summary>
    Public Sub CEK_Barang()
        Dim dt As DataTable = ParamTable("SELECT b.Nama, b.Satuan, ISNULL(d.HPP, b.HPP) AS HPP FROM Barang b LEFT JOIN BeliDetail d ON d.KodeBrg=b.Kode AND d.NoFak=@NoFak WHERE b.Kode=@Kode", "@Kode", txtKodeBrg.Text, "@NoFak", txtNoFakBeli.Text)
        If dt.Rows.Count = 0 Then
            MsgBox("Barang dengan kode " & txtKodeBrg.Text & " Tidak ditemukan", MsgBoxStyle.Exclamation)
            txtKodeBrg.SelectAll()
            Exit Sub
        End If
        txtNamaBrg.Text = dt.Rows(0)("Nama").ToString
        txtSatuan.Text = dt.Rows(0)("Satuan").ToString
        txtHPP.Text = Format(CDec(If(IsDBNull(dt.Rows(0)("HPP")), 0, dt.Rows(0)("HPP"))), "###,##0.#0")
        txtQty.Text = 1
        txtQty.SelectAll()
        txtQty.Select()
    End Sub

    Private Sub btnTambah_Click(sender As Object, e As EventArgs) Handles btnTambah.Click
        If txtKodeBrg.Text = "" Or txtNamaBrg.Text = "" Then
            MsgBox("Kode Barang Belum Diisi", MsgBoxStyle.Exclamation) : txtKodeBrg.Select() : Exit Sub
        End If
        If Not IsNumeric(txtQty.Text) OrElse CDbl(txtQty.Text) <= 0 Then
            MsgBox("Qty Tidak Boleh 0", MsgBoxStyle.Exclamation) : txtQty.Select() : Exit Sub
        End If
        Dim HPP As Double = If(IsNumeric(txtHPP.Text), CDbl(txtHPP.Text), 0)
        dtRetur.Rows.Add(txtKodeBrg.Text, txtNamaBrg.Text, CDbl(txtQty.Text), txtSatuan.Text, HPP, CDbl(txtQty.Text) * HPP)
        SUM_Retur()
        CLEAR_TEXT()
        txtKodeBrg.Select()
    End Sub

    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click
        If txtKode_S.Text = "" Or txtNama_S.Text = "" Then
            MsgBox("Supplier Belum Dipilih", MsgBoxStyle.Exclamation) : Exit Sub
        End If
        If txtNoFakBeli.Text = "" Then
            MsgBox("Faktur Pembelian Belum Dipilih", MsgBoxStyle.Exclamation) : Exit Sub
        End If
        If dtRetur.Rows.Count = 0 Then
            MsgBox("Belum Ada Barang Yang Diretur", MsgBoxStyle.Exclamation) : Exit Sub
        End If
        If CekLock(dtTanggal.Value.Date) Then Exit Sub
        Dim Nominal As Decimal = CDec(dtRetur.Compute("SUM(SubHPP)", ""))
        Dim Kas_ID As Object = If(Nominal <= Sisa_Faktur, Nothing, My.Settings.Kas)
        ParamExec("INSERT INTO ReturBeliHead (NoTrx,Tanggal,Supplier,NoFaktur,Nominal,Jurnal_ID,Kas_ID,User_ID,Lokasi,Keterangan) VALUES (@NoTrx,@Tanggal,@Supplier,@NoFaktur,@Nominal,'Auto',@Kas_ID,@User_ID,@Lokasi,@Keterangan)",
                  "@NoTrx", txtNoTrx.Text, "@Tanggal", dtTanggal.Value.Date, "@Supplier", txtKode_S.Text, "@NoFaktur", txtNoFakBeli.Text, "@Nominal", Nominal,
                  "@Kas_ID", Kas_ID, "@User_ID", User_ID, "@Lokasi", cboLocation.Text, "@Keterangan", txtKeterangan.Text)
        For i As Integer = 0 To dtRetur.Rows.Count - 1
            With dtRetur.Rows(i)
                ParamExec("INSERT INTO ReturBeli (NoTrx,Tanggal,Idx,KodeBrg,Lokasi,Qty,HPP,SubHPP,UserID,Keterangan) VALUES (@NoTrx,@Tanggal,@Idx,@KodeBrg,@Lokasi,@Qty,@HPP,@SubHPP,@UserID,@Keterangan)",
                          "@NoTrx", txtNoTrx.Text, "@Tanggal", dtTanggal.Value.Date, "@Idx", i + 1, "@KodeBrg", .Item("KodeBrg"), "@Lokasi", cboLocation.Text,
                          "@Qty", CDec(.Item("Qty")), "@HPP", CDec(.Item("HPP")), "@SubHPP", CDec(.Item("SubHPP")), "@UserID", User_ID, "@Keterangan", txtKeterangan.Text)
            End With
        Next
        If Kas_ID Is Nothing Then
            ParamExec("UPDATE BeliHead SET Sisa_Faktur=Sisa_Faktur-@Nominal, Lunas=CASE WHEN Sisa_Faktur-@Nominal<=0 THEN 1 ELSE 0 END WHERE NoFaktur=@NoFaktur",
                      "@Nominal", Nominal, "@NoFaktur", txtNoFakBeli.Text)
        End If
        Uploader_INS("ReturBeliHead", "NoTrx", txtNoTrx.Text, "Insert", "", "")
        Uploader_INS("ReturBeli", "NoTrx", txtNoTrx.Text, "Insert", "", "")
        MsgBox("Save Success", MsgBoxStyle.Information)
        FIRST_LOAD()
    End Sub

    Private Sub btnCariSupplier_Click(sender As Object, e As EventArgs) Handles btnCariSupplier.Click
        With Find_Supplier
            .Status = "Purchase_Return"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnCariFaktur_Click(sender As Object, e As EventArgs) Handles btnCariFaktur.Click
        If txtNama_S.Text = "" Then
            MsgBox("Supplier Belum Dipilih", MsgBoxStyle.Exclamation) : txtKode_S.Select() : Exit Sub
        End If
        ' A list opened here lists on Load; one already open is listed again for this supplier.
        Dim Listed As Boolean = Application.OpenForms.OfType(Of Purchase_List).Any
        With Purchase_List
            .Purchase_State = "From Purchase_Return"
            .Show()
            .Focus()
            If Listed Then .btnRefresh.PerformClick()
        End With
    End Sub

    Private Sub btnCariBarang_Click(sender As Object, e As EventArgs) Handles btnCariBarang.Click
        With Find_Barang
            .Lokasi = cboLocation.Text
            .Status = "Purchase_Return"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnBaru_Click(sender As Object, e As EventArgs) Handles btnBaru.Click
        FIRST_LOAD()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub txtKode_S_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKode_S.KeyDown
        If e.KeyCode = Keys.Enter And txtKode_S.Text <> "" Then CEK_Supplier()
        If e.KeyCode = Keys.F5 Or (e.KeyCode = Keys.Enter And txtKode_S.Text = "") Then btnCariSupplier.PerformClick()
    End Sub

    Private Sub txtKodeBrg_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKodeBrg.KeyDown
        If e.KeyCode = Keys.Enter And txtKodeBrg.Text <> "" Then CEK_Barang()
        If e.KeyCode = Keys.F5 Or (e.KeyCode = Keys.Enter And txtKodeBrg.Text = "") Then btnCariBarang.PerformClick()
    End Sub

    Private Sub txtQty_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQty.KeyDown
        If e.KeyCode = Keys.Enter Then btnTambah.PerformClick()
    End Sub

    Private Sub DGX_KeyDown(sender As Object, e As KeyEventArgs) Handles DGX.KeyDown
        If e.KeyCode = Keys.Delete And DGX.CurrentRow IsNot Nothing Then
            dtRetur.Rows.RemoveAt(DGX.CurrentRow.Index)
            SUM_Retur()
        End If
    End Sub

    Private Sub Purchase_Return_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

        If dtRetur.Columns.Count = 0 Then
            dtRetur.Columns.Add("KodeBrg") : dtRetur.Columns.Add("Nama")
            dtRetur.Columns.Add("Qty", GetType(Double)) : dtRetur.Columns.Add("Satuan")
            dtRetur.Columns.Add("HPP", GetType(Double)) : dtRetur.Columns.Add("SubHPP", GetType(Double))
        End If
        DGX.DataSource = dtRetur
        With cboLocation
            .DataSource = dtLokasi
            .DisplayMember = "Kode"
            .ValueMember = "Kode"
            .Text = My.Settings.Location
        End With
        If Not My.Settings.MultiLocation Then cboLocation.Enabled = False
        FIRST_LOAD()
    End Sub
End Class
