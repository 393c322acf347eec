' Looks up a sales-order item by code, name or barcode in Barangs and fills the form with its name
' or code, cost, unit, discount and a price chosen by the tier in cboHarga. When enabled, a
' customer-specific price from CSP can override that tier price. When no active item matches, the
' Find_Barang search form opens instead. HITUNG and then HITUNG2 turn the form values into
' Subtotal, SubHPP and cascaded discounts held in shared form fields. CEK_TEMP then sets Adding
' and captures the existing line's Idx and totals: UPDATE_DETAIL_TEMP merges into that line,
' INSERT_DETAIL_TEMP adds a new one, and INS_DGX reloads the grid.
Imports System.Data.SqlClient
Imports System.Reflection

Partial Public Class Sales_Order
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Looks up an active item (Status=1) by its exact name. Any cboHarga text other than the three
    ''' named tiers falls through to the standard Harga column. HargaLama keeps the unformatted
    ''' price, while txtHarga shows a whole-number formatted copy.
    ''' </summary>
    Sub CEK_BARANG2()
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "Select * From Barangs WHERE Nama=@Nama AND Status=1"
            .Parameters.AddWithValue("@Nama", txtNamaBarang.Text)
        End With
        Try
            READER = SQL_Safe.ExecuteReaderSafe(CMD)
            If READER.Read Then
                txtKodeBarang.Text = READER.Item("Kode")
                Jenis = READER.Item("Jenis")
                BKP = READER.Item("BKP")
                ' Cost keeps two decimals. Under an en-US culture, 12345.5 shows as "12,345.50".
                txtHPP.Text = Format(CDec(READER.Item("HPP")), "###,##0.#0")
                txtSatuan.Text = READER.Item("Satuan")
                If cboHarga.Text = "Grosir" Then
                    txtHarga.Text = Format(CDec(READER.Item("Harga_G")), "###,##0")
                    StatusHarga = "Grosir"
                    HargaLama = READER.Item("Harga_G")
                ElseIf cboHarga.Text = "Grosir Special" Then
                    txtHarga.Text = Format(CDec(READER.Item("Harga_GS")), "###,##0")
                    StatusHarga = "Grosir Special"
                    HargaLama = READER.Item("Harga_GS")
                ElseIf cboHarga.Text = "Internal" Then
                    ' Internal price is cost plus labour. For example, HPP 10,000 plus
                    ' Ongkos_Kerja 2,500 gives 12,500, shown as "12,500".
                    txtHarga.Text = Format(CDec(READER.Item("HPP") + READER.Item("Ongkos_Kerja")), "###,##0")
                    StatusHarga = "Internal"
                    HargaLama = READER.Item("HPP") + READER.Item("Ongkos_Kerja")
                Else
                    txtHarga.Text = Format(CDec(READER.Item("Harga")), "###,##0")
                    StatusHarga = "Standard"
                    HargaLama = READER.Item("Harga")
                End If

                txtDisc.Text = READER.Item("Disc")
                txtSatuanGrosir.Text = READER.Item("Satuan_G")
                Stocked = READER.Item("Stocked")
                ' With multiple locations the cursor goes to the location box first. Otherwise the
                ' quantity defaults to 1 and gets focus.
                If My.MySettings.Default.MultiLocation = True Then
                    cboLocation.Select()
                Else
                    txtQty.Text = 1
                    txtQty.Select()
                End If
                ' Runs after the tier price is set, so a CSP row matching this item name and
                ' customer code txtKode_C replaces it and marks StatusHarga "CSP". With no
                ' matching row, the tier price stays.
                If My.MySettings.Default.Customer_Special_Price = True Then
                    Dim CMD5 As New SqlCommand
                    With CMD5
                        .CommandText = "SELECT * FROM CSP WHERE NamaBrg=@NamaBrg AND Customer=@Customer"
                        .Parameters.AddWithValue("@NamaBrg", txtNamaBarang.Text)
                        .Parameters.AddWithValue("@Customer", txtKode_C.Text)
                        Try
                            READER = SQL_Safe.ExecuteReaderSafe(CMD5)
                            If READER.Read Then
                                txtHarga.Text = Format(CDec(READER.Item("Harga")), "###,##0")
                                StatusHarga = "CSP"
                                HargaLama = READER.Item("Harga")
                            End If
                        Catch ex As Exception
                            ' Failures of the special-price lookup go to HandleError rather than
                            ' the message box used by the outer Catch.
                            HandleError(ex, "N/A (Handled by Global)", "", True)
                        End Try
                    End With
                End If

            Else
                ' With no active match, the search form opens as an MDI child with the typed name
                ' prefilled and the current location passed in.
                With Find_Barang
                    .Lokasi = cboLocation.Text
                    .MdiParent = MDI_Parent
                    .Status = "Sales_Order"
                    .txtCariNama.Text = txtNamaBarang.Text
                    .Show()
                    .Focus()
                End With
            End If
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup as CEK_BARANG2 but keyed by item code, and it fills the name instead. A
    ''' Qty_Multi of 0 is reset to 1 here; any other value, such as one set by CEK_Multi_Harga, is
    ''' kept.
    ''' </summary>
    Sub CEK_BARANG()
        If Qty_Multi = 0 Then Qty_Multi = 1
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "Select * From Barangs WHERE Kode=@Kode AND Status=1"
            .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
        End With
        Try
            READER = SQL_Safe.ExecuteReaderSafe(CMD)
            If READER.Read Then
                txtNamaBarang.Text = READER.Item("Nama")
                Jenis = READER.Item("Jenis")
                BKP = READER.Item("BKP")
                txtHPP.Text = Format(CDec(READER.Item("HPP")), "###,##0.#0")
                txtSatuan.Text = READER.Item("Satuan")
                If cboHarga.Text = "Grosir" Then
                    txtHarga.Text = Format(CDec(READER.Item("Harga_G")), "###,##0")
                    StatusHarga = "Grosir"
                    HargaLama = READER.Item("Harga_G")
                ElseIf cboHarga.Text = "Grosir Special" Then
                    txtHarga.Text = Format(CDec(READER.Item("Harga_GS")), "###,##0")
                    StatusHarga = "Grosir Special"
                    HargaLama = READER.Item("Harga_GS")
                ElseIf cboHarga.Text = "Internal" Then
                    txtHarga.Text = Format(CDec(READER.Item("HPP") + READER.Item("Ongkos_Kerja")), "###,##0")
                    StatusHarga = "Internal"
                    HargaLama = READER.Item("HPP") + READER.Item("Ongkos_Kerja")
                Else
                    txtHarga.Text = Format(CDec(READER.Item("Harga")), "###,##0")
                    StatusHarga = "Standard"
                    HargaLama = READER.Item("Harga")
                End If
                txtDisc.Text = READER.Item("Disc")
                txtSatuanGrosir.Text = READER.Item("Satuan_G")
                Stocked = READER.Item("Stocked")
                If My.MySettings.Default.MultiLocation = True Then
                    cboLocation.Select()
                Else
                    txtQty.Text = 1
                    txtQty.Select()
                End If
                If My.MySettings.Default.Customer_Special_Price = True Then
                    Dim CMD5 As New SqlCommand
                    With CMD5
                        ' Here the special price is matched by item code, whereas CEK_BARANG2
                        ' matches it by item name.
                        .CommandText = "SELECT * FROM CSP WHERE KodeBrg=@KodeBrg AND Customer=@Customer"
                        .Parameters.AddWithValue("@KodeBrg", txtKodeBarang.Text)
                        .Parameters.AddWithValue("@Customer", txtKode_C.Text)
                        Try
                            READER = SQL_Safe.ExecuteReaderSafe(CMD5)
                            If READER.Read Then
                                txtHarga.Text = Format(CDec(READER.Item("Harga")), "###,##0")
                                StatusHarga = "CSP"
                                HargaLama = READER.Item("Harga")
                            End If
                        Catch ex As Exception
                            HandleError(ex, "N/A (Handled by Global)", "", True)
                        End Try
                    End With
                End If
            Else
                With Find_Barang
                    .Lokasi = cboLocation.Text
                    .MdiParent = MDI_Parent
                    .Status = "Sales_Order"
                    ' The search box is prefilled with whatever was typed into the code field.
                    .txtCariNama.Text = txtKodeBarang.Text
                    .Show()
                    .Focus()
                End With
            End If
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Resolves a barcode through Barang_Multi_Harga before the normal code lookup. On a hit, the
    ''' code field is replaced by the item's real Kode and Qty_Multi becomes Qty_Min; for example, a
    ''' pack barcode with Qty_Min 12 sets Qty_Multi to 12. A miss or an error sets Qty_Multi to 1.
    ''' CEK_BARANG always runs afterwards, with either the mapped code or the original text.
    ''' </summary>
    Sub CEK_Multi_Harga()
        Dim CMD3 As New SqlCommand
        With CMD3
            .CommandText = "SELECT * FROM Barang_Multi_Harga WHERE Barcode=@Barcode"
            .Parameters.AddWithValue("@Barcode", txtKodeBarang.Text)
            Try
                READER = SQL_Safe.ExecuteReaderSafe(CMD3)
                If READER.Read Then
                    txtKodeBarang.Text = READER.Item("Kode")
                    Qty_Multi = READER.Item("Qty_Min")
                Else
                    Qty_Multi = 1
                End If
            Catch ex As Exception
                Qty_Multi = 1
            End Try
            CEK_BARANG()
        End With
    End Sub
    ''' <summary>
    ''' Checks whether this invoice already has a temp line with the same item, location, price and
    ''' combined discount Disc+Disc2. So HITUNG and HITUNG2 must have set the discounts first, and
    ''' the same item at another price or discount counts as a separate line. On a match, Adding is
    ''' True and the row's Idx and old totals are kept for UPDATE_DETAIL_TEMP to add onto.
    ''' </summary>
    Sub CEK_TEMP()
        Dim CMD As New SqlCommand
        With CMD
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@KodeBrg", txtKodeBarang.Text)
            .Parameters.AddWithValue("@Lokasi", cboLocation.Text)
            ' The formatted price text, such as "12,500", is parsed using the current culture's
            ' separators.
            .Parameters.AddWithValue("@Harga", Convert.ToDecimal(txtHarga.Text))
            .Parameters.AddWithValue("@Discount", Convert.ToDecimal(Disc + Disc2))
            .CommandText = "SELECT * FROM JualDetailTemp WHERE NoFak=@NoFak AND KodeBrg=@KodeBrg AND Lokasi=@Lokasi AND Harga=@Harga AND Discount=@Discount"
        End With
        Try
            READER = SQL_Safe.ExecuteReaderSafe(CMD)
            If READER.Read Then
                Adding = True
                Idx = READER("Idx")
                OldQty = READER("Qty")
                OldSubHPP = READER("SubHPP")
                OldSubTotal = READER("SubTotal")
                OldSubDisc = READER("SubDiscount")
            Else
                Adding = False
            End If
        Catch ex As Exception
            ' Any lookup error is treated as "no existing line".
            Adding = False
        End Try
    End Sub
    ''' <summary>
    ''' Switches between wholesale and standard price by quantity when the wholesale threshold
    ''' Satuan_G is above zero; a threshold of 0 leaves the price untouched. For example, with a
    ''' threshold of 10, a quantity of 12 takes Harga_G as "Grosir" and a quantity of 5 takes Harga
    ''' as "Standard". Prices are read from the Barang table.
    ''' </summary>
    Sub CEK_HARGA()
        Dim CMD4 As New SqlCommand
        Sat_Goss = txtSatuanGrosir.Text
        Qty = txtQty.Text
        If Sat_Goss > 0 Then
            With CMD4
                .CommandText = "Select (Harga_G),(Harga) From Barang WHERE Kode=@Kode"
                .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
                Try
                    READER = SQL_Safe.ExecuteReaderSafe(CMD4)
                    While READER.Read
                        If Qty >= Sat_Goss Then
                            txtHarga.Text = READER.GetValue(0)
                            StatusHarga = "Grosir"
                            HargaLama = READER.Item("Harga_G")
                        Else
                            txtHarga.Text = READER.GetValue(1)
                            StatusHarga = "Standard"
                            HargaLama = READER.Item("Harga")
                        End If
                        ' The raw column value is reformatted so the field matches the
                        ' whole-number display used elsewhere.
                        txtHarga.Text = Format(CDec(txtHarga.Text), "###,##0")
                    End While
                Catch ex As Exception
                    MsgBox("Program Error" & ex.Message)
                End Try
            End With
        End If
    End Sub
    ''' <summary>
    ''' Computes the line totals and the first per-unit discount, either as a fixed amount (rdoRP)
    ''' or as a percentage of the price. For example, price 10,000 with 10 percent gives Disc 1,000
    ''' and Harga2 9,000, and a quantity of 3 gives SubDiscount1 3,000. If neither option is
    ''' checked, Disc keeps its previous value. The text fields are converted implicitly to numbers.
    ''' </summary>
    Sub HITUNG()
        Subtotal = txtQty.Text * txtHarga.Text
        SubHPP = txtQty.Text * txtHPP.Text
        If rdoRP.Checked Then
            Disc = txtDisc.Text
        ElseIf rdoPercent.Checked Then
            Disc = (txtDisc.Text * txtHarga.Text) / 100
        End If
        Harga2 = txtHarga.Text - Disc
        SubDiscount1 = txtQty.Text * Disc
    End Sub
    ''' <summary>
    ''' Applies the second discount, whose percentage is taken from Harga2 as computed by HITUNG, so
    ''' HITUNG must run first. Continuing the example, 5 percent of 9,000 gives Disc2 450, and
    ''' SubDiscount = 3,000 + 3 × 450 = 4,350. The combined per-unit 1,450 is what gets stored as
    ''' Discount.
    ''' </summary>
    Sub HITUNG2()
        Subtotal = txtQty.Text * txtHarga.Text
        SubHPP = txtQty.Text * txtHPP.Text

        If rdoRP.Checked Then
            Disc2 = txtDisc2.Text
        ElseIf rdoPercent.Checked Then
            Disc2 = (txtDisc2.Text * Harga2) / 100
        End If

        ' Harga2 is recomputed as price minus Disc only, so it excludes Disc2.
        Harga2 = txtHarga.Text - Disc
        SubDiscount = SubDiscount1 + (txtQty.Text * Disc2)
    End Sub
    ''' <summary>
    ''' Next line number for the invoice is MAX(Idx)+1, or 1 when the invoice has no rows yet and
    ''' MAX returns NULL. For example, existing Idx values 1, 2 and 5 give "6". The result is left
    ''' in strIDx as text.
    ''' </summary>
    Sub GET_IDx()
        Dim NextIdx As Integer
        Dim cmd As New SqlCommand("SELECT MAX([Idx]) AS MaxIDx FROM JualDetailTemp WHERE NoFak=@NoFak", CONN.Open())
        cmd.Parameters.AddWithValue("@NoFak", txtNoFak.Text)
        Dim result = cmd.ExecuteScalar()

        If result Is DBNull.Value Then
            ' Jika tidak ada data, mulai dengan 1
            NextIdx = 1
        Else
            ' Jika ada data, kita langsung menggunakan MAX([Idx])
            strIDx = result
            NextIdx = result + 1
        End If
        strIDx = NextIdx.ToString()

    End Sub
    Sub INSERT_DETAIL_TEMP()
        ' Idx must be computed before the parameters below read strIDx.
        GET_IDx()
        cmdJualDetailTemp = New SqlCommand

        With cmdJualDetailTemp
            .CommandText = "Insert Into JualDetailTemp" _
                             & "(NoFak,Idx,TglFak,Jenis,KodeBrg,NamaBrg,HPP,Harga,Discount,Qty,Satuan,SubHPP,Subtotal,SubDiscount,UserID,Lokasi,BKP)" _
                             & "VALUES " _
                             & "(@NoFak,@Idx,@TglFak,@Jenis,@KodeBrg,@Nama,@HPP,@Harga,@Discount,@Qty,@Satuan,@SubHPP,@Subtotal,@SubDiscount,@UserID,@Lokasi,@BKP)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@Idx", strIDx)
            .Parameters.AddWithValue("@TglFak", lblDate.Text & " " & lblTime.Text)
            .Parameters.AddWithValue("@Jenis", Jenis)
            .Parameters.AddWithValue("@KodeBrg", txtKodeBarang.Text)
            .Parameters.AddWithValue("@Nama", txtNamaBarang.Text)
            .Parameters.AddWithValue("@HPP", Convert.ToDecimal(txtHPP.Text))
            .Parameters.AddWithValue("@Harga", Convert.ToDecimal(txtHarga.Text))
            .Parameters.AddWithValue("@Discount", Convert.ToDecimal(Disc + Disc2))
            .Parameters.AddWithValue("@Qty", Convert.ToDecimal(txtQty.Text))
            .Parameters.AddWithValue("@Satuan", txtSatuan.Text)
            ' With PPN enabled, the stored cost total is net of tax: it is divided by (100 +
            ' PPN_Val) / 100. For example, PPN_Val 11 turns a SubHPP of 111,000 into about
            ' 100,000.
            If My.MySettings.Default.PPN = False Then
                .Parameters.AddWithValue("@SubHPP", Convert.ToDecimal(SubHPP))
            Else
                .Parameters.AddWithValue("@SubHPP", (Convert.ToDecimal(SubHPP) / ((100 + My.MySettings.Default.PPN_Val) / 100)))
            End If

            .Parameters.AddWithValue("@Subtotal", Convert.ToDecimal(Subtotal))
            .Parameters.AddWithValue("@SubDiscount", Convert.ToDecimal(SubDiscount))
            .Parameters.AddWithValue("@UserID", lblUserID.Text)
            .Parameters.AddWithValue("@Lokasi", cboLocation.Text)
            .Parameters.AddWithValue("@BKP", BKP)
            Try
                SQL_Safe.ExecuteNonQuerySafe(cmdJualDetailTemp, MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Merges the new entry into the line CEK_TEMP found. The quantity becomes the new plus OldQty,
    ''' SubHPP is recomputed from the current cost times that combined quantity, and Subtotal and
    ''' SubDiscount add the old totals. For example, 2 already on the line plus 3 entered gives 5.
    ''' The WHERE clause uses the same keys as CEK_TEMP, so the row updated is the one whose Idx it
    ''' loaded.
    ''' </summary>
    Sub UPDATE_DETAIL_TEMP()
        cmdJualDetailTemp = New SqlCommand

        With cmdJualDetailTemp
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@Idx", Idx)
            .Parameters.AddWithValue("@TglFak", lblDate.Text & " " & lblTime.Text)
            .Parameters.AddWithValue("@Jenis", Jenis)
            .Parameters.AddWithValue("@KodeBrg", txtKodeBarang.Text)
            .Parameters.AddWithValue("@Nama", txtNamaBarang.Text)
            .Parameters.AddWithValue("@HPP", Convert.ToDecimal(txtHPP.Text))
            .Parameters.AddWithValue("@Harga", Convert.ToDecimal(txtHarga.Text))
            .Parameters.AddWithValue("@Discount", Convert.ToDecimal(Disc + Disc2))
            .Parameters.AddWithValue("@Qty", Convert.ToDecimal(txtQty.Text + OldQty))
            .Parameters.AddWithValue("@Satuan", txtSatuan.Text)
            If My.MySettings.Default.PPN = False Then
                .Parameters.AddWithValue("@SubHPP", Convert.ToDecimal(txtHPP.Text * (txtQty.Text + OldQty)))
            Else
                ' Applies the same tax-removal divisor as the insert, but to the combined
                ' quantity.
                .Parameters.AddWithValue("@SubHPP", (Convert.ToDecimal(txtHPP.Text * (txtQty.Text + OldQty)) / ((100 + My.MySettings.Default.PPN_Val) / 100)))
            End If


            .Parameters.AddWithValue("@Subtotal", Convert.ToDecimal(Subtotal + OldSubTotal))
            .Parameters.AddWithValue("@SubDiscount", Convert.ToDecimal(SubDiscount + OldSubDisc))
            .Parameters.AddWithValue("@UserID", lblUserID.Text)
            .Parameters.AddWithValue("@Lokasi", cboLocation.Text)
            .Parameters.AddWithValue("@BKP", BKP)
            .CommandText = "UPDATE JualDetailTemp SET NoFak=@NoFak,Idx=@Idx,TglFak=@TglFak,Jenis=@Jenis,KodeBrg=@KodeBrg,NamaBrg=@Nama,HPP=@HPP,Harga=@Harga,Discount=@Discount,Qty=@Qty,Satuan=@Satuan,SubHPP=@SubHPP,Subtotal=@Subtotal,SubDiscount=@SubDiscount,UserID=@UserID,Lokasi=@Lokasi,BKP=@BKP WHERE NoFak=@NoFak AND KodeBrg=@KodeBrg AND Lokasi=@Lokasi And Harga=@Harga AND Discount=@Discount"
            Try
                SQL_Safe.ExecuteNonQuerySafe(cmdJualDetailTemp, MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub


    ''' <summary>
    ''' Reloads the grid with the current invoice's temp lines in Idx order. Single quotes in the
    ''' invoice number are doubled, so ab'c becomes ab''c inside the literal. The query string is
    ''' set before SELECT_JualDetailTemp is called, and dtJualDetailTempO is bound afterwards,
    ''' before FORMAT_DGX runs.
    ''' </summary>
    Sub INS_DGX()
        strSQLJualDetailTempO = "Select * From JualDetailTemp Where NoFak='" & Replace(txtNoFak.Text, "'", "''") & "' Order By Idx"
        SELECT_JualDetailTemp()
        With DGX
            .DataSource = dtJualDetailTempO
        End With
        FORMAT_DGX()
    End Sub
End Class
