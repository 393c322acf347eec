' Sets the unit price and cost of the current sales invoice line from the item list and from
' quantity price tiers, then refreshes the subtotal and margin. CEKMultiRange is the entry point.
' It asks CekMultiSatuan for the best price per base quantity, which starts from GET_HargaMember's
' price-type price, then checks per-unit tiers in dtFMultiRange and keeps the lower price. It then
' writes txtHarga, txtHPP, Konversi and Satuan2 before Hitung and HitungLaba recompute the line
' from the form's text boxes.
Imports System.Data.OleDb
Imports DevComponents.DotNetBar

Partial Public Class Sales_Faktur
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub CEKMultiRange(ByVal Focused As String)
        ' Returns before any lookup when no unit is chosen or the quantity has no numeric content
        ' yet, so the Double conversion of txtQty below can succeed.
        If cboSatuan.SelectedValue = Nothing Or txtQty.Text = "" Or txtQty.Text = "." Then Exit Sub

        Dim HargaMember As Double = CekMultiSatuan()
        Dim ChosenPrice As Double
        Dim SQLSearch_Harga As String
        Dim DVTemp As DataView
        Dim SearchKode As String = txtKodeBarang.Text.Replace("'", "''")
        Dim SearchQty As Double = txtQty.Text
        Dim SearchSatuan As String = cboSatuan.Text.Replace("'", "''")

        Try
            ' For quantities of 1 or more, the highest tier at or below the quantity wins: with
            ' tiers 1, 10 and 24 and quantity 12, the tier at 10 is used. For fractions such as
            ' 0.5, the highest tier at or below it is tried first, then the lowest tier above it.
            If SearchQty >= 1 Then
                SQLSearch_Harga = "Kode='" & SearchKode & "' AND Satuan='" & SearchSatuan & "' AND Qty_Min<=" & SearchQty & " AND Qty_Min>=1 "
                DVTemp = New DataView(dtFMultiRange, SQLSearch_Harga, "Qty_Min DESC", DataViewRowState.CurrentRows)
            Else
                SQLSearch_Harga = "Kode='" & SearchKode & "' AND Satuan='" & SearchSatuan & "' AND Qty_Min<=" & SearchQty & " "
                DVTemp = New DataView(dtFMultiRange, SQLSearch_Harga, "Qty_Min DESC", DataViewRowState.CurrentRows)
                If DVTemp.Count <= 0 Then
                    SQLSearch_Harga = "Kode='" & SearchKode & "' AND Satuan='" & SearchSatuan & "' AND Qty_Min>=" & SearchQty & " "
                    DVTemp = New DataView(dtFMultiRange, SQLSearch_Harga, "Qty_Min ASC", DataViewRowState.CurrentRows)
                End If
            End If

            If DVTemp.Count > 0 Then
                ChosenPrice = DVTemp(0).Item("Harga")
            End If

            HargaMember = HargaMember

        Catch ex As Exception
            Call HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

        ' Takes the cheaper of the tier price and CekMultiSatuan's price. When no tier matched or
        ' the lookup failed, ChosenPrice stays 0 and CekMultiSatuan's price is used.
        If ChosenPrice > 0 Then
            If ChosenPrice < HargaMember Then
                txtHarga.Text = Format(ChosenPrice, "###,##0")
            ElseIf HargaMember < ChosenPrice Then
                txtHarga.Text = Format(HargaMember, "###,##0")
            Else
                txtHarga.Text = Format(ChosenPrice, "###,##0")
            End If
        Else
            txtHarga.Text = Format(HargaMember, "###,##0")
        End If

        Konversi = cboSatuan.SelectedValue
        Satuan2 = cboSatuan.Text
        ' Scales the standard cost by the unit's conversion factor so cost and price refer to the
        ' same unit.
        txtHPP.Text = Format(HPPStandard * cboSatuan.SelectedValue, "###,##0")
        If Focused = "cboSatuan" Then
            Call Hitung("cboSatuan")
        ElseIf Focused = "Qty" Then
            Call Hitung("Qty")
        End If

        Call HitungLaba()
    End Sub

    Private Function CekMultiSatuan() As Double
        Dim HargaMember As Double = GET_HargaMember()
        Dim ChosenPrice As Double
        Dim SQLSearch_Harga As String
        Dim DVTemp As DataView
        Dim SearchKode As String = txtKodeBarang.Text.Replace("'", "''")
        ' Quantity in base units: 2 of a unit with conversion 12 gives 24, which is matched
        ' against dtFMultiHarga tiers.
        Dim SearchQty As Double = txtQty.Text * cboSatuan.SelectedValue

        Try
            If SearchQty >= 1 Then
                SQLSearch_Harga = "Kode='" & SearchKode & "' AND Qty_Min<=" & SearchQty & " AND Qty_Min>=1 "
                DVTemp = New DataView(dtFMultiHarga, SQLSearch_Harga, "Qty_Min DESC", DataViewRowState.CurrentRows)
            Else
                SQLSearch_Harga = "Kode='" & SearchKode & "' AND Qty_Min<=" & SearchQty & " "
                DVTemp = New DataView(dtFMultiHarga, SQLSearch_Harga, "Qty_Min DESC", DataViewRowState.CurrentRows)
                If DVTemp.Count <= 0 Then
                    SQLSearch_Harga = "Kode='" & SearchKode & "' AND Qty_Min>=" & SearchQty & " "
                    DVTemp = New DataView(dtFMultiHarga, SQLSearch_Harga, "Qty_Min ASC", DataViewRowState.CurrentRows)
                End If
            End If

            If DVTemp.Count > 0 Then
                ' The tier price is per base unit, so it is multiplied back up by the conversion
                ' factor. With no tier, the price-type price is scaled the same way.
                ChosenPrice = DVTemp(0).Item("Harga") * cboSatuan.SelectedValue
            Else
                ChosenPrice = HargaMember * cboSatuan.SelectedValue
            End If
        Catch ex As Exception
            Call HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

        ' Outside the "Standard" price type, a scaled price-type price lower than the tier price
        ' is returned instead. Otherwise the tier-based ChosenPrice is returned.
        If HargaMember * cboSatuan.SelectedValue < ChosenPrice _
            And cboHarga.Text <> "Standard" Then

            Return HargaMember * cboSatuan.SelectedValue

        ElseIf ChosenPrice < HargaMember Then
            Return ChosenPrice
        Else
            Return ChosenPrice
        End If
    End Function

    ''' <summary>
    ''' Looks up the item by code and picks the column for the price type selected in cboHarga. Any
    ''' other text, including "Standard", uses Harga. Returns 0 when the code is not found.
    ''' </summary>
    Private Function GET_HargaMember() As Double
        Dim SearchKode As String = txtKodeBarang.Text.Replace("'", "''")
        Dim Harga As Double
        Dim SQLSearch1 As String

        SQLSearch1 = "Kode='" & SearchKode & "' "
        ' dvBarang is replaced on every call, so it always reflects the item typed last.
        dvBarang = New DataView(dtFBarang, SQLSearch1, "Kode ASC", DataViewRowState.CurrentRows)

        If dvBarang.Count > 0 Then
            If cboHarga.Text = "Grosir" Then
                Harga = dvBarang(0).Item("Harga_G")
            ElseIf cboHarga.Text = "Grosir Special" Then
                Harga = dvBarang(0).Item("Harga_GS")
            ElseIf cboHarga.Text = "Grosir DO" Then
                Harga = dvBarang(0).Item("Harga_DO")
            ElseIf cboHarga.Text = "Internal" Then
                ' The Internal price is cost plus labour.
                Harga = dvBarang(0).Item("HPP") + dvBarang(0).Item("Ongkos_Kerja")
            Else
                Harga = dvBarang(0).Item("Harga")
            End If
        End If

        Return Harga
    End Function

