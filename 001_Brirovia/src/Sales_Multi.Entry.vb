' Handles item entry on a multi-line sales form. Qty_Entered checks price and stock against the
' settings, then either waits for a typed price or calls Harga_Entered. Harga_Entered enforces the
' minimum price and goes through Disc_Entered and Disc_Entered_2. Those save the line to
' JualDetailTemp, adjust stock, refresh the grid and totals, and can write the line to a serial
' port. The SUM_ methods total the invoice in txtNoFak into text boxes or fields, sharing the
' form-level Reader and closing CONN afterwards. CEK_Promo adds free promo items back through
' CEK_BARANG_PROMO.
Imports System.Data.SqlClient

Partial Public Class Sales_Multi
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Acts only when the grid's current row holds the Perpanjang_Member code. It sets the
    ''' customer's Point.Expired to today, resets the customer code to "000" and reloads the
    ''' customer through CEK_Customer.
    ''' </summary>
    Sub DEL_Perpanjang_One()
        If DGX.Item("KodeBrg", DGX.CurrentRow.Index).Value = Perpanjang_Member Then
            Dim CMD As New SqlCommand
            With CMD
                Try
                    .Connection = CONN.Open
                    .Parameters.AddWithValue("@Kode", txtKode_C.Text)
                    .Parameters.AddWithValue("@Expired", Date.Today.Date)
                    .CommandText = "UPDATE Point SET Expired=@Expired WHERE Kode=@Kode"
                    .ExecuteNonQuery()
                    MsgBox("Perpanjangan Member Dihapus, Member Tidak Berlaku", MsgBoxStyle.Information)
                    txtKode_C.Text = "000"
                    CEK_Customer()
                Catch ex As Exception
                    MsgBox(Reflection.MethodBase.GetCurrentMethod().Name + " " + ex.Message, MsgBoxStyle.Critical)
                End Try
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unlike DEL_Perpanjang_One, this scans every grid row and shows no confirmation. Each
    ''' matching row repeats the same UPDATE for the same txtKode_C, so several matches give the
    ''' same result as one.
    ''' </summary>
    Sub DEL_Perpanjang()
        For I = 0 To DGX.RowCount - 1
            If DGX.Rows(I).Cells("KodeBrg").Value = Perpanjang_Member Then
                Dim CMD As New SqlCommand
                With CMD
                    Try
                        .Connection = CONN.Open
                        .Parameters.AddWithValue("@Kode", txtKode_C.Text)
                        .Parameters.AddWithValue("@Expired", Date.Today.Date)
                        .CommandText = "UPDATE Point SET Expired=@Expired WHERE Kode=@Kode"
                        .ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(Reflection.MethodBase.GetCurrentMethod().Name + " " + ex.Message, MsgBoxStyle.Critical)
                    End Try
                End With
            End If
        Next
    End Sub

    ''' <summary>
    ''' Deletes every saved detail row of the current invoice. The connection opens outside the Try,
    ''' so a failure to open reaches the caller instead of the message box.
    ''' </summary>
    Sub DEL_JualDetail()
        cmdJualDetail = New SqlCommand
        With cmdJualDetail
            .Connection = CONN.Open
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .CommandText = "DELETE FROM JualDetail WHERE NoFak=@NoFak"
            Try
                .ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(Reflection.MethodBase.GetCurrentMethod().Name + " " + ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Shows the net total (Subtotal minus SubDiscount) of lines whose Jenis is not the Jasa
    ''' setting. For example, sums of 150,000 and 10,000 show "140,000". If the read or conversion
    ''' fails, the Catch shows "0".
    ''' </summary>
    Sub SUM_BRG()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@Jasa", My.Settings.Jasa)
            .CommandText = "SELECT SUM(Subtotal),SUM(SubDiscount) FROM JualDetailTemp WHERE NoFak=@NoFak And Jenis<>@Jasa"
        End With
        Try
            Reader = CMD.ExecuteReader
            ' An aggregate with no GROUP BY returns exactly one row, so this body runs once.
            Do While Reader.Read
                txtTotalBrg.Text = Format(CDec(Reader.GetValue(0) - Reader.GetValue(1)), "###,##0")
            Loop
        Catch ex As Exception
            txtTotalBrg.Text = Format(0D, "###,##0")
        Finally
            ' Reader is a form-level field used by every reader in this class. Closing it here
            ' frees the connection for the next ExecuteReader.
            If Reader IsNot Nothing Then Reader.Close()
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Counterpart of SUM_BRG for lines whose Jenis equals the Jasa setting. The two split the
    ''' invoice into goods and service totals.
    ''' </summary>
    Sub SUM_JASA()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@Jasa", My.Settings.Jasa)
            .CommandText = "SELECT SUM(Subtotal),SUM(SubDiscount) FROM JualDetailTemp WHERE NoFak=@NoFak And Jenis=@Jasa"
        End With
        Try
            Reader = CMD.ExecuteReader
            Do While Reader.Read
                txtTotalJasa.Text = Format(CDec(Reader.GetValue(0) - Reader.GetValue(1)), "###,##0")
            Loop
        Catch ex As Exception
            txtTotalJasa.Text = Format(0D, "###,##0")
        Finally
            If Reader IsNot Nothing Then Reader.Close()
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Stores in NonBKP the net total of lines with BKP false. It keeps the raw number instead of
    ''' formatting it into a text box, and falls back to 0 on any failure.
    ''' </summary>
    Sub SUM_NonBKP()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@BKP", False)
            .CommandText = "SELECT SUM(Subtotal),SUM(SubDiscount) FROM JualDetailTemp WHERE NoFak=@NoFak And BKP=@BKP"
        End With
        Try
            Reader = CMD.ExecuteReader
            Do While Reader.Read
                NonBKP = Reader.GetValue(0) - Reader.GetValue(1)
            Loop
        Catch ex As Exception
            NonBKP = 0
        Finally
            If Reader IsNot Nothing Then Reader.Close()
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Stores in Non_Point the net total of lines where Point_Enabled is false. The Else branch and
    ''' the Catch both leave 0.
    ''' </summary>
    Sub SUM_Non_Pointed()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@Point_Enabled", False)
            .CommandText = "SELECT SUM(Subtotal),SUM(SubDiscount) FROM JualDetailTemp WHERE NoFak=@NoFak And Point_Enabled=@Point_Enabled"
        End With
        Try
            Reader = CMD.ExecuteReader
            If Reader.Read Then
                Non_Point = Reader.GetValue(0) - Reader.GetValue(1)
            Else
                Non_Point = 0
            End If
        Catch ex As Exception
            Non_Point = 0
        Finally
            If Reader IsNot Nothing Then Reader.Close()
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Only the "Standard" price tier re-reads the price. The stock check runs only when
    ''' Sale_Empty_Stock is "Peringati" or "Jangan Izinkan" and the item is Stocked. Otherwise
    ''' control goes straight to the price-routing branches below.
    ''' </summary>
    Sub Qty_Entered()
        If cboHarga.Text = "Standard" Then CEK_HARGA()
        If My.Settings.Sale_Empty_Stock = "Peringati" Or My.Settings.Sale_Empty_Stock = "Jangan Izinkan" Then
            If Stocked Then
                If My.Settings.MultiLocation Then
                    CEK_Stock(txtKodeBarang.Text, cboLocation.Text)
                Else
                    CEK_Stock(txtKodeBarang.Text, My.Settings.Location)
                End If
                Dim tempQty As Double
                Try
                    ' Text that can't convert counts as 0, which never exceeds a positive stock,
                    ' so it passes the check.
                    tempQty = txtQty.Text
                Catch ex As Exception
                    tempQty = 0
                End Try

                ' Example: Stock 5 and quantity 8 under "Jangan Izinkan" shows the message, resets
                ' the quantity to 5 and leaves focus on it. With a stock of 0 or less the quantity
                ' is cleared and focus returns to the item code.
                If tempQty > Stock Then
                    If My.Settings.Sale_Empty_Stock = "Jangan Izinkan" Then
                        MsgBox("Stock Tidak Mencukupi. Jumlah Stock " + txtNamaBarang.Text + " di " + cboLocation.Text + " Hanya " & Stock & "", 16)
                        txtQty.Text = Stock
                        If txtQty.Text = 0 Then
                            txtQty.Text = ""
                            txtKodeBarang.Select()
                        ElseIf txtQty.Text < 0 Then
                            txtQty.Text = ""
                            txtKodeBarang.Select()
                        Else
                            txtQty.Select()
                        End If
                    Else
                        ' Style 20 is Yes/No (4) plus Critical (16), and a result of 7 means No.
                        ' No caps the quantity as in the branch above, while Yes continues to
                        ' price entry despite the shortage.
                        Msg = MsgBox("Stock Tidak Mencukupi. Jumlah Stock " + txtNamaBarang.Text + " di " + cboLocation.Text + " Hanya " & Stock & " Lanjutkan Penjualan?", 20)
                        If Msg = 7 Then
                            txtQty.Text = Stock
                            If txtQty.Text = 0 Then
                                txtQty.Text = ""
                                txtKodeBarang.Select()
                            ElseIf txtQty.Text < 0 Then
                                txtQty.Text = ""
                                txtKodeBarang.Select()
                            Else
                                txtQty.Select()
                            End If
                        Else
                            ' Service items (Jasa) and manual pricing let the user type the price.
                            ' With Auto_Price the current price is accepted through Harga_Entered,
                            ' except for "Grosir Special" when Auto_Grosir is on.
                            If Jasa Then
                                txtHarga.Enabled = True
                                txtHarga.Select()
                            Else
                                If My.Settings.Auto_Price = True Then
                                    If (cboHarga.Text = "Grosir Special" And My.Settings.Auto_Grosir) Then
                                        txtHarga.Enabled = True
                                        txtHarga.Select()
                                    Else
                                        Harga_Entered()
                                    End If

                                Else
                                    txtHarga.Enabled = True
                                    txtHarga.Select()
                                End If
                            End If
                        End If
                    End If

                Else
                    ' This sufficient-stock path has no Jasa test, unlike the other two routing
                    ' blocks.
                    If My.Settings.Auto_Price = True Then
                        If (cboHarga.Text = "Grosir Special" And My.Settings.Auto_Grosir) Then
                            txtHarga.Enabled = True
                            txtHarga.Select()
                        Else
                            Harga_Entered()
                        End If
                    Else
                        txtHarga.Enabled = True
                        txtHarga.Select()
                    End If
                End If
            Else
                If Jasa Then
                    txtHarga.Enabled = True
                    txtHarga.Select()
                Else
                    If My.Settings.Auto_Price = True Then
                        If (cboHarga.Text = "Grosir Special" And My.Settings.Auto_Grosir) Then
                            txtHarga.Enabled = True
                            txtHarga.Select()
                        Else
                            ' Only this branch disables the price box before accepting the price
                            ' automatically.
                            txtHarga.Enabled = False
                            Harga_Entered()
                        End If
                    Else
                        txtHarga.Enabled = True
                        txtHarga.Select()
                    End If
                End If
            End If
        Else
            If Jasa Then
                txtHarga.Enabled = True
                txtHarga.Select()
            Else
                If My.Settings.Auto_Price = True Then
                    If (cboHarga.Text = "Grosir Special" And My.Settings.Auto_Grosir) Then
                        txtHarga.Enabled = True
                        txtHarga.Select()
                    Else
                        Harga_Entered()
                    End If
                Else
                    txtHarga.Enabled = True
                    txtHarga.Select()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' When selling below HPP is off and the item isn't a promo item, the price is compared with
    ''' HPP rounded to whole units. For example, HPP 12,345.60 becomes "12,346", so a price of
    ''' 12,345 is refused and the line isn't saved.
    ''' </summary>
    Sub Harga_Entered()
        Try
            If My.Settings.Sales_Under_HPP = False Then
                If Source_CEK_Barang <> "Promo" Then
                    Dim Temp_HPP As String = Format(CDec(txtHPP.Text), "###,##0")
                    If CDbl(txtHarga.Text) < CDbl(Temp_HPP) Then
                        MsgBox("Harga Jual Minimum yang diizinkan adalah " + txtHPP.Text + "", 16)
                        Exit Sub
                    Else
                        If My.Settings.Auto_Price = True Then
                            txtKodeBarang.Select()
                        Else
                            txtHarga.Select()
                        End If
                    End If
                End If
            End If

            ' With chkDisc checked, both discount steps run at once and the line is saved.
            ' Otherwise focus moves to the discount box for manual entry. Any exception ends the
            ' method silently.
            If My.Settings.Update_Harga = True Then Update_Harga()
            If chkDisc.CheckState = CheckState.Checked Then
                txtHarga.Text = Format(CDec(txtHarga.Text), "###,##0")
                Disc_Entered()
                Disc_Entered_2()
            Else
                txtDisc.Select()
            End If


        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Runs HITUNG, then resets the second discount to 0 and moves focus to it.
    ''' </summary>
    Sub Disc_Entered()
        HITUNG()
        txtDisc2.Text = 0
        txtDisc2.Select()
    End Sub

    ''' <summary>
    ''' After CEK_TEMP, Adding picks between updating an existing temporary line and inserting a new
    ''' one. The grid, totals and text boxes are then refreshed in that order.
    ''' </summary>
    Sub Disc_Entered_2()
        HITUNG2()
        Dim TempNamaBarang As String = txtNamaBarang.Text
        ' Name and Subtotal2 are captured here because CLEAR_TEXT below wipes the form before the
        ' serial output is written.
        Dim TempGrandTotal As String = "" + Format(CDec(Subtotal2), "###,##0") + ""
        CEK_TEMP()
        If Adding = True Then
            UPDATE_DETAIL_TEMP()
        ElseIf Adding = False Then
            INSERT_DETAIL_TEMP()
        End If
        If Stocked Then
            Kode_Stock = txtKodeBarang.Text
            ' Example: Stock 10 and quantity 3 give Stock_New 7, which Update_Stock receives
            ' through the Kode_Stock and Stock_New fields.
            Stock_New = Stock - txtQty.Text
            Update_Stock()
        End If
        INS_DGX()
        SUM_DB()
        If My.Settings.Usaha_Jasa Then
            SUM_BRG()
            SUM_JASA()
        End If
        SUM_NonBKP()
        If My.Settings.Point_Enabled Then
            SUM_Non_Pointed()
        End If
        FORMAT_DGX()
        CLEAR_TEXT()
        txtDisc.Text = 0
        BayarToolStripMenuItem.Enabled = True
        PendingTransaksiToolStripMenuItem.Enabled = True
        If Auto_Qty Then
            chkQty.CheckState = CheckState.Checked
        End If
        ' Sends a form feed, then lines of at most 19 characters ended by CR. The name is cut to
        ' its first 19 characters. Example: "15,000" (6) and "T:45,000" (8) are joined with 5
        ' spaces. If they don't fit, only the right-aligned "T:" part is sent. Errors just close
        ' the port.
        If My.Settings.PD Then
            Dim TempTotHarga As String = "T:" + Format(CDec(txtGrandTotal.Text), "###,##0") + ""
            Dim TotHargaLen As Integer = TempTotHarga.Length
            Try
                With SP
                    .PortName = My.Settings.Port_Name
                    If Not .IsOpen Then .Open()
                    .Write(Chr(12))
                    If TempNamaBarang.Length <= 19 Then
                        .WriteLine("" + TempNamaBarang + Chr(13))
                    Else
                        Dim NBL As Integer = TempNamaBarang.Length
                        .WriteLine("" + TempNamaBarang.Remove(19, NBL - 19) + Chr(13))
                    End If
                    If TotHargaLen + TempGrandTotal.Length <= 19 Then
                        Dim SpaceCount As Integer = 19 - TotHargaLen - TempGrandTotal.Length
                        .WriteLine("" + TempGrandTotal + "" + Space(SpaceCount) + "" + TempTotHarga + Chr(13))
                    Else
                        Dim NBL As Integer = 19 - TotHargaLen
                        .WriteLine("" + Space(NBL) + "" + TempTotHarga + Chr(13))
                    End If
                    If .IsOpen Then .Close()
                End With
            Catch ex As Exception
                If SP.IsOpen Then SP.Close()
            End Try
        End If
        ' Items added by CEK_Promo carry Source_CEK_Barang "Promo" and skip this, so free items
        ' don't trigger promos again. KP = "0" = False reads as "KP is not '0'", and the promo
        ' also needs Qty of at least QP.
        If Not Source_CEK_Barang = "Promo" Then
            If KP = "0" = False And Qty >= QP Then
                CEK_Promo()
            Else
                PromoIdx = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Inserts or updates the one JualHead_Dokter row for this invoice. The INSERT lists no
    ''' columns, so it depends on the table's column order being NoFaktur, Dokter, NamaDokter.
    ''' </summary>
    Sub UPSERT_JualHeadDokter()
        Try
            Dim CMD As New SqlCommand
            With CMD
                .Connection = CONN.Open
                .Parameters.Clear()
                .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)
                .Parameters.AddWithValue("@Dokter", txtKodeDokter.Text)
                .Parameters.AddWithValue("@NamaDokter", txtNamaDokter.Text)
                .CommandText = "IF EXISTS (SELECT * FROM JualHead_Dokter WHERE NoFaktur=@NoFaktur) BEGIN UPDATE JualHead_Dokter SET Dokter=@Dokter,NamaDokter=@NamaDokter WHERE NoFaktur=@NoFaktur End Else INSERT INTO JualHead_Dokter VALUES(@NoFaktur,@Dokter,@NamaDokter)"
                .ExecuteNonQuery()
            End With
        Catch ex As Exception
            MsgBox(Reflection.MethodBase.GetCurrentMethod().Name + " " + ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Each Promo_X_Free row for KP names a free item, its price and its quantity per QP bought.
    ''' The free quantity is Floor(Qty / QP) times the row's Qty. For example, Qty 7, QP 3 and row
    ''' Qty 1 give 2 free units; the "/ 1.0 * 1.0" changes nothing.
    ''' </summary>
    Sub CEK_Promo()
        PromoIdx = 0
        Dim DT_Promo As New DataTable
        Try
            Using SDA As New SqlCommand("SELECT * FROM Promo_X_Free WHERE KP=@KP", CONN.Open)
                SDA.Parameters.AddWithValue("@KP", KP)
                Using SDR = SDA.ExecuteReader
                    DT_Promo.Clear()
                    DT_Promo.Load(SDR)
                End Using
            End Using
            If DT_Promo.Rows.Count > 0 Then
                MsgBox("Barang ini masuk dalam Promo X Dapat X. Barang bersangkutan akan dimasukkan otomatis", MsgBoxStyle.Information)
                For Each DR As DataRow In DT_Promo.Rows
                    txtKodeBarang.Text = DR.Item("Kode")
                    Harga_Promo = DR.Item("Harga")
                    Qty_Promo = Math.Floor(Qty / QP / 1.0 * 1.0) * DR.Item("Qty")
                    txtQty.Text = Qty_Promo

                    ' Marks the entry as a promo so Harga_Entered skips the HPP check and
                    ' Disc_Entered_2 skips a new promo lookup. After the loop it switches back to
                    ' "Standard".
                    Source_CEK_Barang = "Promo"
                    CEK_BARANG_PROMO()
                    PromoIdx += 1
                Next
                Source_CEK_Barang = "Standard"
            End If
        Catch ex As Exception
            MsgBox(Reflection.MethodBase.GetCurrentMethod().Name + " " + ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the promo item into the entry fields the same way as a normal item, but the price
    ''' comes from Harga_Promo instead of the item record. If no row matches, nothing changes.
    ''' </summary>
    Sub CEK_BARANG_PROMO()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
            .CommandText = "Select * From Barangs WHERE Kode=@Kode"
        End With
        Try
            Reader = CMD.ExecuteReader
            If Reader.Read Then
                txtNamaBarang.Text = Reader("Nama")
                Jenis = Reader("Jenis")
                BKP = Reader("BKP")
                ' When PPN is on and the item is BKP, the displayed HPP is multiplied by PPN_Val,
                ' so the later minimum-price comparison includes the tax.
                If My.Settings.PPN And BKP Then
                    txtHPP.Text = Format(CDec(Reader("HPP") * PPN_Val), "###,##0.#0")
                Else
                    txtHPP.Text = Format(CDec(Reader("HPP")), "###,##0.#0")
                End If
                txtSatuan.Text = Reader("Satuan")
                txtHarga.Text = Format(CDec(Harga_Promo), "###,##0")
                Try
                    ' If Stock can't be read or converted, the previous value of Stock stays in
                    ' place.
                    Stock = Reader("Stock")
                Catch ex As Exception

                End Try
                Dim TempDbl1 As Double
                TempDbl1 = Reader("Disc")
                ' A Rupiah discount is shown formatted in whole units, while a percentage is shown
                ' as stored.
                If rdoRP.Checked Then
                    txtDisc.Text = Format(CDec(TempDbl1), "###,##0")
                ElseIf rdoPercent.Checked Then
                    txtDisc.Text = TempDbl1
                End If
                txtSatuanGrosir.Text = Reader("Satuan_G")
                Stocked = Reader("Stocked")
                BKP = Reader("BKP")
                Point_Enabled = Reader("Point_Enabled")
                Satuan2 = txtSatuan.Text
                ' Promo items are always entered in the base unit, with Satuan2 set to that unit
                ' and a conversion factor of 1.
                Konversi = 1
                CEK_TEMP_PROMO()
            End If
        Catch ex As Exception
            MsgBox("Error CEK_BARANG_PROMO" + ex.Message, MsgBoxStyle.Critical)
        Finally
            If Reader IsNot Nothing Then Reader.Close()
            CONN.Close()
        End Try
    End Sub


End Class
