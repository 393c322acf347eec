Imports System.Data.SqlClient

' The invoice's core piece: item lookup, line entry into JualDetailTemp, totals and the JualHead /
' JualDetail / order writes that btnSimpan runs. Written after the twins in Sales_Order's Loading,
' ItemLookup and Saving pieces and Sales' ItemLookup, DetailTemp and Entry pieces, with Sales_Faktur's
' units (cboSatuan, Konversi, Satuan2) and final discount.
Partial Public Class Sales_Faktur
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Customer and items"
    Public Sub CEK_Customer()
        Dim Limit As Double
        Dim cmd As New SqlCommand("Select * From Customer_Detail WHERE Kode=@Kode")
        cmd.Parameters.AddWithValue("@Kode", txtKode_C.Text)
        Try
            Reader = ExecuteReaderSafe(cmd)
            If Reader.Read Then
                txtNama_C.Text = Reader.Item("Nama")
                txtHutang.Text = Format(CDec(Reader.Item("Saldo")), "###,##0")
                Alamat_C = Reader.Item("Alamat").ToString
                Regions = Reader.Item("Region").ToString
                If Not IsDBNull(Reader.Item("TipeHarga")) Then cboHarga.Text = Reader.Item("TipeHarga")
                Limit = Reader.Item("Limit")
                Limited = Limit > 0
                txtSisaLimit.Text = Format(CDec(Reader.Item("Sisa_Limit")), "###,##0")
                Reader.Close()
                LANJUT()
            Else
                Reader.Close()
                MsgBox("Customer dengan kode " & txtKode_C.Text & " Tidak ditemukan. Masukkan kembali kode Customer atau tekan F5 Untuk Mencari", vbExclamation)
                txtKode_C.SelectAll()
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ' A barcode listed in the multi-price table stands for its item in a larger unit.
    Public Sub CEK_BarcodeOnMultiHarga()
        Dim Unit As Double = 1
        Harga_Gab = 0
        Dim dv As New DataView(dtFMultiHarga, "Barcode='" & txtKodeBarang.Text.Replace("'", "''") & "'", "", DataViewRowState.CurrentRows)
        If dv.Count > 0 Then
            txtKodeBarang.Text = dv(0).Item("Kode").ToString
            Unit = dv(0).Item("Qty_Min")
            If Not IsDBNull(dv(0).Item("Harga_Gab")) Then Harga_Gab = dv(0).Item("Harga_Gab")
        End If
        IsMultiBarcode = dv.Count > 0
        CEK_BARANG(Unit)
    End Sub

    Public Sub CEK_BARANG(ByVal Unit As Double)
        If txtKodeBarang.Text.Trim = "" Then Exit Sub
        If Unit <= 0 Then Unit = 1
        dvFBarang = New DataView(dtFBarang, "Kode='" & txtKodeBarang.Text.Replace("'", "''") & "' AND Status=1", "Nama Asc", DataViewRowState.CurrentRows)
        If dvFBarang.Count = 0 Then
            MsgBox("Barang dengan kode " & txtKodeBarang.Text & " tidak ditemukan.", MsgBoxStyle.Exclamation)
            txtKodeBarang.Text = ""
            txtKodeBarang.Select()
            Exit Sub
        End If
        Dim r As DataRowView = dvFBarang(0)
        txtNamaBarang.Text = r("Nama").ToString
        Jenis = r("Jenis")
        BKP = r("BKP")
        Stocked = r("Stocked")
        Point_Enabled = r("Point_Enabled")
        txtSatuanStandard.Text = r("Satuan").ToString
        txtSatuanGrosir.Text = If(IsDBNull(r("Satuan_G")), 0, r("Satuan_G"))
        HPPStandard = r("HPP")
        H_Standard = r("Harga")
        Populate_cboSatuan()
        cboSatuan.SelectedValue = Unit
        If cboSatuan.SelectedValue Is Nothing Then cboSatuan.SelectedValue = 1.0
        Konversi = cboSatuan.SelectedValue
        Satuan2 = cboSatuan.Text
        Qty_Multi = 1
        txtHPP.Text = Format(CDec(HPPStandard * Konversi), "###,##0")
        Select Case cboHarga.Text
            Case "Grosir" : H = r("Harga_G") * Konversi
            Case "Grosir Special" : H = r("Harga_GS") * Konversi
            Case "Grosir DO" : H = r("Harga_DO") * Konversi
            Case "Internal" : H = (r("HPP") * Konversi) + r("Ongkos_Kerja")
            Case Else : H = If(Harga_Gab > 0, Harga_Gab, r("Harga") * Konversi)
        End Select
        StatusHarga = If(cboHarga.Text = "", "Standard", cboHarga.Text)
        txtHarga.Text = Format(CDec(H), "###,##0")
        HargaLama = H / Konversi
        If My.Settings.Customer_Special_Price Then
            Dim cmd As New SqlCommand("SELECT Harga FROM CSP WHERE KodeBrg=@KodeBrg AND Customer=@Customer")
            cmd.Parameters.AddWithValue("@KodeBrg", txtKodeBarang.Text)
            cmd.Parameters.AddWithValue("@Customer", txtKode_C.Text)
            Reader = ExecuteReaderSafe(cmd)
            If Reader.Read Then
                txtHarga.Text = Format(CDec(Reader("Harga") * Konversi), "###,##0")
                StatusHarga = "CSP"
                HargaLama = Reader("Harga")
            End If
            Reader.Close()
        End If
        txtDisc.Text = If(IsDBNull(r("Disc")), 0, r("Disc"))
        Stock = If(IsDBNull(r("Stock")), 0, r("Stock")) / Konversi
        Jasa = (Jenis = My.Settings.Jasa)
        If chkHistory.Checked Then Show_History()
        If EditDG Then
            txtQty.Select()
        ElseIf My.Settings.MultiLocation Then
            cboLocation.Select()
        Else
            txtQty.Text = 1
            If chkQty.CheckState = CheckState.Checked Then Qty_Entered() Else txtQty.Select()
        End If
    End Sub

    Private Sub Populate_cboSatuan()
        Dim dt As New DataTable
        dt.Columns.Add("Text", GetType(String))
        dt.Columns.Add("Value", GetType(Double))
        dt.Rows.Add(txtSatuanStandard.Text, 1)
        For Each dr As DataRow In dtFMultiHarga.Select("Kode='" & txtKodeBarang.Text.Replace("'", "''") & "' AND Keterangan<>''", "Qty_Min ASC")
            dt.Rows.Add(dr!Keterangan, dr!Qty_Min)
        Next
        cboSatuan.DisplayMember = "Text"
        cboSatuan.ValueMember = "Value"
        cboSatuan.DataSource = dt
    End Sub

    Sub CEK_Stock(ByVal KodeBrg As String, ByVal Lok As String, ByVal Unit As Decimal)
        Dim cmd As New SqlCommand("SELECT TOP 1 Stock FROM Lokasi_Stock WHERE Kode=@KodeBrg And Lokasi=@Lokasi")
        cmd.Parameters.AddWithValue("@KodeBrg", KodeBrg)
        cmd.Parameters.AddWithValue("@Lokasi", Lok)
        Try
            Reader = ExecuteReaderSafe(cmd)
            Stock = If(Reader.Read, Reader!Stock / Unit, 0)
            Reader.Close()
        Catch ex As Exception
            Stock = 1000000000000000000
        End Try
    End Sub

    ' The price of the edited line for its new quantity: the best multi-price tier reached, or the
    ' standard price.
    Sub CEK_SATUAN_GROSIR()
        Dim cmd As New SqlCommand("SELECT TOP 1 Harga FROM Barang_Multi_Harga WHERE Kode=@Kode AND Qty_Min<=@Qty Order By Qty_Min Desc")
        cmd.Parameters.AddWithValue("@Kode", EditedKode)
        cmd.Parameters.AddWithValue("@Qty", Qty)
        Dim Std As New DataView(dtFBarang, "Kode='" & EditedKode.Replace("'", "''") & "'", "", DataViewRowState.CurrentRows)
        H = If(Std.Count > 0, Std(0)("Harga"), DGX.Item("Harga", DGX.CurrentRow.Index).Value)
        Try
            Reader = ExecuteReaderSafe(cmd)
            If Reader.Read Then H = Reader("Harga")
            Reader.Close()
        Catch ex As Exception
            HandleError(ex, cmd.CommandText, "CEK_SATUAN_GROSIR", True)
        End Try
    End Sub
