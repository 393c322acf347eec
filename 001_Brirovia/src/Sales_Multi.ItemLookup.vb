' Looks up items for a multi-price sales form, prices and discounts the chosen line, and writes it
' as a row of the invoice's temporary detail table. CEK_BARANG fills the entry fields from the
' cached item view dtFBarang, picks a price tier, may override it with a customer special price,
' and then either commits through Qty_Entered or leaves focus on the quantity box. HITUNG and then
' HITUNG2 derive the line totals. CEK_TEMP looks for an identical pending line, and
' INSERT_DETAIL_TEMP stores a new one under the next index from GET_IDx. The routines share the
' form's fields and the single Reader, so each step relies on values left by the one before.
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class Sales_Multi
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "FUNCTION"

    ''' <summary>
    ''' Per-line working values shared between the calculation routines and the insert: Harga2 and
    ''' Disc come from HITUNG, Disc2, SubDiscount and Subtotal2 from HITUNG2, and INSERT_DETAIL_TEMP
    ''' reads SubHPP, SubDiscount and the sum Disc + Disc2.
    ''' </summary>
    Dim Subtotal2 As Double
    Dim SubHPP As Double
    Dim Harga2 As Double
    Dim Disc As Double
    Dim Disc2 As Double
    Dim SubDiscount1 As Double
    Dim SubDiscount As Double

    Sub CEK_BARANG()
        Try
            ' A pending multiple of zero counts as one, so the quantity box and Konversi never
            ' start at zero.
            If Qty_Multi = 0 Then Qty_Multi = 1
            Dim Kriteria As String
            ' Only an active item (Status=1) with exactly this code matches, and the
            ' membership-renewal code is always excluded here because CEK_BARANG_PERPANJANG
            ' handles it.
            Kriteria = "Kode='" & txtKodeBarang.Text &
                "' AND Kode<>'" & Perpanjang_Member & "' AND Status=1"
            ' Works against the cached table rather than the database, and when several rows
            ' match, the first one in name order is used.
            dvFBarang = New DataView(dtFBarang, Kriteria, "Nama Asc", DataViewRowState.CurrentRows)
            If dvFBarang.Count > 0 Then
                txtNamaBarang.Text = Convert.ToString(dvFBarang.Item(0).Item("Nama"))
                Jenis = dvFBarang.Item(0).Item("Jenis").ToString
                txtSatuan.Text = dvFBarang.Item(0).Item("Satuan").ToString
                BKP = dvFBarang.Item(0).Item("BKP").ToString
                txtHPP.Text = Format(CDec(dvFBarang.Item(0).Item("HPP").ToString), "###,##0.#0")
                ' The price column follows the tier chosen in cboHarga, and HargaLama keeps that
                ' starting price beside the formatted text.
                If cboHarga.Text = "Grosir" Then
                    txtHarga.Text = Format(CDec(dvFBarang.Item(0).Item("Harga_G").ToString), "###,##0")
                    StatusHarga = "Grosir"
                    HargaLama = CDbl(dvFBarang.Item(0).Item("Harga_G").ToString)
                ElseIf cboHarga.Text = "Grosir Special" Then
                    txtHarga.Text = Format(CDec(dvFBarang.Item(0).Item("Harga_GS").ToString), "###,##0")
                    StatusHarga = "Grosir Special"
                    HargaLama = CDbl(dvFBarang.Item(0).Item("Harga_GS").ToString)
                ElseIf cboHarga.Text = "Grosir DO" Then
                    txtHarga.Text = Format(CDec(dvFBarang.Item(0).Item("Harga_DO").ToString), "###,##0")
                    StatusHarga = "Grosir DO"
                    HargaLama = CDbl(dvFBarang.Item(0).Item("Harga_DO").ToString)
                ElseIf cboHarga.Text = "Internal" Then
                    Dim Harga_Internal As Double
                    ' The internal price is cost plus freight. For example, an HPP of 8,000 and an
                    ' Ongkos_Angkut of 500 give 8,500.
                    Harga_Internal = dvFBarang.Item(0).Item("HPP") + dvFBarang.Item(0).Item("Ongkos_Angkut")
                    txtHarga.Text = Format(CDec(Harga_Internal), "###,##0")
                    StatusHarga = "Internal"
                    HargaLama = Harga_Internal
                Else
                    Dim HargaSales As Double
                    HargaSales = CDbl(dvFBarang.Item(0).Item("Harga").ToString)
                    txtHarga.Text = Format(CDec(dvFBarang.Item(0).Item("Harga").ToString), "###,##0")
                    StatusHarga = "Standard"
                    HargaLama = CDbl(dvFBarang.Item(0).Item("Harga").ToString)
                End If
                ' A missing or unreadable Stock value leaves the previous Stock untouched instead
                ' of aborting the lookup.
                Try
                    Stock = dvFBarang.Item(0).Item("Stock").ToString
                Catch ex As Exception
                End Try
                Dim DiscProduk As Double
                DiscProduk = dvFBarang(0).Item("Disc")
                ' In rupiah mode the product discount is shown as a formatted amount, and in
                ' percent mode its raw value is shown. HITUNG reads the box according to the same
                ' radio buttons.
                If rdoRP.Checked = True Then
                    txtDisc.Text = Format(CDec(DiscProduk), "###,##0")
                ElseIf rdoPercent.Checked = True Then
                    txtDisc.Text = DiscProduk
                End If
                txtSatuanGrosir.Text = dvFBarang.Item(0).Item("Satuan_G").ToString
                Stocked = dvFBarang.Item(0).Item("Stocked").ToString
                Point_Enabled = dvFBarang.Item(0).Item("Point_Enabled").ToString
                ' A unit already set before the lookup is kept. INSERT_DETAIL_TEMP clears Satuan2
                ' to Nothing after each line, so the next item starts from its base unit.
                If Satuan2 = Nothing Then Satuan2 = dvFBarang.Item(0).Item("Satuan").ToString
                ' Konversi records the multiple now in effect (at least 1), and INSERT_DETAIL_TEMP
                ' stores it with the line.
                Konversi = Qty_Multi
                KP = dvFBarang.Item(0).Item("Promo_X").ToString
                QP = CDbl(dvFBarang.Item(0).Item("QP").ToString)
                ' When images are enabled, the picture dialog opens modally before entry
                ' continues. If the stored path does not exist, the bundled placeholder under the
                ' application's Gambar folder is shown instead.
                If My.Settings.Image_On_Sales = True Then
                    With Gambar
                        .LblLokasiGambar.Text = dvFBarang.Item(0).Item("Gambar").ToString
                        .PicGambar.ImageLocation = .LblLokasiGambar.Text
                        Dim FileExists As Boolean
                        FileExists = My.Computer.FileSystem.FileExists("" & .LblLokasiGambar.Text & "")
                        If FileExists = False Then
                            .LblLokasiGambar.Text = "" & Application.StartupPath & "\Gambar\Gambar.png"
                            .PicGambar.ImageLocation = .LblLokasiGambar.Text
                        End If
                        .ShowDialog()
                    End With
                End If
                txtQty.Text = Qty_Multi
                FillCboSatuan()
                ' An item of Jenis 1000 coming from the standard source is treated as a service
                ' and committed immediately, skipping the special-price and quantity steps below.
                If Jenis = 1000 And Sumber = "Standard" Then
                    Jasa = True
                    Qty_Entered()
                Else
                    Jasa = False
                    ' This runs before the line is committed. A match takes the price from the CSP
                    ' row and marks StatusHarga as CSP.
                    If My.Settings.Customer_Special_Price = True Then
                        Dim cmdCSP As New SqlCommand
                        With cmdCSP
                            .Connection = CONN.Open
                            .CommandText = "SELECT * FROM CSP WHERE KodeBrg=@KodeBrg AND Customer=@Customer"
                            .Parameters.AddWithValue("@KodeBrg", txtKodeBarang.Text)
                            .Parameters.AddWithValue("@Customer", txtKode_C.Text)
                            Try
                                Reader = cmdCSP.ExecuteReader
                                ' Only the first matching CSP row is used. With no match, the tier
                                ' price chosen above stays in place.
                                If Reader.Read = True Then
                                    txtHarga.Text = Format(CDec(Reader.Item("Harga").ToString), "###,##0")
                                    StatusHarga = "CSP"
                                    HargaLama = CDbl(Reader.Item("Harga").ToString)
                                End If
                                Reader.Close()
                            Catch ex As Exception
                                MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name() & " " & ex.Message, MsgBoxStyle.Critical)
                            End Try
                        End With
                    End If
                    ' With chkQty checked, the line is committed at once using the prefilled
                    ' quantity. The exception is Grosir Special with Auto_Grosir on, where the
                    ' cashier is sent to the quantity box.
                    If chkQty.CheckState = CheckState.Checked Then
                        If cboHarga.Text = "Grosir Special" And My.Settings.Auto_Grosir = True Then
                            txtQty.Focus()
                        Else
                            Qty_Entered()
                        End If
                    Else
                        txtQty.Focus()
                    End If
                End If
            Else
                ' An unknown or inactive code opens the item search window, scoped to the current
                ' location and prefilled with whatever was typed.
                With Find_Barang
                    .Lokasi = cboLocation.Text
                    .Status = "Sales"
                    .txtCariNama.Text = txtKodeBarang.Text
                    .Show()
                    .Focus()
                    .SEARCH()
                End With
            End If
        Catch ex As Exception
            MsgBox("ERROR CEK BARANG : " & vbCrLf & "" & ex.Message & "", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the item straight from the Barangs table with no Status or exclusion filter. It always
    ''' uses the standard price and a quantity of 1, then commits through Qty_Entered. When no row
    ''' is found, nothing on the form changes.
    ''' </summary>
    Sub CEK_BARANG_PERPANJANG()
        Dim cmdCekBarang As New SqlCommand
        With cmdCekBarang
            .Connection = CONN.Open
            .CommandText = "Select * From Barangs WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
            Try
                Reader = cmdCekBarang.ExecuteReader
                If Reader.Read = True Then
                    txtNamaBarang.Text = Reader.Item("Nama")
                    Jenis = Reader.Item("Jenis")
                    BKP = Reader.Item("BKP")
                    ' HPP is multiplied by PPN_Val only when the PPN setting is on and the item is
                    ' taxable (BKP).
                    If My.Settings.PPN = True And BKP = True Then
                        txtHPP.Text = Format(CDec(Reader.Item("HPP") * PPN_Val), "###,##0.#0")
                    Else
                        txtHPP.Text = Format(CDec(Reader.Item("HPP")), "###,##0.#0")
                    End If
                    txtSatuan.Text = Reader.Item("Satuan")
                    Dim Harga As Double
                    Harga = CDbl(Reader.Item("Harga"))
                    txtHarga.Text = Format(CDec(Reader.Item("Harga")), "###,##0")
                    StatusHarga = "Standard"
                    HargaLama = CDbl(Reader.Item("Harga"))
                    Dim DiscProduk As Double
                    DiscProduk = CDbl(Reader.Item("Disc"))
                    If rdoRP.Checked = True Then
                        txtDisc.Text = Format(CDec(DiscProduk), "###,##0")
                    ElseIf rdoPercent.Checked = True Then
                        txtDisc.Text = DiscProduk
                    End If
                    txtSatuanGrosir.Text = Reader.Item("Satuan_G")
                    Stocked = Reader.Item("Stocked")
                    BKP = Reader.Item("BKP")
                    Point_Enabled = Reader.Item("Point_Enabled")
                    txtQty.Text = 1
                    Jasa = False
                    Qty_Entered()
                End If
            Catch ex As Exception
                MsgBox("Error CEK Barang" & ex.Message)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Finds a pending line on this invoice with the same item, location, unit price and combined
    ''' discount, so Disc and Disc2 must already be computed by HITUNG and HITUNG2. On a match,
    ''' Adding is True and the Old* fields hold that row's values. No match or any error leaves
    ''' Adding False.
    ''' </summary>
    Sub CEK_TEMP()
        Dim cmdCSTK As New SqlCommand
        With cmdCSTK
            .Connection = CONN.Open
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@KodeBrg", txtKodeBarang.Text)
            .Parameters.AddWithValue("@Lokasi", cboLocation.Text)
            .Parameters.AddWithValue("@Harga", Convert.ToDecimal(txtHarga.Text))
            .Parameters.AddWithValue("@Discount", CDec(Disc + Disc2))
            .CommandText = "SELECT * FROM JualDetailTemp WHERE NoFak=@NoFak AND KodeBrg=@KodeBrg" &
                " AND Lokasi=@Lokasi AND Harga=@Harga AND Discount=@Discount"
            Try
                Reader = cmdCSTK.ExecuteReader
                If Reader.Read = True Then
                    Adding = True
                    Idx = Reader.Item("Idx")
                    OldQty = Reader.Item("Qty")
                    OldSubHPP = Reader.Item("SubHPP")
                    OldSubTotal = Reader.Item("SubTotal")
                    OldSubDisc = Reader.Item("SubDiscount")
                Else
                    Adding = False
                End If
            Catch ex As Exception
                Adding = False
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Applies quantity-break pricing from Barang_Multi_Harga. With PreciseMultiPrice off, the
    ''' highest tier whose Qty_Min does not exceed the quantity wins: with tiers at 1, 10 and 50, a
    ''' quantity of 12 takes the 10 tier. With it on, only an exact Qty_Min matches.
    ''' </summary>
    Sub CEK_HARGA()
        Dim cmdCekHarga As New SqlCommand
        With cmdCekHarga
            Try
                .Connection = CONN.Open
                If My.Settings.PreciseMultiPrice = False Then
                    .CommandText = "SELECT TOP 1 * FROM Barang_Multi_Harga WHERE Kode= @Kode AND Qty_Min<=@Qty Order By Qty_Min Desc"
                Else
                    .CommandText = "SELECT TOP 1 * FROM Barang_Multi_Harga WHERE Kode= @Kode AND Qty_Min=@Qty Order By Qty_Min Desc"
                End If
                .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
                .Parameters.AddWithValue("@Qty", Convert.ToDecimal(txtQty.Text))
                Reader = .ExecuteReader
                ' With no matching tier the current price stays, but it is still reformatted. Any
                ' error is swallowed and leaves the box as it was.
                If Reader.Read = True Then txtHarga.Text = Reader.Item("Harga")
                txtHarga.Text = Format(CDec(txtHarga.Text), "###,##0")
                Reader.Close()
            Catch ex As Exception
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Resolves a price into H for the code in EditedKode and the quantity in Qty rather than the
    ''' entry boxes, always with the at-most tier rule. When no tier applies, it falls back to
    ''' H_Standard.
    ''' </summary>
    Sub CEK_SATUAN_GROSIR()
        CEK_Harga_Standard()
        Dim cmdCekHarga As New SqlCommand
        With cmdCekHarga
            Try
                .Connection = CONN.Open
                .CommandText = "SELECT TOP 1 * FROM Barang_Multi_Harga WHERE Kode= @Kode AND Qty_Min<=@Qty Order By Qty_Min Desc"
                .Parameters.AddWithValue("@Kode", EditedKode)
                .Parameters.AddWithValue("@Qty", Qty)
                Reader = .ExecuteReader
                If Reader.Read = True Then
                    H = Reader.Item("Harga")
                Else
                    H = H_Standard
                End If
                Reader.Close()
            Catch ex As Exception
                MsgBox("ERROR CEK Harga " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Every matching row is read, so the last one read sets Stock. If the query fails, Stock is
    ''' set to 1e18 rather than left at its previous value.
    ''' </summary>
    Sub CEK_Stock(ByRef KodeBrg As String, Lokasi As String)
        cmdStock = New SqlCommand
        With cmdStock
            .Connection = CONN.Open
            .Parameters.AddWithValue("@KodeBrg", KodeBrg)
            .Parameters.AddWithValue("@Lokasi", Lokasi)
            .CommandText = "SELECT * FROM Stock_Table WHERE Kode=@KodeBrg And Lokasi=@Lokasi"
            Try
                Reader = cmdStock.ExecuteReader
                Do While Reader.Read
                    Stock = Reader.Item("Stock")
                Loop
            Catch ex As Exception
                Stock = 1000000000000000000.0
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Gross line values plus the first discount per unit. For example, a quantity of 3 at 10,000
    ''' with 10 percent gives Disc 1,000, Harga2 9,000 and SubDiscount1 3,000, while Subtotal stays
    ''' at the gross 30,000.
    ''' </summary>
    Sub HITUNG()
        Subtotal = CDbl(txtQty.Text) * CDbl(txtHarga.Text)
        SubHPP = CDbl(txtQty.Text) * CDbl(txtHPP.Text)
        '## DISC
        If rdoRP.Checked = True Then
            Disc = CDbl(txtDisc.Text)
        ElseIf rdoPercent.Checked = True Then
            Disc = CDbl(txtDisc.Text) * CDbl(txtHarga.Text) / 100
        End If
        Harga2 = CDbl(txtHarga.Text) - Disc
        SubDiscount1 = CDbl(txtQty.Text) * Disc
    End Sub

    ''' <summary>
    ''' Must run after HITUNG, because the percent form of the second discount is taken from Harga2,
    ''' the price after the first discount. Continuing the example, a 5 percent Disc2 is 450,
    ''' SubDiscount is 3,000 + 3 × 450 = 4,350, and Subtotal2 is 3 × 9,000 = 27,000, since Harga2 is
    ''' reset to price minus Disc only.
    ''' </summary>
    Sub HITUNG2()
        Subtotal = CDbl(txtQty.Text) * CDbl(txtHarga.Text)
        SubHPP = CDbl(txtQty.Text) * CDbl(txtHPP.Text)
        If rdoRP.Checked = True Then
            Disc2 = CDbl(txtDisc2.Text)
        ElseIf rdoPercent.Checked = True Then
            Disc2 = CDbl(txtDisc2.Text) * Harga2 / 100
        End If
        Harga2 = CDbl(txtHarga.Text) - Disc
        SubDiscount = SubDiscount1 + (CDbl(txtQty.Text) * Disc2)
        Subtotal2 = CDbl(txtQty.Text) * Harga2
    End Sub

    ''' <summary>
    ''' Line indexes are numbered per invoice. MAX returns NULL when the invoice has no lines yet,
    ''' giving 1; otherwise the highest index plus one is used, so a maximum of 4 yields "5".
    ''' </summary>
    Sub GET_IDx()
        Dim NewIDx As Integer
        Dim cmdMaxIDx As New SqlCommand("SELECT MAX([Idx]) AS MaxIDx " &
                        "FROM JualDetailTemp WHERE NoFak=@NoFak", CONN.Open)
        cmdMaxIDx.Parameters.AddWithValue("@NoFak", txtNoFak.Text)
        Dim MaxIDxRetriever As Object
        MaxIDxRetriever = cmdMaxIDx.ExecuteScalar
        If MaxIDxRetriever Is DBNull.Value Then
            NewIDx = 1
        Else
            strIDx = CStr(MaxIDxRetriever)
            NewIDx = CInt(MaxIDxRetriever + 1)
        End If
        ' strIDx always ends up as the new index here, whatever was assigned inside the branch
        ' above.
        strIDx = NewIDx.ToString
    End Sub

    Sub INSERT_DETAIL_TEMP()
        ' Qty comes from the quantity box only for the standard source. For other sources, the Qty
        ' already set by the caller is kept.
        If Source_CEK_Barang = "Standard" Then
            Qty = txtQty.Text
        End If
        ' The index has to be fetched before the parameters are built, because @Idx reads strIDx.
        GET_IDx()
        cmdJualDetailTemp = New SqlCommand
        With cmdJualDetailTemp
            .Connection = CONN.Open
            .CommandText = "Insert Into JualDetailTemp(NoFak,Idx,TglFak,Jenis,KodeBrg," &
                "NamaBrg,HPP,Harga,Discount,Qty,Satuan,SubHPP,Subtotal,SubDiscount,UserID,Lokasi," &
                "BKP,Point_Enabled,Satuan2,Konversi)VALUES (@NoFak,@Idx,@TglFak,@Jenis,@KodeBrg," &
                "@NamaBrg,@HPP,@Harga,@Discount,@Qty,@Satuan,@SubHPP,@Subtotal,@SubDiscount,@UserID," &
                "@Lokasi,@BKP,@Point_Enabled,@Satuan2,@Konversi)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@Idx", strIDx)
            .Parameters.AddWithValue("@TglFak", lblDate.Text & " " & lblTime.Text)
            .Parameters.AddWithValue("@Jenis", Jenis)
            .Parameters.AddWithValue("@KodeBrg", txtKodeBarang.Text)
            .Parameters.AddWithValue("@NamaBrg", txtNamaBarang.Text)
            .Parameters.AddWithValue("@HPP", Convert.ToDecimal(txtHPP.Text))
            .Parameters.AddWithValue("@Harga", Convert.ToDecimal(txtHarga.Text))
            ' Discount holds the combined per-unit discount, and Subtotal holds the gross amount
            ' before discounts. The reductions appear only in SubDiscount.
            .Parameters.AddWithValue("@Discount", CDec(Disc + Disc2))
            .Parameters.AddWithValue("@Qty", Convert.ToDecimal(txtQty.Text))
            .Parameters.AddWithValue("@Satuan", txtSatuan.Text)
            .Parameters.AddWithValue("@SubHPP", CDec(SubHPP))
            .Parameters.AddWithValue("@Subtotal", CDec(Subtotal))
            .Parameters.AddWithValue("@SubDiscount", CDec(SubDiscount))
            .Parameters.AddWithValue("@UserID", lblUserID.Text)
            .Parameters.AddWithValue("@Lokasi", cboLocation.Text)
            .Parameters.AddWithValue("@BKP", BKP)
            .Parameters.AddWithValue("@Point_Enabled", Point_Enabled)
            .Parameters.AddWithValue("@Satuan2", Satuan2)
            .Parameters.AddWithValue("@Konversi", Konversi)
            Try
                .ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name() & " " & ex.Message, MsgBoxStyle.Critical)
            End Try
            ' These resets happen even when the insert fails, so the next lookup starts with a
            ' multiple of 1 and no preset unit.
            Qty_Multi = 1
            Satuan2 = Nothing
        End With
    End Sub
#End Region

End Class
