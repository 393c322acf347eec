' Validates and applies an edit to one sales line in the DGX grid, then saves it to the
' JualDetailTemp table and refreshes the totals that depend on it. DGX_Edited rejects a zero
' quantity, can hold the price at or above cost, and checks stock against the previous quantity.
' It then settles the price, writes the row with a parameterised UPDATE, and calls the grid, promo
' and summary routines. Optionally it shows the line on a serial pole display, and finally it
' updates labour costs. Every cell is read at CurrentRow.Index + PromoIdx, so that offset must
' already point at the edited row. Qty_Lama must hold the quantity from before the edit.
Imports System.Data.SqlClient

Partial Public Class Sales
    Inherits DevComponents.DotNetBar.Office2007Form

    Public Sub DGX_Edited(ByVal Hrg As Double, ByVal Satuan2 As String, ByVal Konversi As Double)

        ' A quantity of zero is refused: the cell goes back to Qty_Lama and nothing is saved.
        If Val(DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value) = 0 Then
            MsgBox("Tidak Diizinkan", vbCritical)
            DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value = Qty_Lama
            Exit Sub
        End If

        ' The promo code and promo quantity are captured now, before the later routines run; KP
        ' later decides whether CEK_Promo runs.
        KP = DGX.Item("Promo_X", DGX.CurrentRow.Index + PromoIdx).Value : QP = DGX.Item("QP", DGX.CurrentRow.Index + PromoIdx).Value

        ' When selling below cost is not allowed, the effective price is Hrg if one was passed, or
        ' else the grid's Harga. If that price is under HPP, the grid cell is reset to HPP, and a
        ' passed-in Hrg is also raised to HPP.
        If My.Settings.Sales_Under_HPP = False Then
            Dim HJ, HP As Double
            If Hrg = 0 Then HJ = Convert.ToDecimal(DGX.Item("Harga", DGX.CurrentRow.Index + PromoIdx).Value) Else HJ = Hrg
            HP = Convert.ToDecimal(DGX.Item("HPP", DGX.CurrentRow.Index + PromoIdx).Value)
            If HJ < HP Then MsgBox("Harga Jual Minimum yang diizinkan adalah " & Format(CDec(DGX.Item("HPP", DGX.CurrentRow.Index + PromoIdx).Value), "###,##0") & "", vbCritical) : DGX.Item("Harga", DGX.CurrentRow.Index + PromoIdx).Value = DGX.Item("HPP", DGX.CurrentRow.Index + PromoIdx).Value
            If HJ < HP AndAlso Hrg <> 0 Then Hrg = HP
        End If

        Qty = DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value

        ' The old quantity is added back because it is already counted against stock. For example,
        ' with Stock 5 and Qty_Lama 3, a new Qty of 10 exceeds 8 and triggers the setting's block
        ' or warning.
        If Qty > Stock + Qty_Lama Then
            If My.Settings.Sale_Empty_Stock = "Jangan Izinkan" Then
                MsgBox("Stock Tidak Mencukupi. Jumlah Stock " & DGX.Item("NamaBrg", DGX.CurrentRow.Index + PromoIdx).Value & " di " & DGX.Item("Lokasi", DGX.CurrentRow.Index + PromoIdx).Value & " Hanya " & Stock + Qty_Lama & "", vbCritical)
                DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value = Qty_Lama : Exit Sub
            ElseIf My.Settings.Sale_Empty_Stock = "Peringati" Then
                Msg = MsgBox("Stock Tidak Mencukupi. Jumlah Stock " & DGX.Item("NamaBrg", DGX.CurrentRow.Index + PromoIdx).Value & " di " & DGX.Item("Lokasi", DGX.CurrentRow.Index + PromoIdx).Value & " Hanya " & Stock + Qty_Lama & " Lanjutkan Penjualan?", vbQuestion + vbYesNo)
                If Msg = vbNo Then DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value = Qty_Lama : Exit Sub
            End If
        End If
        ' The Standard price path runs only when the quantity actually changed and no explicit
        ' price was passed. Otherwise the price stays as the grid's Harga or the passed Hrg.
        ' Either way, H is written back to the cell.
        If Qty_Lama <> Qty And cboHarga.Text = "Standard" Then
            If Hrg = 0 Then CEK_HARGA(DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value) Else H = Hrg
        Else
            If Hrg = 0 Then H = DGX.Item("Harga", DGX.CurrentRow.Index + PromoIdx).Value Else H = Hrg
        End If
        DGX.Item("Harga", DGX.CurrentRow.Index + PromoIdx).Value = H

        ' Each subtotal is computed as unit value × Qty from the corrected grid cells. The row is
        ' matched on NoFak and Idx.
        cmdJualDetailTemp = New SqlClient.SqlCommand
        With cmdJualDetailTemp
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFak", DGX.Item("NoFak", DGX.CurrentRow.Index + PromoIdx).Value)
            .Parameters.AddWithValue("@Idx", DGX.Item("Idx", DGX.CurrentRow.Index + PromoIdx).Value)
            .Parameters.AddWithValue("@Harga", Convert.ToDecimal(DGX.Item("Harga", DGX.CurrentRow.Index + PromoIdx).Value))
            .Parameters.AddWithValue("@Discount", Convert.ToDecimal(DGX.Item("Discount", DGX.CurrentRow.Index + PromoIdx).Value))
            .Parameters.AddWithValue("@Qty", Convert.ToDecimal(DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value))
            .Parameters.AddWithValue("@SubHPP", Convert.ToDecimal(DGX.Item("HPP", DGX.CurrentRow.Index + PromoIdx).Value * DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value))
            .Parameters.AddWithValue("@Subtotal", Convert.ToDecimal(DGX.Item("Harga", DGX.CurrentRow.Index + PromoIdx).Value * DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value))
            .Parameters.AddWithValue("@SubDiscount", Convert.ToDecimal(DGX.Item("Discount", DGX.CurrentRow.Index + PromoIdx).Value * DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value))
            .Parameters.AddWithValue("@Lokasi", DGX.Item("Lokasi", DGX.CurrentRow.Index + PromoIdx).Value)
            ' A Satuan2 of Nothing falls back to the row's Satuan. For a Double, Nothing equals 0,
            ' so Konversi = 0 uses the row's Konversi.
            If Satuan2 = Nothing Then .Parameters.AddWithValue("@Satuan2", DGX.Item("Satuan", DGX.CurrentRow.Index + PromoIdx).Value) Else .Parameters.AddWithValue("@Satuan2", Satuan2)
            If Konversi = Nothing Then .Parameters.AddWithValue("@Konversi", DGX.Item("Konversi", DGX.CurrentRow.Index + PromoIdx).Value) Else .Parameters.AddWithValue("@Konversi", Konversi)
            .CommandText = "UPDATE JualDetailTemp SET Harga=@Harga,Discount=@Discount,Qty=@Qty,SubHPP=@SubHPP,Subtotal=@Subtotal,SubDiscount=@SubDiscount,Lokasi=@Lokasi,Satuan2=@Satuan2,Konversi=@Konversi WHERE NoFak=@NoFak AND Idx=@Idx"
            SQL_Safe.ExecuteNonQuerySafe(cmdJualDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        End With
        INS_DGX()
        Update_Edited()

        If Not KP = "0" Then CEK_Promo()

        SUM_DB()
        If My.Settings.Usaha_Jasa = True Then SUM_BRG() : SUM_JASA()
        SUM_NonBKP()
        If My.Settings.Point_Enabled = True Then SUM_Non_Pointed()

        ' The grid's SubTotal and SubDiscount are recomputed from the final Harga, Discount and
        ' Qty so they match what was saved.
        DGX.Item("SubTotal", DGX.CurrentRow.Index + PromoIdx).Value = DGX.Item("Harga", DGX.CurrentRow.Index + PromoIdx).Value * DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value
        DGX.Item("SubDiscount", DGX.CurrentRow.Index + PromoIdx).Value = DGX.Item("Discount", DGX.CurrentRow.Index + PromoIdx).Value * DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value

        If My.Settings.PD = True Then
            Dim Barang As String = DGX.Item("NamaBrg", DGX.CurrentRow.Index + PromoIdx).Value
            ' The right-hand text is the line's net amount, SubTotal minus SubDiscount, formatted
            ' without decimals.
            Dim G As String = Format(CDec(DGX.Item("SubTotal", DGX.CurrentRow.Index + PromoIdx).Value - DGX.Item("SubDiscount", DGX.CurrentRow.Index + PromoIdx).Value), "###,##0")
            If G Is Nothing Then G = ""
            If G Is Nothing Then G = ""
            Dim Right_Text As String = G
            Dim Left_Text As String = "T:" & Format(CDec(txtGrandTotal.Text), "###,##0") & ""
            Dim HL As Int32 = Left_Text.Length

            Try
                With SP
                    .PortName = My.Settings.Port_Name
                    If Not .IsOpen Then .Open()
                    .Write(Chr(12))
                    ' The display line is 19 characters wide, so longer item names are cut to
                    ' their first 19 characters.
                    If Not Barang.Length > 19 Then .WriteLine(Barang & vbCr) Else Dim HapusTeks As Integer = Barang.Length : .WriteLine(Barang.Remove(19, HapusTeks - 19) & vbCr)

                    ' The net amount and the grand total share one 19-character line. For example,
                    ' "25,000" (6) and "T:125,000" (9) total 15, which leaves 4 spaces between
                    ' them. If the two don't fit, only the right-aligned grand total is sent.
                    If Not Left_Text.Length + Right_Text.Length > 19 Then
                        Dim SpaceSL As Integer = 19 - Left_Text.Length - Right_Text.Length
                        .WriteLine(Right_Text & Space(SpaceSL) & Left_Text & vbCr)
                    Else
                        Dim SpaceSL As Integer = 19 - Left_Text.Length
                        .WriteLine(Space(SpaceSL) & Left_Text & vbCr)
                    End If

                    If .IsOpen = True Then .Close()
                End With
            Catch ex As Exception
                ' Any port error is absorbed after closing the port, so display failure does not
                ' stop the edit.
                If SP.IsOpen Then SP.Close()
            End Try
        End If

        Try
            Dim NoFak As String = Convert.ToString(DGX.Item("NoFak", DGX.CurrentRow.Index + PromoIdx).Value)
            Dim Idx As Integer = Convert.ToInt32(DGX.Item("Idx", DGX.CurrentRow.Index + PromoIdx).Value)
            Dim NewQty As Decimal = Convert.ToDecimal(DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value)

            ' The labour-cost update receives both the old and the new quantity for this NoFak/Idx
            ' row. Its errors go to Fungsi.HandleError instead of aborting.
            Sales_Ongkos_Kerja_Helper.UpdateOngkosAfterEdit(NoFak, Idx, CDec(Qty_Lama), NewQty)
        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

        LANJUT()
        ' The quantity source is marked as the grid after LANJUT runs.
        Qty_Source = "DGX"

    End Sub
End Class
