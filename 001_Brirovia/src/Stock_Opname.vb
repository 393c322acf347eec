''' <summary>
''' Stock adjustment (stock opname). The counted stock of an item at a location is entered; the difference to the
''' system stock (Lokasi_Stock) is written to AturStock, whose Selisih the stock views add up. Rows saved under one
''' number are listed below until Baru starts the next number.
''' </summary>
Public Class Stock_Opname
    Public Source As String
    Dim Stock As Double

    Sub FIRST_LOAD()
        txtNoTrx.Text = GET_NEW_NUM("NoTrx", "AturStock", 12, "A", "yy", "", "")
        dtTanggal.Value = Date.Today
        SELECT_AturStock()
    End Sub

    Sub CLEAR_TEXT()
        txtKodeBarang.Text = "" : txtNamaBarang.Text = "" : txtSatuan.Text = "" : txtStock.Text = ""
        txtStockFisik.Text = "" : txtSelisih.Text = "" : txtHPP.Text = "" : txtKeterangan.Text = ""
        txtKodeBarang.Select()
    End Sub

    Sub SELECT_AturStock()
        DGX.DataSource = ParamTable("SELECT a.KodeBrg, b.Nama, a.Lokasi, a.Satuan, a.Stock_Fisik, a.Selisih, a.HPP, a.Subtotal, a.Keterangan FROM AturStock a LEFT JOIN Barang b ON b.Kode=a.KodeBrg WHERE a.NoTrx=@NoTrx", "@NoTrx", txtNoTrx.Text)
    End Sub

    ''' <summary>Looks the item up with its system stock at the chosen location (0 when it has no movement there).</summary>
    Public Sub CEK_Barang()
        Dim dt As DataTable = ParamTable("SELECT b.Nama, b.Satuan, b.HPP, ISNULL(s.Stock, 0) AS Stock FROM Barang b LEFT JOIN Lokasi_Stock s ON s.Kode=b.Kode AND s.Lokasi=@Lokasi WHERE b.Kode=@Kode", "@Kode", txtKodeBarang.Text, "@Lokasi", cboLocation.Text)
        If dt.Rows.Count = 0 Then
            MsgBox("Barang dengan kode " & txtKodeBarang.Text & " Tidak ditemukan. Masukkan kembali kode Barang atau tekan F5 Untuk Mencari", MsgBoxStyle.Exclamation)
            txtKodeBarang.SelectAll()
            Exit Sub
        End If
        With dt.Rows(0)
            txtNamaBarang.Text = .Item("Nama").ToString
            txtSatuan.Text = .Item("Satuan").ToString
            txtHPP.Text = Format(CDec(If(IsDBNull(.Item("HPP")), 0, .Item("HPP"))), "###,##0.#0")
            Stock = CDbl(.Item("Stock"))
        End With
        txtStock.Text = Format(Stock, "###,##0.#0")
        txtStockFisik.Text = ""
        txtSelisih.Text = ""
        txtStockFisik.Select()
    End Sub

    Private Sub txtStockFisik_TextChanged(sender As Object, e As EventArgs) Handles txtStockFisik.TextChanged
        txtSelisih.Text = If(IsNumeric(txtStockFisik.Text), Format(CDbl(txtStockFisik.Text) - Stock, "###,##0.#0"), "")
    End Sub

    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click
        If txtKodeBarang.Text = "" Or txtNamaBarang.Text = "" Then
            MsgBox("Kode Barang Belum Diisi", MsgBoxStyle.Exclamation) : txtKodeBarang.Select() : Exit Sub
        End If
        If Not IsNumeric(txtStockFisik.Text) Then
            MsgBox("Stock Fisik Belum Diisi", MsgBoxStyle.Exclamation) : txtStockFisik.Select() : Exit Sub
        End If
        If CekLock(dtTanggal.Value.Date) Then Exit Sub
        Dim Selisih As Double = CDbl(txtStockFisik.Text) - Stock
        ParamExec("INSERT INTO AturStock (NoTrx,Tanggal,Keterangan,UserID,Jurnal_ID,HPP,Subtotal,Lokasi,KodeBrg,Satuan,Stock_Fisik,Selisih) VALUES (@NoTrx,@Tanggal,@Keterangan,@UserID,'Auto',@HPP,@Subtotal,@Lokasi,@KodeBrg,@Satuan,@Stock_Fisik,@Selisih)",
                  "@NoTrx", txtNoTrx.Text, "@Tanggal", dtTanggal.Value.Date, "@Keterangan", txtKeterangan.Text, "@UserID", User_ID,
                  "@HPP", CDec(txtHPP.Text), "@Subtotal", CDec(Selisih * CDbl(txtHPP.Text)), "@Lokasi", cboLocation.Text,
                  "@KodeBrg", txtKodeBarang.Text, "@Satuan", txtSatuan.Text, "@Stock_Fisik", CDec(txtStockFisik.Text), "@Selisih", CDec(Selisih))
        Uploader_INS("AturStock", "NoTrx", txtNoTrx.Text, "Insert", "KodeBrg", txtKodeBarang.Text)
        SELECT_AturStock()
        CLEAR_TEXT()
        ' Opened from the stock/order report for one item: back to the report once it is counted.
        If Source = "Sales" Then Close()
    End Sub

    Private Sub btnBaru_Click(sender As Object, e As EventArgs) Handles btnBaru.Click
        FIRST_LOAD()
        CLEAR_TEXT()
    End Sub

    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        With Find_Barang
            .Lokasi = cboLocation.Text
            .MdiParent = MDI_Parent
            .Status = "Stock_Atur"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub txtKodeBarang_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKodeBarang.KeyDown
        If e.KeyCode = Keys.Enter And txtKodeBarang.Text <> "" Then CEK_Barang()
        If e.KeyCode = Keys.F5 Or (e.KeyCode = Keys.Enter And txtKodeBarang.Text = "") Then btnCari.PerformClick()
    End Sub

    Private Sub txtStockFisik_KeyDown(sender As Object, e As KeyEventArgs) Handles txtStockFisik.KeyDown
        If e.KeyCode = Keys.Enter Then btnSimpan.Select()
    End Sub

    Private Sub Stock_Opname_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

        With cboLocation
            .DataSource = dtLokasi
            .DisplayMember = "Kode"
            .ValueMember = "Kode"
            .Text = My.Settings.Location
        End With
        If Not My.Settings.MultiLocation Then cboLocation.Enabled = False
        FIRST_LOAD()
    End Sub

    Private Sub Stock_Opname_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Source = ""
    End Sub
End Class