#End Region

#Region "Line entry"
    Sub Qty_Entered()
        If txtQty.Text = "" OrElse Val(txtQty.Text) <= 0 Then txtQty.Select() : Exit Sub
        If Stocked And (My.Settings.Sale_Empty_Stock = "Jangan Izinkan" Or My.Settings.Sale_Empty_Stock = "Peringati") Then
            CEK_Stock(txtKodeBarang.Text, cboLocation.Text, CDec(cboSatuan.SelectedValue))
            If CDbl(txtQty.Text) > Stock Then
                If My.Settings.Sale_Empty_Stock = "Jangan Izinkan" Then
                    MsgBox("Stock Tidak Mencukupi. Jumlah Stock " & txtNamaBarang.Text & " di " & cboLocation.Text & " Hanya " & Stock & " " & cboSatuan.Text, MsgBoxStyle.Critical)
                    txtQty.Select()
                    Exit Sub
                ElseIf MsgBox("Stock Tidak Mencukupi. Jumlah Stock " & txtNamaBarang.Text & " Hanya " & Stock & " Lanjutkan Penjualan?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical) = MsgBoxResult.No Then
                    txtQty.Select()
                    Exit Sub
                End If
            End If
        End If
        GoTo_Harga()
    End Sub

    Sub GoTo_Harga()
        Konversi = cboSatuan.SelectedValue
        Satuan2 = cboSatuan.Text
        If My.Settings.Auto_Price And Not Jasa Then
            Harga_Entered()
        Else
            txtHarga.Select()
        End If
    End Sub

    Sub Harga_Entered()
        If txtHarga.Text = "" Then Exit Sub
        If My.Settings.Update_Harga Then Update_Harga()
        If chkDisc.CheckState = CheckState.Checked Then
            txtHarga.Text = Format(CDec(txtHarga.Text), "###,##0")
            If txtDisc.Text = "" Then txtDisc.Text = 0
            Disc_Entered()
            Disc_Entered_2()
        Else
            txtDisc.Select()
        End If
    End Sub

    Sub Disc_Entered()
        Konversi = cboSatuan.SelectedValue
        Subtotal = txtQty.Text * txtHarga.Text
        SubHPP = txtQty.Text * txtHPP.Text
        If rdoRP.Checked Then
            Disc = txtDisc.Text / Konversi
        Else
            Disc = (txtDisc.Text / 100) * (txtHarga.Text / Konversi)
        End If
        Harga2 = txtHarga.Text - (Disc * Konversi)
        SubDiscount1 = txtQty.Text * Disc * Konversi
        txtDisc2.Text = 0
        txtDisc2.Select()
    End Sub

    ' Adds the line (or adds its quantity to the same item, unit, price and discount already in
    ' the grid), then refreshes the grid and the totals.
    Sub Disc_Entered_2()
        If txtDisc2.Text = "" Then txtDisc2.Text = 0
        If rdoRP.Checked Then
            Disc2 = txtDisc2.Text / Konversi
        Else
            Disc2 = (txtDisc2.Text * (Harga2 / Konversi)) / 100
        End If
        SubDiscount = SubDiscount1 + (txtQty.Text * Disc2 * Konversi)
        CEK_TEMP()
        Dim cmd As New SqlCommand
        With cmd.Parameters
            .AddWithValue("@NoFak", txtNoFak.Text)
            .AddWithValue("@TglFak", CDate(lblDate.Text))
            .AddWithValue("@Jenis", Jenis)
            .AddWithValue("@KodeBrg", txtKodeBarang.Text)
            .AddWithValue("@NamaBrg", txtNamaBarang.Text)
            .AddWithValue("@HPP", CDec(txtHPP.Text) / Konversi)
            .AddWithValue("@Harga", CDec(txtHarga.Text) / Konversi)
            .AddWithValue("@Discount", CDec(Disc + Disc2))
            .AddWithValue("@Qty", (CDec(txtQty.Text) * Konversi) + If(Adding, OldQty, 0))
            .AddWithValue("@Satuan", txtSatuanStandard.Text)
            .AddWithValue("@SubHPP", CDec(SubHPP) + If(Adding, OldSubHPP, 0))
            .AddWithValue("@Subtotal", CDec(Subtotal) + If(Adding, OldSubTotal, 0))
            .AddWithValue("@SubDiscount", CDec(SubDiscount) + If(Adding, OldSubDisc, 0))
            .AddWithValue("@UserID", lblUserID.Text)
            .AddWithValue("@Lokasi", cboLocation.Text)
            .AddWithValue("@BKP", BKP)
            .AddWithValue("@Point_Enabled", Point_Enabled)
            .AddWithValue("@Satuan2", cboSatuan.Text)
            .AddWithValue("@Konversi", Konversi)
        End With
        If Adding Then
            cmd.Parameters.AddWithValue("@Idx", Idx)
            cmd.CommandText = "UPDATE JualDetailTemp SET Qty=@Qty,SubHPP=@SubHPP,Subtotal=@Subtotal,SubDiscount=@SubDiscount WHERE NoFak=@NoFak AND Idx=@Idx"
        Else
            Dim cmdIdx As New SqlCommand("SELECT ISNULL(MAX(Idx),0)+1 FROM JualDetailTemp WHERE NoFak=@NoFak")
            cmdIdx.Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            cmd.Parameters.AddWithValue("@Idx", CInt(ExecuteScalarSafe(cmdIdx)))
            cmd.CommandText = "INSERT INTO JualDetailTemp(NoFak,Idx,TglFak,Jenis,KodeBrg,NamaBrg,HPP,Harga,Discount,Qty,Satuan,SubHPP,Subtotal,SubDiscount,UserID,Lokasi,BKP,Point_Enabled,Satuan2,Konversi) " &
                              "VALUES (@NoFak,@Idx,@TglFak,@Jenis,@KodeBrg,@NamaBrg,@HPP,@Harga,@Discount,@Qty,@Satuan,@SubHPP,@Subtotal,@SubDiscount,@UserID,@Lokasi,@BKP,@Point_Enabled,@Satuan2,@Konversi)"
        End If
        ExecuteNonQuerySafe(cmd, "Disc_Entered_2", True, True)
        If Stocked Then Update_Stock(txtKodeBarang.Text, cboLocation.Text, (Stock - CDbl(txtQty.Text)) * Konversi)
        INS_DGX()
        SUM_DB()
        If My.Settings.Usaha_Jasa Then
            SUM_BRG()
            SUM_JASA()
        End If
        SUM_NonBKP()
        CLEAR_TEXT()
        BayarToolStripMenuItem.Enabled = True
        btnBayar.Enabled = True
    End Sub

    Private Sub CEK_TEMP()
        Dim cmd As New SqlCommand("SELECT Idx,Qty,SubHPP,SubTotal,SubDiscount FROM JualDetailTemp WHERE NoFak=@NoFak AND KodeBrg=@KodeBrg AND Lokasi=@Lokasi AND Harga=@Harga AND Discount=@Discount AND Satuan2=@Satuan2")
        With cmd.Parameters
            .AddWithValue("@NoFak", txtNoFak.Text)
            .AddWithValue("@KodeBrg", txtKodeBarang.Text)
            .AddWithValue("@Lokasi", cboLocation.Text)
            .AddWithValue("@Harga", CDec(txtHarga.Text) / Konversi)
            .AddWithValue("@Discount", CDec(Disc + Disc2))
            .AddWithValue("@Satuan2", cboSatuan.Text)
        End With
        Try
            Reader = ExecuteReaderSafe(cmd)
            Adding = Reader.Read
            If Adding Then
                Idx = Reader("Idx")
                OldQty = Reader("Qty")
                OldSubHPP = Reader("SubHPP")
                OldSubTotal = Reader("SubTotal")
                OldSubDisc = Reader("SubDiscount")
            End If
            Reader.Close()
        Catch ex As Exception
            Adding = False
        End Try
    End Sub

    Sub INS_DGX()
        dtJualDetailTempF = ParamTable("Select * From JualDetailTemp Where NoFak=@NoFak Order By Idx", "@NoFak", txtNoFak.Text)
        DGX.DataSource = dtJualDetailTempF
        For Each c As DataGridViewColumn In DGX.Columns
            c.Visible = "Idx KodeBrg NamaBrg Harga Discount Qty Satuan2 SubTotal SubDiscount Lokasi".Split(" "c).Contains(c.Name)
            c.ReadOnly = Not (c.Name = "Harga" Or c.Name = "Discount" Or c.Name = "Qty")
            If c.ValueType Is GetType(Decimal) Or c.ValueType Is GetType(Double) Then c.DefaultCellStyle.Format = "###,##0.##"
        Next
    End Sub

    Sub CLEAR_TEXT()
        txtKodeBarang.Text = ""
        txtNamaBarang.Text = ""
        txtHarga.Text = ""
        txtHPP.Text = ""
        txtQty.Text = ""
        txtSatuanStandard.Text = ""
        txtDisc.Text = ""
        txtDisc2.Text = ""
        lblSubtotal.Text = ""
        cboSatuan.DataSource = Nothing
        EditDG = False
        txtKodeBarang.Enabled = True
        txtKodeBarang.Select()
    End Sub

    Sub CLEAR_ALL_TEXT()
        CLEAR_TEXT()
        For Each t As TextBox In {txtTotal, txtBayar, txtTotalDisc, txtSisa, txtHutang, txtTotalBrg, txtTotalJasa, txtJT, txtJW, txtSisaLimit, txtNama_C}
            t.Text = ""
        Next
        txtGrandTotal.Text = ""
        txtDiscAkhir.Text = 0
        cboHarga.Text = "Standard"
        GrandTotal = 0
        TotalSebelumDiscAkhir = 0
        Limited = False
    End Sub
#End Region

#Region "Totals"
    Sub SUM_DB()
        Dim cmd As New SqlCommand("SELECT ISNULL(SUM(SubHPP),0),ISNULL(SUM(Subtotal),0),ISNULL(SUM(SubDiscount),0) FROM JualDetailTemp WHERE NoFak=@NoFak")
        cmd.Parameters.AddWithValue("@NoFak", txtNoFak.Text)
        Reader = ExecuteReaderSafe(cmd)
        If Reader.Read Then
            TotalHPP = Reader.GetValue(0)
            txtTotalHPP.Text = TotalHPP
            Total = Reader.GetValue(1)
            ShowDisc = Reader.GetValue(2)
        End If
        Reader.Close()
        txtTotal.Text = Format(CDec(Total), "###,##0")
        txtTotalDisc.Text = Format(CDec(ShowDisc), "###,##0")
        TotalSebelumDiscAkhir = Total - ShowDisc
        GrandTotal = TotalSebelumDiscAkhir - Val(txtDiscAkhir.Text.Replace(",", ""))
        txtGrandTotal.Text = Format(CDec(GrandTotal), "###,##0")
    End Sub

    Private Function SumLines(ByVal Filter As String, ByVal Value As Object) As Decimal
        Dim cmd As New SqlCommand("SELECT ISNULL(SUM(Subtotal),0)-ISNULL(SUM(SubDiscount),0) FROM JualDetailTemp WHERE NoFak=@NoFak AND " & Filter)
        cmd.Parameters.AddWithValue("@NoFak", txtNoFak.Text)
        cmd.Parameters.AddWithValue("@V", Value)
        Return CDec(ExecuteScalarSafe(cmd))
    End Function

    Sub SUM_BRG()
        txtTotalBrg.Text = Format(SumLines("Jenis<>@V", My.Settings.Jasa), "###,##0")
    End Sub

    Sub SUM_JASA()
        txtTotalJasa.Text = Format(SumLines("Jenis=@V", My.Settings.Jasa), "###,##0")
    End Sub

    Sub SUM_NonBKP()
        NonBKP = SumLines("BKP=@V", False)
    End Sub
#End Region

#Region "Save"
    Sub CEK_DETAIL()
        Status_Trx = If(ParamTable("Select * From JualDetail Where NoFak=@NoFak", "@NoFak", txtNoFak.Text).Rows.Count > 0, "OK", "")
    End Sub

    Sub CEK_HEAD()
        Dim cmd As New SqlCommand("SELECT COUNT(*) FROM JualHead WHERE NoFaktur=@NoFaktur")
        cmd.Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)
        HeadStatus = CInt(ExecuteScalarSafe(cmd)) > 0
    End Sub

    Private Function HeadCommand(ByVal Sql As String) As SqlCommand
        Dim cmd As New SqlCommand(Sql)
        Dim Tgl As Date = CDate(lblDate.Text)
        With cmd.Parameters
            .AddWithValue("@NoFaktur", txtNoFak.Text)
            .AddWithValue("@TglFaktur", Tgl)
            .AddWithValue("@JTempo", If(IsDate(txtJT.Text), CDate(txtJT.Text), Tgl))
            .AddWithValue("@Customer", If(txtKode_C.Text = "", "000", txtKode_C.Text))
            .AddWithValue("@Total", CDec(Total))
            .AddWithValue("@Discount", CDec(ShowDisc))
            .AddWithValue("@Bayar", CDec(Val(txtBayar.Text.Replace(",", ""))))
            .AddWithValue("@Sisa", CDec(Val(txtSisa.Text.Replace(",", ""))))
            .AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
            .AddWithValue("@SalesType", If(cboPPN.Text = "PPN Included", "Faktur", "NonPPN"))
            .AddWithValue("@Lunas", Val(txtSisa.Text.Replace(",", "")) <= 0)
            .AddWithValue("@Salesman", If(cboSalesman.Text = "", "-", cboSalesman.Text))
            .AddWithValue("@Kas_ID", If(cboAkun.SelectedValue, ""))
            .AddWithValue("@Disc_Akhir", CDec(Val(txtDiscAkhir.Text.Replace(",", ""))))
        End With
        Return cmd
    End Function

    Sub INS_HEAD()
        ExecuteNonQuerySafe(HeadCommand("INSERT INTO JualHead (NoFaktur,TglFaktur,JTempo,Customer,Total,Discount,Bayar,Sisa,Jurnal_ID,SalesType,Lunas,Sisa_Faktur,Salesman,Kas_ID,Disc_Akhir,Charge) " &
                                        "VALUES (@NoFaktur,@TglFaktur,@JTempo,@Customer,@Total,@Discount,@Bayar,@Sisa,@Jurnal_ID,@SalesType,@Lunas,@Sisa,@Salesman,@Kas_ID,@Disc_Akhir,0)"), "INS_HEAD", True, True)
        Uploader_INS("JualHead", "NoFaktur", txtNoFak.Text, "Insert", "", "")
    End Sub

    Sub UPDATE_HEAD()
        ExecuteNonQuerySafe(HeadCommand("UPDATE JualHead SET TglFaktur=@TglFaktur,JTempo=@JTempo,Customer=@Customer,Total=@Total,Discount=@Discount,Bayar=@Bayar,Sisa=@Sisa," &
                                        "Jurnal_ID=@Jurnal_ID,SalesType=@SalesType,Lunas=@Lunas,Sisa_Faktur=@Sisa,Salesman=@Salesman,Kas_ID=@Kas_ID,Disc_Akhir=@Disc_Akhir,Charge=ISNULL(Charge,0) WHERE NoFaktur=@NoFaktur"), "UPDATE_HEAD", True, True)
        Uploader_INS("JualHead", "NoFaktur", txtNoFak.Text, "Update", "", "")
    End Sub

    ' An invoice made from a sales order marks the order as delivered with the delivered totals.
    Sub UPDATE_HEAD_ORDER()
        ExecuteNonQuerySafe(HeadCommand("UPDATE JualHeadOrder SET Total=@Total,Discount=@Discount,Bayar=@Bayar,Sisa=@Sisa,Lunas=@Lunas,Terkirim='1' WHERE NoFaktur=@NoFaktur"), "UPDATE_HEAD_ORDER", True, True)
    End Sub

    Private Sub RunForInvoice(ByVal Sql As String, ByVal Name As String)
        Dim cmd As New SqlCommand(Sql)
        cmd.Parameters.AddWithValue("@NoFak", txtNoFak.Text)
        ExecuteNonQuerySafe(cmd, Name, True, True)
    End Sub

    Sub INS_DETAIL()
        RunForInvoice("INSERT INTO JualDetail(NoFak,Idx,TglFak,Jenis,KodeBrg,HPP,Harga,Discount,Qty,SubHPP,SubTotal,SubDiscount,UserID,Lokasi,BKP,Point_Enabled,Satuan2,Konversi) " &
                      "SELECT NoFak,Idx,TglFak,Jenis,KodeBrg,HPP,Harga,Discount,Qty,SubHPP,SubTotal,SubDiscount,UserID,Lokasi,BKP,Point_Enabled,Satuan2,Konversi FROM JualDetailTemp WHERE NoFak=@NoFak", "INS_DETAIL")
        Uploader_INS("JualDetail", "NoFak", txtNoFak.Text, "Insert", "", "")
    End Sub

    Sub DEL_JualDetail()
        RunForInvoice("DELETE FROM JualDetail WHERE NoFak=@NoFak", "DEL_JualDetail")
    End Sub

    Sub DEL_JualDetailOrder()
        RunForInvoice("DELETE FROM JualDetailOrder WHERE NoFak=@NoFak", "DEL_JualDetailOrder")
    End Sub

    Sub INS_DETAIL_Order()
        RunForInvoice("INSERT INTO JualDetailOrder(NoFak,Idx,TglFak,Jenis,KodeBrg,HPP,Harga,Discount,Qty,SubHPP,SubTotal,SubDiscount,UserID,Lokasi,BKP) " &
                      "SELECT NoFak,Idx,TglFak,Jenis,KodeBrg,HPP,Harga,Discount,Qty,SubHPP,SubTotal,SubDiscount,UserID,Lokasi,BKP FROM JualDetailTemp WHERE NoFak=@NoFak", "INS_DETAIL_Order")
    End Sub

    ' Del_One removes the selected grid line; anything else removes every temp line of the invoice.
    Sub DEL_JualDetailTemp()
        If DGX_DEL = "Del_One" AndAlso DGX.CurrentRow IsNot Nothing Then
            Dim cmd As New SqlCommand("DELETE FROM JualDetailTemp WHERE NoFak=@NoFak AND Idx=@Idx")
            cmd.Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            cmd.Parameters.AddWithValue("@Idx", DGX.Item("Idx", DGX.CurrentRow.Index).Value)
            ExecuteNonQuerySafe(cmd, "DEL_JualDetailTemp", True, True)
        Else
            RunForInvoice("DELETE FROM JualDetailTemp WHERE NoFak=@NoFak", "DEL_JualDetailTemp")
        End If
        DGX_DEL = "Del_All"
    End Sub

    Sub DELL_ALL_JualDetailTemp()
        RunForInvoice("DELETE FROM JualDetailTemp WHERE NoFak=@NoFak", "DELL_ALL_JualDetailTemp")
    End Sub
#End Region
End Class
