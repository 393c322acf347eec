' Quantity/unit dialog of the POS (Sales, Sales_Multi), opened with "+" from the quantity box
' (Source "Qty": the line being entered) or from Ubah Qty on the selected grid line. Enter applies,
' Esc closes.
Public Class Sales_Change_Qty
    Public SatuanToAdd As String
    Public Source As String
    Public KodeBrg As String
    Public SelectedVal As Double
    Public HargaLama As Double
    Public SatuanLama As String
    Public HPP As Double

    Private Sub Sales_Change_Qty_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

    ' The units offered are the item's base unit and every named multi-price unit (Keterangan).
    Private Sub Sales_Change_Qty_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim dt As New DataTable
        dt.Columns.Add("Text", GetType(String))
        dt.Columns.Add("Value", GetType(Double))
        dt.Rows.Add(SatuanToAdd, 1)
        For Each dr As DataRow In dtFMultiHarga.Select("Kode='" & KodeBrg.Replace("'", "''") & "' AND Keterangan<>''", "Qty_Min ASC")
            dt.Rows.Add(dr!Keterangan, dr!Qty_Min)
        Next
        cboSatuan.DisplayMember = "Text"
        cboSatuan.ValueMember = "Value"
        cboSatuan.DataSource = dt
        cboSatuan.SelectedValue = If(SelectedVal > 0, SelectedVal, 1.0)
        If txtKodeBarang.Text = "" Then txtKodeBarang.Text = KodeBrg
        txtNewQty.Select()
        txtNewQty.SelectAll()
    End Sub

    Private Sub Sales_Change_Qty_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnOK.PerformClick()
        ElseIf e.KeyCode = Keys.Escape Then
            Close()
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim NewQty As Double
        If Not Double.TryParse(txtNewQty.Text, NewQty) OrElse NewQty <= 0 Then
            MsgBox("Qty tidak valid.", MsgBoxStyle.Exclamation)
            txtNewQty.SelectAll()
            Exit Sub
        End If
        Dim Konv As Double = If(cboSatuan.SelectedValue Is Nothing, 1, CDbl(cboSatuan.SelectedValue))
        If Source = "Qty" Then
            Sales.cboSatuan.SelectedValue = Konv
            Sales.txtQty.Text = NewQty
            Sales.txtQty.Select()
        Else
            ' Price per base unit: the unit's own multi-price when one is set, else the old price.
            Dim Harga As Double = 0
            If Konv <> SelectedVal Then
                Harga = HargaLama / If(SelectedVal > 0, SelectedVal, 1)
                Dim rows() As DataRow = dtFMultiHarga.Select("Kode='" & KodeBrg.Replace("'", "''") & "' AND Qty_Min=" & Konv & " AND Harga_Gab>0")
                If rows.Length > 0 Then Harga = rows(0)!Harga_Gab / Konv
            End If
            Sales.Qty = NewQty * Konv
            Sales.Qty_Changed()
            ' DGX_Edited prices the line through CEK_HARGA, which reads the POS's item code box.
            Sales.txtKodeBarang.Text = txtKodeBarang.Text
            Sales.DGX_Edited(Harga, cboSatuan.Text, Konv)
            Sales.txtKodeBarang.Text = ""
        End If
        Close()
    End Sub
End Class
