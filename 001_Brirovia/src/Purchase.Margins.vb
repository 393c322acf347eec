' Converts between unit cost, selling prices and margin percentages on the purchase form, and
' opens helper forms for the selected item. Each price and margin box records its name in the
' shared Source2 field when it gets focus, and its TextChanged handlers only recalculate when
' Source2 matches. Values written by another handler therefore do not trigger a recalculation back
' the other way. When cboPPN reads "PPN Excluded", the cost base first has PPN_Val percent added.
' The unit selector and txtHPP convert between cost per unit and cost per chosen unit.
Partial Public Class Purchase
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "---------------------------------- Menghitung Margin Harga Grosir ----------------------------------"
    Private Sub txtMarginHGS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMarginHGS.TextChanged

        ' Runs only for user edits of this box, so a margin written by a price handler does not
        ' rewrite the price.
        If Source2 <> "MarginHGS" Then Exit Sub
        If txtHPPSatuan.Text <= 0 Then Exit Sub

        If txtMarginHGS.Text = "" Then
            txtHarga_GS.Text = 0
            Exit Sub
        End If

        Dim Harga As Double
        Dim Margin, Sub_Total As Double

        If cboPPN.Text = "PPN Excluded" Then
            ' With cost 10,000 and PPN_Val 11, Harga is 11,100; a margin of 20 adds 2,220, giving
            ' 13,320.
            Harga = Convert.ToDecimal(txtHPPSatuan.Text) + Convert.ToDecimal(txtHPPSatuan.Text) * My.Settings.PPN_Val / 100
        Else
            Harga = Convert.ToDecimal(txtHPPSatuan.Text)
        End If
        Margin = CDbl(txtMarginHGS.Text)
        Sub_Total = Margin / 100 * Harga
        txtHarga_GS.Text = Harga + Sub_Total

        ' Reformats the raw sum with thousands separators and no decimals.
        txtHarga_GS.Text = Format(CDec(txtHarga_GS.Text), "###,##0")

    End Sub

    Private Sub txtHarga_DO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHarga_DO.GotFocus
        Source2 = "Harga_DO"
    End Sub

    Private Sub txtHarga_DO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHarga_DO.TextChanged

        ' "Cek" also forces this recalculation, alongside direct edits of the DO price.
        If Source2 = "Harga_DO" Or Source2 = "Cek" Then
            If txtHPPSatuan.Text <= 0 Then
                txtMarginHDO.Text = 0
                Exit Sub
            End If
            ' An emptied price leaves the margin as it was.
            If txtHarga_DO.Text = "" Then Exit Sub

            Dim Harga_net As Double
            Dim Margin, Sub_Total As Double

            If cboPPN.Text = "PPN Excluded" Then
                Harga_net = Convert.ToDecimal(txtHPPSatuan.Text) + Convert.ToDecimal(txtHPPSatuan.Text) * My.Settings.PPN_Val / 100
            Else
                Harga_net = Convert.ToDecimal(txtHPPSatuan.Text)
            End If
            Sub_Total = CDbl(txtHarga_DO.Text)
            ' Margin is measured against the cost base including any added PPN: a price of 12,000
            ' on a base of 10,000 gives 20.
            Margin = (Sub_Total - Harga_net) / Harga_net * 100
            txtMarginHDO.Text = Margin
            ' Shown with thousands separators and two decimal places.
            txtMarginHDO.Text = Format(CDec(txtMarginHDO.Text), "###,##0.#0")
        End If
    End Sub
#End Region

