''' <summary>
''' Price tiers of one item (Barang_Multi_Harga): from Qty_Min units on, the unit price is Harga; Keterangan names
''' the unit, Harga_Gab is the whole pack's price and Barcode the pack's own code. A tier is keyed by Kode and
''' Qty_Min; saving an existing Qty_Min replaces it. Margin is worked out against the item's cost (HPP).
''' </summary>
Public Class Barang_Barang_Multi_Harga
    Public Source As String
    Public HPP As Double
    Private _KodeBrg As String

    Private Sub Barang_Barang_Multi_Harga_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

    ''' <summary>Setting the item code loads its standard unit and its tiers.</summary>
    Public Property KodeBrg As String
        Get
            Return _KodeBrg
        End Get
        Set(value As String)
            _KodeBrg = value
            Dim dt As DataTable = ParamTable("SELECT Satuan FROM Barang WHERE Kode=@Kode", "@Kode", value)
            If dt.Rows.Count > 0 Then txtSatuanStandard.Text = dt.Rows(0)("Satuan").ToString
            CLEAR_TEXT()
            SELECT_Multi_Harga()
        End Set
    End Property

    Sub SELECT_Multi_Harga()
        DGX.DataSource = ParamTable("SELECT Kode, Qty_Min, Keterangan, Harga, Harga_Gab, Margin, Barcode FROM Barang_Multi_Harga WHERE Kode=@Kode ORDER BY Qty_Min", "@Kode", _KodeBrg)
    End Sub

    Sub CLEAR_TEXT()
        txtQty_Min.Text = "" : txtSatuan.Text = "" : txtHarga.Text = "" : txtHarga_Gab.Text = "" : txtBarcode.Text = ""
    End Sub

    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click
        If String.IsNullOrEmpty(_KodeBrg) Then
            MsgBox("Kode Barang Belum Diisi", MsgBoxStyle.Exclamation) : Exit Sub
        End If
        If Not IsNumeric(txtQty_Min.Text) OrElse CDbl(txtQty_Min.Text) <= 0 Then
            MsgBox("Qty Min Tidak Boleh 0", MsgBoxStyle.Exclamation) : txtQty_Min.Select() : Exit Sub
        End If
        If Not IsNumeric(txtHarga.Text) Then
            MsgBox("Harga Belum Diisi", MsgBoxStyle.Exclamation) : txtHarga.Select() : Exit Sub
        End If
        Dim Qty As Decimal = CDec(txtQty_Min.Text), Harga As Decimal = CDec(txtHarga.Text)
        ' An empty pack price means Qty_Min units at the unit price.
        Dim Harga_Gab As Decimal = If(IsNumeric(txtHarga_Gab.Text), CDec(txtHarga_Gab.Text), Qty * Harga)
        Dim Margin As Decimal = If(HPP > 0, CDec((Harga - HPP) / HPP * 100), 0)
        ParamExec("DELETE FROM Barang_Multi_Harga WHERE Kode=@Kode AND Qty_Min=@Qty_Min", "@Kode", _KodeBrg, "@Qty_Min", Qty)
        ParamExec("INSERT INTO Barang_Multi_Harga (Kode,Qty_Min,Harga,Harga_Gab,Margin,Keterangan,Barcode) VALUES (@Kode,@Qty_Min,@Harga,@Harga_Gab,@Margin,@Keterangan,@Barcode)",
                  "@Kode", _KodeBrg, "@Qty_Min", Qty, "@Harga", Harga, "@Harga_Gab", Harga_Gab, "@Margin", Margin,
                  "@Keterangan", If(txtSatuan.Text = "", txtSatuanStandard.Text, txtSatuan.Text), "@Barcode", txtBarcode.Text)
        Uploader_INS("Barang_Multi_Harga", "Kode", _KodeBrg, "Insert", "Qty_Min", Qty)
        CLEAR_TEXT()
        SELECT_Multi_Harga()
        txtQty_Min.Select()
    End Sub

    Private Sub btnHapus_Click(sender As Object, e As EventArgs) Handles btnHapus.Click
        If DGX.CurrentRow Is Nothing Then Exit Sub
        Dim Qty As Object = DGX("Qty_Min", DGX.CurrentRow.Index).Value
        If MsgBox("Hapus Harga Untuk Qty " & Qty & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        ParamExec("DELETE FROM Barang_Multi_Harga WHERE Kode=@Kode AND Qty_Min=@Qty_Min", "@Kode", _KodeBrg, "@Qty_Min", Qty)
        Uploader_INS("Barang_Multi_Harga", "Kode", _KodeBrg, "Delete", "Qty_Min", Qty)
        SELECT_Multi_Harga()
    End Sub

    ''' <summary>Clicking a tier puts it in the boxes to be changed and saved again.</summary>
    Private Sub DGX_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGX.CellClick
        If e.RowIndex < 0 Then Exit Sub
        txtQty_Min.Text = DGX("Qty_Min", e.RowIndex).Value.ToString
        txtSatuan.Text = DGX("Keterangan", e.RowIndex).Value.ToString
        txtHarga.Text = DGX("Harga", e.RowIndex).Value.ToString
        txtHarga_Gab.Text = DGX("Harga_Gab", e.RowIndex).Value.ToString
        txtBarcode.Text = DGX("Barcode", e.RowIndex).Value.ToString
    End Sub

    Private Sub txtHarga_TextChanged(sender As Object, e As EventArgs) Handles txtHarga.TextChanged, txtQty_Min.TextChanged
        If IsNumeric(txtHarga.Text) And IsNumeric(txtQty_Min.Text) Then txtHarga_Gab.Text = CDbl(txtHarga.Text) * CDbl(txtQty_Min.Text)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