#Region "Faktur"
    ''' <summary>
    ''' "Qty", "cboSatuan" and "" recompute the subtotal as quantity times price, and so does
    ''' "Harga". "Subtotal" works backwards, deriving quantity as subtotal divided by price.
    ''' Conversion or division errors are only written to Debug and leave the fields as they were.
    ''' </summary>
    Private Sub Hitung(ByVal Focused As String)
        Dim Qty As Decimal = 0
        Dim Harga As Decimal = 0
        Dim HasilHitung As Decimal = 0

        Try
            If Focused = "Qty" Or Focused = "" Or Focused = "cboSatuan" Then
                If txtQty.Text <> "" Then
                    Qty = txtQty.Text
                    Harga = txtHarga.Text
                    HasilHitung = Qty * Harga
                    lblSubtotal.Text = Format(HasilHitung, "###,##0")
                End If
            ElseIf Focused = "Harga" Then
                If txtHarga.Text <> "" Then
                    Qty = txtQty.Text
                    Harga = txtHarga.Text
                    HasilHitung = Qty * Harga
                    lblSubtotal.Text = Format(HasilHitung, "###,##0")
                End If
            ElseIf Focused = "Subtotal" Then
                If lblSubtotal.Text <> "" Then
                    Harga = txtHarga.Text
                    HasilHitung = lblSubtotal.Text
                    Qty = HasilHitung / Harga
                    txtQty.Text = Format(Qty, "###,##0.###")
                End If
            End If

            Call HitungLaba()
        Catch ex As Exception
            Debug.WriteLine(ex.Message)
        End Try
    End Sub

    Private Sub HitungLaba()
        Try
            Dim HargaJual As Double = txtHarga.Text
            Dim HargaAvg As Double = txtHPP.Text
            Dim Laba As Double = HargaJual - HargaAvg
            ' Margin is relative to cost: price 12,000 with cost 10,000 gives 20 %. When either
            ' box cannot be converted, the label is cleared.
            Dim PersenLaba As Double = (Laba / HargaAvg * 100)
            lblPersen.Text = Format(PersenLaba, "###,##0.##") & " %"

        Catch ex As Exception
            lblPersen.Text = ""
            Debug.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns without action when the price is empty or "Infinity", or when the cost box is empty.
    ''' </summary>
    Private Sub txtHarga_TextChanged(sender As Object, e As EventArgs) Handles txtHarga.TextChanged
        If txtHarga.Text = "" Then Exit Sub
        If txtHarga.Text = "Infinity" Then Exit Sub
        If txtHPP.Text = "" Then Exit Sub
        If txtHarga.Text = "" Then Exit Sub

        If Val(txtHPP.Text) = 0 Then
        End If
    End Sub

#End Region

End Class