#Region "---------------------------------- txtMarginHDO ----------------------------------"
    Private Sub txtMarginHDO_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMarginHDO.GotFocus
        Source2 = "MarginHDO"
    End Sub

    Private Sub txtMarginHDO_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMarginHDO.KeyDown
        ' Enter moves on only when a margin is present, and fills an empty discount with 0 first;
        ' Left goes back to the DO price.
        If e.KeyCode = Keys.Enter And txtMarginHDO.Text <> "" Then
            If Me.txtDisc.Text = "" Then Me.txtDisc.Text = 0
            Me.txtDisc.Select()
        ElseIf e.KeyCode = Keys.Left Then
            txtHarga_DO.Select()
        End If
    End Sub

    Private Sub txtMarginHDO_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMarginHDO.KeyPress
        ' Only digits, the decimal point and backspace (code 8) are accepted; any other character
        ' is blanked out.
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub txtMarginHDO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMarginHDO.TextChanged

        If Source2 <> "MarginHDO" Then Exit Sub
        If txtHPPSatuan.Text <= 0 Then Exit Sub

        ' Clearing the margin resets the DO price to 0.
        If txtMarginHDO.Text = "" Then
            txtHarga_DO.Text = 0
            Exit Sub
        End If

        Dim Harga As Double
        Dim Margin, Sub_Total As Double

        If cboPPN.Text = "PPN Excluded" Then
            Harga = Convert.ToDecimal(txtHPPSatuan.Text) + Convert.ToDecimal(txtHPPSatuan.Text) * My.Settings.PPN_Val / 100
        Else
            Harga = Convert.ToDecimal(txtHPPSatuan.Text)
        End If
        Margin = CDbl(txtMarginHDO.Text)
        Sub_Total = Margin / 100 * Harga
        ' Same markup as the wholesale margin: price = base × (1 + margin/100), rounded to a whole
        ' number for display.
        txtHarga_DO.Text = Harga + Sub_Total

        txtHarga_DO.Text = Format(CDec(txtHarga_DO.Text), "###,##0")

    End Sub
#End Region

    Private Sub btnSatGrosir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSatGrosir.Click
        If txtKodeBarang.Text = "" Then Exit Sub

        ' Passes the item code, name, unit cost and current price into the multi-price form,
        ' tagged with Source "Purchase".
        With Barang_Barang_Multi_Harga
            .Source = "Purchase"
            .KodeBrg = txtKodeBarang.Text
            .txtNama.Text = Me.txtNamaBarang.Text
            .HPP = txtHPPSatuan.Text
            .txtHarga_S.Text = txtHarga.Text
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnPPN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPPN_Calc.Click
        With Calculator_PPN
            .txtQty.Text = txtQty.Text
            .Source = "Purchase"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PPNCalculatorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PPNCalculatorToolStripMenuItem.Click
        ' The menu item reuses the button's handler rather than duplicating it.
        btnPPN_Calc.PerformClick()
    End Sub

    Private Sub btnH_Sat_Cal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnH_Sat_Cal.Click
        With Calculator_Disc
            .txtQty.Text = txtQty.Text
            .Source = "Purchase"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub HSatCalcToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HSatCalcToolStripMenuItem.Click
        btnH_Sat_Cal.PerformClick()
    End Sub

#Region "Setting Harga Pokok Penjualan Per-Satuan"

    Private Sub btnUbahBarang_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUbahBarang.Click
        If txtKodeBarang.Text = "" Then Exit Sub
        With Barang
            .MdiParent = MDI_Parent
            .txtKodeBrg.Text = txtKodeBarang.Text
            .Show()
            .Focus()
            ' CEK_Barang runs after the code is set and the form is shown.
            .CEK_Barang()
        End With
    End Sub

    Private Sub cboSatuan_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cboSatuan.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txtHPP.Select()
        End If
    End Sub

    Private Sub cboSatuan_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboSatuan.SelectedIndexChanged
        Try
            ' Any conversion error in this Try is swallowed, so bad input leaves the fields
            ' unchanged.
            If cboSatuan.SelectedValue = Nothing Or txtHPP.Text = "" Then Exit Sub
            ' Cost per chosen unit is the cost per unit times the unit factor: 2,500 × 12 gives
            ' 30,000.
            txtHPP.Text = Format(CDec(Convert.ToDecimal(txtHPPSatuan.Text) * cboSatuan.SelectedValue), "###,##0.##")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtHPP_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtHPP.TextChanged
        Try
            If cboSatuan.SelectedValue = Nothing Or txtHPP.Text = "" Then Exit Sub
            ' The inverse of the unit change: 30,000 / 12 gives 2,500 per unit. Setting txtHPP
            ' above also fires this handler, which writes back the same per-unit value.
            txtHPPSatuan.Text = Format(CDec(Convert.ToDecimal(txtHPP.Text) / cboSatuan.SelectedValue), "###,##0.##")

        Catch ex As Exception

        End Try
    End Sub

#End Region
End Class
