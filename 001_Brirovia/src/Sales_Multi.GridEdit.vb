' Handles the sale form's pay, save and cancel menu actions, and re-prices a grid row after one of
' its cells is edited. Editing takes two steps: DGX_CellBeginEdit stores the item code, standard
' price and old quantity in shared fields, then DGX_CellEndEdit calls DGX_Edited, which checks
' quantity, price and stock, writes the row to JualDetailTemp and recalculates the totals.
' Qty_Source, Qty_Lama, PromoIdx and EditMode are form-level state shared by these handlers. When
' My.Settings.PD is on, several steps also write short lines to the serial port SP, opening and
' closing it each time.
Imports System.Data.SqlClient
Partial Public Class Sales_Multi
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub BayarToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BayarToolStripMenuItem.Click
        ' NonBKP is formatted with "###,##0" before being handed to three forms, so they receive
        ' text with thousands separators and no decimals, e.g. 1234567 becomes "1,234,567".
        DP_Small.TotalNonBKP = Format(NonBKP, "###,##0")
        DP_Medium.NonBKP = Format(NonBKP, "###,##0")
        DP_Medium_Small.NonBKP = Format(NonBKP, "###,##0")

        If Payment.IsHandleCreated Then
            Payment.Close()
        End If

        With Payment
            .Show()
            .Focus()
        End With

        If My.Settings.PD Then
            ' Any error while writing to SP is swallowed after the port is closed, so a display
            ' error does not stop the handler.
            Try
                With SP
                    .PortName = My.Settings.Port_Name
                    If Not .IsOpen Then
                        .Open()
                    End If
                    .Write(Chr(12))
                    .WriteLine("" & Space(13) & "TOTAL:" & Chr(13) & "")
                    Dim GrandX As String
                    Dim Lx As Integer
                    GrandX = "" & Format(CDec(txtGrandTotal.Text), "###,##0") & ""
                    ' The total is right-aligned in a 19-column line: "125,000" has 7 characters,
                    ' so Lx is 12 spaces.
                    Lx = 19 - GrandX.Length
                    .WriteLine("" & Space(Lx) & "" & GrandX & "")
                    If .IsOpen Then
                        .Close()
                    End If
                End With
            Catch ex As Exception
                If SP.IsOpen Then SP.Close()
            End Try
        End If
    End Sub

    Private Sub SimpanToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles SimpanToolStripMenuItem.Click
        ' DoEvents lets pending window messages run before the saving queries start.
        System.Windows.Forms.Application.DoEvents()
        ' Jenis_Sales "New" inserts the header and any other value updates it; the stock-location
        ' update further down likewise runs only for new sales.
        If Jenis_Sales = "New" Then
            INS_HEAD()
        Else : UPDATE_HEAD()
        End If

        ' The header is uploaded before INS_DETAIL runs, then JualDetail and CardDetail are
        ' uploaded for the same invoice number taken from txtNoFak.
        Uploader_INS("JualHead", "NoFaktur", txtNoFak.Text, "Insert", "", "")
        INS_DETAIL()

        Uploader_INS("JualDetail", "NoFak", txtNoFak.Text, "Insert", "", "")
        Uploader_INS("CardDetail", "NoFaktur", txtNoFak.Text, "Insert", "", "")

        If Jenis_Sales = "New" Then
            Update_Lokasi_Stock(dtJualDetailTemp, "Jual")
        End If

        If My.Settings.Apotek Then
            UPSERT_JualHeadDokter()
        End If
        ' Clearing EditMode puts the grid back under the begin-edit guard, which refuses edits
        ' unless Editing or EditMode is set.
        EditMode = False
    End Sub

    Private Sub BatalToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BatalToolStripMenuItem.Click
        Msg = MsgBox("Batalkan Penjualan Nomor " & txtNoFak.Text & "..??", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If Msg = MsgBoxResult.Yes Then
            ' Verification is demanded only when the sale is not Editing, Authorizhed is false and
            ' the grid has rows, and either OtorizeOnCancel is on or the sale is Pending; every
            ' other confirmed case cancels straight away.
            If Editing = False And My.Settings.OtorizeOnCancel = True Then
                If Authorizhed = False And Me.DGX.RowCount > 0 Then
                    Req_Many()
                    With Verification
                        .Source = "Sales Cancel All"
                        ' This handler does not call CANCEL_ALL after the Verification dialog
                        ' returns.
                        .ShowDialog()
                    End With
                Else : CANCEL_ALL()
                End If
            ElseIf Editing = False And My.Settings.OtorizeOnCancel = False Then
                If Pending = True Then
                    If Authorizhed = False And Me.DGX.RowCount > 0 Then
                        Req_Many()
                        With Verification
                            .Source = "Sales Cancel All"
                            .ShowDialog()
                        End With
                    Else : CANCEL_ALL()
                    End If
                Else : CANCEL_ALL()
                End If
            Else : CANCEL_ALL()
            End If
        End If
    End Sub

    Sub CANCEL_ALL()
        ' PromoIdx is reset first because the row handlers below add it to the current row index.
        PromoIdx = 0
        System.Windows.Forms.Application.DoEvents()
        DEL_Perpanjang()
        DGX_DEL = "Del_All"
        ' New and Pending sales run the same steps, including DELETE_JualHead; any other sale
        ' keeps its header and only clears its temporary details.
        If Jenis_Sales = "New" Then
            INS_MANY_History()
            Update_Many()
            DEL_JualDetailTemp()
            DELETE_JualHead()
            INS_DGX()
            CLEAR_ALL_TEXT()
            FIRST_LOAD()
        ElseIf Pending = True Then
            INS_MANY_History()
            Update_Many()
            DEL_JualDetailTemp()
            DELETE_JualHead()
            INS_DGX()
            CLEAR_ALL_TEXT()
            FIRST_LOAD()
        Else
            INS_MANY_History()
            Update_Many()
            DEL_JualDetailTemp()
            INS_DGX()
            CLEAR_ALL_TEXT()
            FIRST_LOAD()
            ' Location stock is computed from the saved sales, so only the POS item list is reloaded, and
            ' only when stock is shown or selling on empty stock is not simply allowed.
            If My.Settings.Show_Stock = True Or My.Settings.Sale_Empty_Stock <> "Izinkan" Then
                Refresh_Barang()
            End If
        End If

        Try
            ' The store name in GlobalVariable.Naper is centred in 20 columns: a 9-character name
            ' gives Lw = 11 \ 2 = 5 and Rw = 20 - 9 - 5 = 6; names of 20 or more characters get no
            ' padding.
            Dim Leng, Lw, Rw As Integer
            Leng = GlobalVariable.Naper.Length
            If GlobalVariable.Naper.Length < 20 Then
                Lw = (20 - GlobalVariable.Naper.Length) \ 2
                Rw = 20 - GlobalVariable.Naper.Length - Lw
            Else
                Lw = 0
                Rw = 0
            End If
            With SP
                .PortName = My.Settings.Port_Name
                If .IsOpen = False Then
                    .Open()
                End If
                .Write(Chr(12))
                .WriteLine("" & Space(3) & "SELAMAT DATANG" & Space(3) & Chr(13) & "")
                .WriteLine("" & Space(Lw) & "" & GlobalVariable.Naper & "" & Space(Rw) & "")
                If .IsOpen Then
                    .Close()
                End If
            End With
        Catch ex As Exception
            If SP.IsOpen Then SP.Close()
        End Try
        EditMode = False
    End Sub

    Private Sub DGX_CellBeginEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGX.CellBeginEdit
        ' An empty grid lets the edit start with no checks.
        If Me.DGX.RowCount <= 0 Then

        Else
            If Editing = False And EditMode = False Then
                MsgBox("Tidak Diizinkan", MsgBoxStyle.Critical)
                e.Cancel = True
            End If
            Try
                ' These fields feed DGX_Edited: EditedKode drives CEK_Harga_Standard, and Qty_Lama
                ' is the value restored when a new quantity is refused.
                EditedKode = DGX.Item("KodeBrg", DGX.CurrentRow.Index).Value
                CEK_Harga_Standard()
                Stock_Changed = DGX.Item("Qty", DGX.CurrentRow.Index).Value
                ' Qty_Lama is taken from the cell only when the edit began from a grid click; with
                ' Qty_Source "F3" it keeps the value it already holds.
                If Qty_Source = "DGX" Then
                    Qty_Lama = DGX.Item("Qty", DGX.CurrentRow.Index).Value
                End If

                ' Stock is checked only when Sale_Empty_Stock is "Jangan Izinkan" or "Peringati",
                ' the same two values DGX_Edited reacts to.
                If My.Settings.Sale_Empty_Stock = "Jangan Izinkan" Or My.Settings.Sale_Empty_Stock = "Peringati" Then
                    CEK_Stock(EditedKode, DGX.Item("Lokasi", DGX.CurrentRow.Index).Value)
                End If

            Catch ex As Exception
                ' Any failure while reading the current row, such as there being no current row,
                ' cancels the edit.
                e.Cancel = True
            End Try
        End If
    End Sub

    Private Sub CEK_Harga_Standard()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT Harga FROM Barang WHERE Kode=@Kode"
            ' A Nothing EditedKode is sent as an empty string rather than a null parameter; if no
            ' Barang row matches, H_Standard keeps its earlier value.
            .Parameters.AddWithValue("@Kode", If(EditedKode, ""))
            Reader = .ExecuteReader
        End With
        If Reader.Read Then
            H_Standard = Reader.GetValue(0)
        End If
        ' Reader is a shared field, so it is closed here before another query can reuse it.
        Reader.Close()
    End Sub

    Private Sub DGX_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellClick
        ' Marks the grid as the quantity source, so the next begin-edit records Qty_Lama from the
        ' cell.
        Qty_Source = "DGX"
    End Sub

    Private Sub DGX_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellEndEdit
        ' Zero, Nothing and zero tell DGX_Edited to take the price, unit and conversion from the
        ' row itself.
        DGX_Edited(0, Nothing, 0)
    End Sub

    Sub Qty_Changed()
        If Qty_Source = "F3" Then
            ' Only an F3-driven change copies the shared Qty into the grid, offset by PromoIdx
            ' like every row access in DGX_Edited.
            DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value = Qty
        End If
    End Sub

    ''' <summary>
    ''' Hrg, Satuan2 and Konversi override the row's price, unit and conversion when they are
    ''' non-zero or not Nothing. Every cell is read at CurrentRow.Index + PromoIdx, so PromoIdx must
    ''' point at the row being re-priced.
    ''' </summary>
    Sub DGX_Edited(ByVal Hrg As Double, ByVal Satuan2 As String, ByVal Konversi As Double)
        Dim Harga As Double
        Dim JasaHPP As Double
        ' A zero quantity, including non-numeric text for which Val returns 0, is refused: the old
        ' quantity is put back and the jump to A skips saving, totals, display and LANJUT.
        If Val(DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value) = 0 Then
            MsgBox("Tidak Diizinkan", MsgBoxStyle.Critical)
            DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value = Qty_Lama
            GoTo A
        End If

        KP = DGX.Item("Promo_X", DGX.CurrentRow.Index + PromoIdx).Value
        QP = DGX.Item("QP", DGX.CurrentRow.Index + PromoIdx).Value

        ' With Sales_Under_HPP off, the price may not go below HPP: with Hrg 9000 and HPP 10000,
        ' the Harga cell becomes 10000 and Hrg is raised to 10000, so the later H = Hrg also uses
        ' that floor.
        If My.Settings.Sales_Under_HPP = False Then
            If Hrg = 0 Then
                Harga = Convert.ToDecimal(DGX.Item("Harga", DGX.CurrentRow.Index + PromoIdx).Value)
            Else : Harga = Hrg
            End If

            JasaHPP = Convert.ToDecimal(DGX.Item("HPP", DGX.CurrentRow.Index + PromoIdx).Value)
            If Harga < JasaHPP Then
                MsgBox("Harga Jual Minimum yang diizinkan adalah " & Format(CDec(DGX.Item("HPP", DGX.CurrentRow.Index + PromoIdx).Value), "###,##0") & "", MsgBoxStyle.Critical)
                DGX.Item("Harga", DGX.CurrentRow.Index + PromoIdx).Value = DGX.Item("HPP", DGX.CurrentRow.Index + PromoIdx).Value
                If Hrg <> 0 Then Hrg = JasaHPP
            End If
        End If

        Qty = DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value


        ' Adding Qty_Lama back lets the row keep its old quantity plus Stock: with Stock 3 and
        ' Qty_Lama 2, a new Qty of 6 exceeds 5 and triggers the check.
        If Qty > Stock + Qty_Lama Then
            ' "Jangan Izinkan" always restores the old quantity, "Peringati" asks and restores
            ' only on No, and any other value goes on with the sale.
            If My.Settings.Sale_Empty_Stock = "Jangan Izinkan" Then
                MsgBox("Stock Tidak Mencukupi. Jumlah Stock " & DGX.Item("NamaBrg", DGX.CurrentRow.Index + PromoIdx).Value & " di " & DGX.Item("Lokasi", DGX.CurrentRow.Index + PromoIdx).Value & " Hanya " & Stock + Qty_Lama & "", MsgBoxStyle.Critical)
                DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value = Qty_Lama
                Exit Sub
            ElseIf My.Settings.Sale_Empty_Stock = "Peringati" Then
                Msg = MsgBox("Stock Tidak Mencukupi. Jumlah Stock " & DGX.Item("NamaBrg", DGX.CurrentRow.Index + PromoIdx).Value & " di " & DGX.Item("Lokasi", DGX.CurrentRow.Index + PromoIdx).Value & " Hanya " & Stock + Qty_Lama & " Lanjutkan Penjualan?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                If Msg = MsgBoxResult.No Then
                    DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value = Qty_Lama
                    Exit Sub
                End If
            End If
        End If

        ' A changed quantity under the "Standard" price list with no passed price calls
        ' CEK_SATUAN_GROSIR, and H then holds whatever that call leaves; otherwise H is the passed
        ' price or the cell's current price.
        If Qty_Lama <> Qty And cboHarga.Text = "Standard" Then
            If Hrg = 0 Then
                CEK_SATUAN_GROSIR()
            Else : H = Hrg
            End If
        ElseIf Hrg = 0 Then
            H = DGX.Item("Harga", DGX.CurrentRow.Index + PromoIdx).Value
        Else : H = Hrg
        End If

        DGX.Item("Harga", DGX.CurrentRow.Index + PromoIdx).Value = H

        cmdJualDetailTemp = New SqlCommand
        With cmdJualDetailTemp
            .Connection = CONN.Open
            .Parameters.Clear()
            ' Line amounts are unit values multiplied by Qty: Harga 5000, Discount 500 and Qty 3
            ' give Subtotal 15000 and SubDiscount 1500.
            .Parameters.AddWithValue("@NoFak", DGX.Item("NoFak", DGX.CurrentRow.Index + PromoIdx).Value)
            .Parameters.AddWithValue("@Idx", DGX.Item("Idx", DGX.CurrentRow.Index + PromoIdx).Value)
            .Parameters.AddWithValue("@Harga", Convert.ToDecimal(DGX.Item("Harga", DGX.CurrentRow.Index + PromoIdx).Value))
            .Parameters.AddWithValue("@Discount", Convert.ToDecimal(DGX.Item("Discount", DGX.CurrentRow.Index + PromoIdx).Value))
            .Parameters.AddWithValue("@Qty", Convert.ToDecimal(DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value))
            .Parameters.AddWithValue("@SubHPP", Convert.ToDecimal(DGX.Item("HPP", DGX.CurrentRow.Index + PromoIdx).Value * DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value))
            .Parameters.AddWithValue("@Subtotal", Convert.ToDecimal(DGX.Item("Harga", DGX.CurrentRow.Index + PromoIdx).Value * DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value))
            .Parameters.AddWithValue("@SubDiscount", Convert.ToDecimal(DGX.Item("Discount", DGX.CurrentRow.Index + PromoIdx).Value * DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value))
            .Parameters.AddWithValue("@Lokasi", DGX.Item("Lokasi", DGX.CurrentRow.Index + PromoIdx).Value)
            ' Nothing for Satuan2, or zero for Konversi, keeps the row's own Satuan and Konversi.
            If Satuan2 = Nothing Then
                .Parameters.AddWithValue("@Satuan2", DGX.Item("Satuan", DGX.CurrentRow.Index + PromoIdx).Value)
            Else : .Parameters.AddWithValue("@Satuan2", Satuan2)
            End If
            If Konversi = 0 Then
                .Parameters.AddWithValue("@Konversi", DGX.Item("Konversi", DGX.CurrentRow.Index + PromoIdx).Value)
            Else : .Parameters.AddWithValue("@Konversi", Konversi)
            End If
            .CommandText = "UPDATE JualDetailTemp SET Harga=@Harga,Discount=@Discount,Qty=@Qty,SubHPP=@SubHPP,Subtotal=@Subtotal,SubDiscount=@SubDiscount,Lokasi=@Lokasi,Satuan2=@Satuan2,Konversi=@Konversi WHERE NoFak=@NoFak AND Idx=@Idx"
            .ExecuteNonQuery()
        End With

        ' After the row is saved, INS_DGX and Update_Edited run, promo rules are rechecked only
        ' when Promo_X is not "0", and the totals are recalculated, with SUM_BRG and SUM_JASA only
        ' when Usaha_Jasa is set.
        INS_DGX()
        Update_Edited()

        If KP <> "0" Then
            CEK_Promo()
        End If

        SUM_DB()

        If My.Settings.Usaha_Jasa = True Then
            SUM_BRG()
            SUM_JASA()
        End If

        SUM_NonBKP()

        If My.Settings.Point_Enabled = True Then
            SUM_Non_Pointed()
        End If

        With DGX
            ' The grid's SubTotal and SubDiscount are set from the same products sent to the
            ' database, so the display line below uses the new values.
            .Item("SubTotal", DGX.CurrentRow.Index + PromoIdx).Value = DGX.Item("Harga", DGX.CurrentRow.Index + PromoIdx).Value * DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value
            .Item("SubDiscount", DGX.CurrentRow.Index + PromoIdx).Value = DGX.Item("Discount", DGX.CurrentRow.Index + PromoIdx).Value * DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value
        End With

        If My.Settings.PD = True Then
            Dim DGXNya, Subtotalnya, Grandtotalnya As String
            Dim Lx1 As Integer
            Dim lx2 As Integer
            Dim Ty, Mx As Integer
            DGXNya = DGX.Item("NamaBrg", DGX.CurrentRow.Index + PromoIdx).Value
            ' The displayed amount is the row's subtotal minus its discount.
            Subtotalnya = "" & Format(CDec(DGX.Item("SubTotal", DGX.CurrentRow.Index + PromoIdx).Value - DGX.Item("SubDiscount", DGX.CurrentRow.Index + PromoIdx).Value), "###,##0") & ""
            Grandtotalnya = "" & "T:" & Format(CDec(txtGrandTotal.Text), "###,##0") & ""
            Ty = Grandtotalnya.Length
            Try
                With SP
                    .PortName = My.Settings.Port_Name
                    If .IsOpen = False Then
                        .Open()
                    End If
                    .Write(Chr(12))
                    ' Item names longer than 19 characters are cut to their first 19 characters
                    ' for the first display line.
                    If DGXNya.Length <= 19 Then
                        .WriteLine("" & DGXNya & "" & Chr(13) & "")
                    Else
                        Lx2 = DGXNya.Length
                        .WriteLine("" & DGXNya.Remove(19, Lx2 - 19) & "" & Chr(13) & "")
                    End If
                    ' When both amounts fit in 19 columns they share one line with a gap between
                    ' them, so "15,000" and "T:45,000" leave Mx = 5 spaces; otherwise only the
                    ' grand total is shown, right-aligned.
                    If Grandtotalnya.Length + Subtotalnya.Length <= 19 Then
                        Mx = 19 - Grandtotalnya.Length - Subtotalnya.Length
                        .WriteLine("" & Subtotalnya & "" & Space(Mx) & "" & Grandtotalnya & "" & Chr(13) & "")
                    Else
                        lx1 = 19 - Grandtotalnya.Length
                        .WriteLine("" & Space(lx1) & "" & Grandtotalnya & "" & Chr(13) & "")
                    End If
                    If .IsOpen Then
                        .Close()
                    End If
                End With
            Catch ex As Exception
                If SP.IsOpen Then SP.Close()
            End Try
        End If

        LANJUT()
        ' Qty_Source is reset to "DGX" so the next grid edit records its own old quantity.
        Qty_Source = "DGX"
A:
    End Sub
End Class
