' Runs the item-entry flow of the sales form and keeps the invoice totals in step with the
' temporary detail table. Qty_Entered checks stock according to the settings, then GoTo_Satuan,
' Satuan_Entered and GoTo_Harga move focus to the unit or price field, or price the line
' automatically. Harga_Entered enforces the minimum price and leads into the discount steps, and
' Disc_Entered_2 saves the line, adjusts stock, reloads the grid and totals, and checks for a
' free-item promo. The SUM_ methods total JualDetailTemp rows for the current invoice number, and
' all of them share the form-level Reader. Form fields such as Qty, Stock, Stocked, Adding and
' Source_CEK_Barang carry state from one step to the next.
Imports System.Data.SqlClient
Partial Public Class Sales
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Resets every entry and total field and the per-item state, so the next scan starts from a
    ''' blank line. The price type and Source_CEK_Barang go back to "Standard", so the next lookup
    ''' is not treated as a promo item.
    ''' </summary>
    Sub CLEAR_ALL_TEXT()
        txtKodeBarang.Text = ""
        txtNamaBarang.Text = ""
        txtQty.Text = ""
        txtDisc.Text = ""
        txtDisc2.Text = ""
        txtSatuanStandard.Text = ""
        txtHarga.Text = ""
        lblSubtotal.Text = ""
        txtHPP.Text = ""
        txtTotal.Text = ""
        txtGrandTotal.Text = ""
        txtBayar.Text = ""
        txtTotalDisc.Text = ""
        txtSisa.Text = ""
        txtAlamat.Text = ""
        txtTotalBrg.Text = ""
        txtTotalJasa.Text = ""
        cboHarga.Text = "Standard"
        cboSalesman.Text = ""
        Qty = 0
        Source_CEK_Barang = "Standard"
        txtKodeDokter.Text = ""
        txtNamaDokter.Text = ""
        ' IsPopulatingSatuan stays True while the unit list is unbound so that code checking the
        ' flag can ignore the change; the Finally clears the flag even if unbinding throws.
        IsPopulatingSatuan = True
        Try
            cboSatuan.DataSource = Nothing
        Finally
            IsPopulatingSatuan = False
        End Try
        ' Qty_Multi goes back to 1 rather than 0, so the next line starts with a neutral
        ' multiplier.
        Qty_Multi = 1
        Harga_Gab = 0
        IsMultiBarcode = False
    End Sub

    ''' <summary>
    ''' Acts only when the selected grid row holds the membership-extension item (code equal to
    ''' Perpanjang_Member). It sets the customer's Point.Expired to today's date as text, tells the
    ''' user, then switches to customer "000" and reloads that customer through CEK_Customer.
    ''' </summary>
    Sub DEL_Perpanjang_One()
        If DGX.Item("KodeBrg", DGX.CurrentRow.Index).Value = Perpanjang_Member Then
            Dim CmdPerpanjang As New SqlCommand
            With CmdPerpanjang
                Try
                    .CommandText = "UPDATE Point SET Expired=@Expired WHERE Kode=@Kode"
                    .Parameters.AddWithValue("@Expired", CStr(Date.Today.Date))
                    .Parameters.AddWithValue("@Kode", txtKode_C.Text)
                    SQL_Safe.ExecuteNonQuerySafe(CmdPerpanjang, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    MsgBox("Perpanjangan Member Dihapus, Member Tidak Berlaku", MsgBoxStyle.Information)
                    txtKode_C.Text = "000"
                    CEK_Customer()
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
            End With
        End If

    End Sub

    ''' <summary>
    ''' Scans every grid row rather than only the current one, and runs the same expiry update once
    ''' for each matching row. It shows no message and does not change the customer.
    ''' </summary>
    Sub DEL_Perpanjang()
        For i As Integer = 0 To DGX.RowCount - 1
            If DGX.Rows(i).Cells("KodeBrg").Value = Perpanjang_Member Then
                Dim CmdPerpanjang As New SqlCommand
                With CmdPerpanjang
                    Try
                        .CommandText = "UPDATE Point SET Expired=@Expired WHERE Kode=@Kode"
                        .Parameters.AddWithValue("@Expired", CStr(Date.Today.Date))
                        .Parameters.AddWithValue("@Kode", txtKode_C.Text)
                        SQL_Safe.ExecuteNonQuerySafe(CmdPerpanjang, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    Catch ex As Exception
                        HandleError(ex, "N/A (Handled by Global)", "", True)
                    End Try
                End With
            End If
        Next
    End Sub

    ''' <summary>
    ''' Deletes all saved JualDetail rows for the invoice number using the form-level CmdJualDetail
    ''' command.
    ''' </summary>
    Sub DEL_JualDetail()
        CmdJualDetail = New SqlCommand
        With CmdJualDetail
            .CommandText = "DELETE FROM JualDetail WHERE NoFak=@NoFak"
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            Try
                SQL_Safe.ExecuteNonQuerySafe(CmdJualDetail, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Totals the goods lines, meaning rows whose Jenis differs from the Jasa setting, as
    ''' SUM(Subtotal) minus SUM(SubDiscount). For example, subtotals of 150,000 and discounts of
    ''' 10,000 show as "140,000". With no matching rows both sums are NULL, so the result is 0, and
    ''' any failure also shows 0.
    ''' </summary>
    Sub SUM_BRG()
        Dim CmdSumBrg As New SqlCommand
        With CmdSumBrg
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@Jasa", My.Settings.Jasa)
            .CommandText = "SELECT SUM(Subtotal),SUM(SubDiscount) FROM JualDetailTemp WHERE NoFak=@NoFak And Jenis<>@Jasa"
        End With
        Try
            ' Reader is shared by every SUM_ method, so the Finally must close it before another
            ' method can open a new reader.
            Reader = SQL_Safe.ExecuteReaderSafe(CmdSumBrg)
            While Reader.Read
                Dim Subtotal_TB, Disc3_TB As Decimal
                Subtotal_TB = 0
                Disc3_TB = 0
                If Not Reader.IsDBNull(0) Then Subtotal_TB = SafeDecimal(Reader.GetValue(0))
                If Not Reader.IsDBNull(1) Then Disc3_TB = SafeDecimal(Reader.GetValue(1))
                txtTotalBrg.Text = Format((Subtotal_TB - Disc3_TB), "###,##0")
            End While
        Catch
            txtTotalBrg.Text = Format(0D, "###,##0")
        Finally
            If Not Reader Is Nothing Then Reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Totals the service lines, meaning rows whose Jenis equals the Jasa setting, as subtotal
    ''' minus discount, with the same NULL-to-0 and error-to-0 handling as SUM_BRG.
    ''' </summary>
    Sub SUM_JASA()
        Dim CmdSumJs As New SqlCommand
        With CmdSumJs
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@Jasa", My.Settings.Jasa)
            .CommandText = "SELECT SUM(Subtotal),SUM(SubDiscount) FROM JualDetailTemp WHERE NoFak=@NoFak And Jenis=@Jasa"
        End With

        Try
            Reader = SQL_Safe.ExecuteReaderSafe(CmdSumJs)
            While Reader.Read
                Dim Subtotal_TB, Disc3_TB As Decimal
                Subtotal_TB = 0
                Disc3_TB = 0
                If Not Reader.IsDBNull(0) Then Subtotal_TB = SafeDecimal(Reader.GetValue(0))
                If Not Reader.IsDBNull(1) Then Disc3_TB = SafeDecimal(Reader.GetValue(1))
                txtTotalJasa.Text = Format((Subtotal_TB - Disc3_TB), "###,##0")
            End While
        Catch
            txtTotalJasa.Text = Format(0D, "###,##0")
        Finally
            If Not Reader Is Nothing Then Reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Stores the net amount of lines with BKP = False in NonBKP as a Double. NonBKP becomes 0 only
    ''' on an error or when the sums are NULL.
    ''' </summary>
    Sub SUM_NonBKP()
        Dim CmdSumNonBKP As New SqlCommand
        With CmdSumNonBKP
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@BKP", False)
            .CommandText = "SELECT SUM(Subtotal),SUM(SubDiscount) FROM JualDetailTemp WHERE NoFak=@NoFak And BKP=@BKP"
        End With
        Try
            Reader = SQL_Safe.ExecuteReaderSafe(CmdSumNonBKP)
            While Reader.Read
                Dim Subtotal_TB, Disc3_TB As Decimal
                Subtotal_TB = 0
                Disc3_TB = 0
                If Not Reader.IsDBNull(0) Then Subtotal_TB = SafeDecimal(Reader.GetValue(0))
                If Not Reader.IsDBNull(1) Then Disc3_TB = SafeDecimal(Reader.GetValue(1))
                NonBKP = Convert.ToDouble(Subtotal_TB - Disc3_TB)
            End While
        Catch

            NonBKP = 0
        Finally
            If Not Reader Is Nothing Then Reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Stores the net amount of lines with Point_Enabled = False in Non_Point. It reads a single
    ''' row and sets 0 explicitly when no row, a NULL sum or an error occurs.
    ''' </summary>
    Sub SUM_Non_Pointed()
        Dim CmdNonPoint As New SqlCommand
        With CmdNonPoint
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@Point_Enabled", False)
            .CommandText = "SELECT SUM(Subtotal),SUM(SubDiscount) FROM JualDetailTemp WHERE NoFak=@NoFak And Point_Enabled=@Point_Enabled"
        End With
        Try
            Reader = SQL_Safe.ExecuteReaderSafe(CmdNonPoint)
            If Reader.Read = True Then
                Dim Subtotal_RD, Disc3_RD As Decimal
                Subtotal_RD = 0
                Disc3_RD = 0
                If Not Reader.IsDBNull(0) Then Subtotal_RD = SafeDecimal(Reader.GetValue(0))
                If Not Reader.IsDBNull(1) Then Disc3_RD = SafeDecimal(Reader.GetValue(1))
                Non_Point = Convert.ToDouble(Subtotal_RD - Disc3_RD)
            Else
                Non_Point = 0
            End If
        Catch
            Non_Point = 0
        Finally
            If Not Reader Is Nothing Then Reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Stock is checked only when Sale_Empty_Stock is "Peringati" or "Jangan Izinkan" and the item
    ''' is stock-tracked. Every other path goes straight to GoTo_Satuan.
    ''' </summary>
    Sub Qty_Entered()
        If My.Settings.Sale_Empty_Stock = "Peringati" Or My.Settings.Sale_Empty_Stock = "Jangan Izinkan" Then
            If Stocked = True Then
                If My.Settings.MultiLocation = True Then
                    ' CEK_Stock refreshes Stock for the chosen location, using Konversi as the
                    ' unit factor. The location comes from cboLocation only when MultiLocation is
                    ' on; otherwise the default location setting is used.
                    CEK_Stock(txtKodeBarang.Text, cboLocation.Text, CDec(Konversi))
                Else
                    CEK_Stock(txtKodeBarang.Text, My.Settings.Location, CDec(Konversi))
                End If

                Dim Tot_QTY As Double
                Try
                    ' A non-numeric quantity counts as 0, so the stock comparison passes whenever
                    ' Stock is zero or more.
                    Tot_QTY = CDbl(txtQty.Text)
                Catch

                    Tot_QTY = 0
                End Try
                If Tot_QTY > Stock Then
                    ' "Jangan Izinkan" blocks the sale and replaces the quantity with the
                    ' available stock. For example, with a stock of 3 and a typed quantity of 5,
                    ' the quantity becomes 3 and focus stays on it. A stock of zero or less clears
                    ' the quantity and sends focus back to the item code.
                    If My.Settings.Sale_Empty_Stock = "Jangan Izinkan" Then
                        MsgBox("Stock Tidak Mencukupi. Jumlah Stock " & txtNamaBarang.Text & " di " & cboLocation.Text & " Hanya " & Stock & " " & cboSatuan.Text & "", MsgBoxStyle.Critical)
                        txtQty.Text = Stock
                        If CDbl(txtQty.Text) = 0 Then
                            txtQty.Text = ""
                            txtKodeBarang.Select()
                        ElseIf CDbl(txtQty.Text) < 0 Then
                            txtQty.Text = ""
                            txtKodeBarang.Select()
                        Else
                            txtQty.Select()
                        End If
                    Else
                        ' Under the warning setting the user decides. No trims the quantity the
                        ' same way as the blocking path and stops; Yes continues with the larger
                        ' quantity.
                        Msg = MsgBox("Stock Tidak Mencukupi. Jumlah Stock " & txtNamaBarang.Text & " di " & cboLocation.Text & " Hanya " & Stock & " " & cboSatuan.Text & " Lanjutkan Penjualan?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical)
                        If Msg = DialogResult.No Then
                            txtQty.Text = Stock
                            If CDbl(txtQty.Text) = 0 Then
                                txtQty.Text = ""
                                txtKodeBarang.Select()
                            ElseIf CDbl(txtQty.Text) < 0 Then
                                txtQty.Text = ""
                                txtKodeBarang.Select()
                            Else
                                txtQty.Select()
                            End If
                            Exit Sub
                        End If
                        GoTo_Satuan()
                    End If
                Else
                    GoTo_Satuan()
                End If
            Else
                GoTo_Satuan()
            End If
        Else
            GoTo_Satuan()
        End If
    End Sub

    ''' <summary>
    ''' The unit step is skipped when there is at most one unit or Auto_Satuan is on. A
    ''' multi-barcode scan already fixes the unit, so it goes straight to Satuan_Entered; otherwise
    ''' the unit list opens for a choice.
    ''' </summary>
    Private Sub GoTo_Satuan()
        If cboSatuan.Items.Count <= 1 Or My.Settings.Auto_Satuan = True Then
            If My.Settings.Auto_Price Then
                EnsureMultiprice()
                Harga_Entered()
            Else
                txtHarga.Select()
            End If

        Else
            If IsMultiBarcode = True Then
                Satuan_Entered()
            Else
                cboSatuan.DroppedDown = True
                cboSatuan.Select()
            End If

        End If
    End Sub

    ''' <summary>
    ''' The price is typed by hand when Auto_Price is off, or for "Grosir Special" when Auto_Grosir
    ''' is on; any other case prices the line automatically.
    ''' </summary>
    Private Sub GoTo_Harga()
        If My.Settings.Auto_Price Then
            If cboHarga.Text = "Grosir Special" And My.Settings.Auto_Grosir Then
                txtHarga.Enabled = True
                txtHarga.Select()
            Else
                EnsureMultiprice()
                Harga_Entered()
            End If
        Else
            txtHarga.Enabled = True
            txtHarga.Select()
        End If
    End Sub

    ''' <summary>
    ''' Service items (Jasa) always get a manually typed price, whatever the auto-price settings
    ''' say.
    ''' </summary>
    Private Sub Satuan_Entered()
        If Jasa = True Then
            txtHarga.Enabled = True
            txtHarga.Select()
        Else
            If My.Settings.Auto_Price Then
                If cboHarga.Text = "Grosir Special" And My.Settings.Auto_Grosir Then
                    txtHarga.Enabled = True
                    txtHarga.Select()
                Else
                    ' The price box is disabled while the price is filled in automatically, so the
                    ' computed price is used without an edit step.
                    txtHarga.Enabled = False
                    EnsureMultiprice()
                    Harga_Entered()
                End If
            Else
                txtHarga.Enabled = True
                txtHarga.Select()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Runs CEKMultiRange only when there is an item code, a selected unit and a quantity other
    ''' than empty or a lone ".". A failure is passed to HandleError, so the caller still goes on to
    ''' Harga_Entered.
    ''' </summary>
    Private Sub EnsureMultiprice()
        If Not My.Settings.Auto_Price Then Exit Sub
        If Jasa = True Then Exit Sub
        If cboSatuan Is Nothing OrElse cboSatuan.SelectedValue Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(txtKodeBarang.Text) Then Exit Sub
        If String.IsNullOrEmpty(txtQty.Text) OrElse txtQty.Text = "." Then Exit Sub

        Try
            CEKMultiRange("cboSatuan")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the minimum price only when Sales_Under_HPP is off and the line is not a promo item,
    ''' so promo prices may be below cost. HPP is rounded to a whole number through the format
    ''' first; for example, an HPP of 12,345.60 becomes 12,346, so a price of 12,345 is rejected and
    ''' the line is not saved.
    ''' </summary>
    Sub Harga_Entered()
        Try
            If My.Settings.Sales_Under_HPP = False Then
                If Not Source_CEK_Barang = "Promo" Then
                    Dim HPP_T As String = Format(CDec(txtHPP.Text), "###,##0")
                    If CDbl(txtHarga.Text) < CDbl(HPP_T) Then
                        MsgBox("Harga Jual Minimum yang diizinkan adalah " & txtHPP.Text & "", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                    If My.Settings.Auto_Price Then
                        txtKodeBarang.Select()
                    Else
                        txtHarga.Select()
                    End If
                End If
            End If
            If My.Settings.Update_Harga Then
                Update_Harga()
            End If
            ' When chkDisc is checked the discount fields are skipped: both discount steps run at
            ' once and the line is saved. Otherwise focus moves to the first discount field.
            If chkDisc.CheckState = CheckState.Checked Then
                txtHarga.Text = Format(CDec(txtHarga.Text), "###,##0")
                Disc_Entered()
                Disc_Entered_2()
            Else
                txtDisc.Select()
            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Computes the first discount, then sets the second discount to 0 before focusing it, so the
    ''' second step starts from no extra discount.
    ''' </summary>
    Sub Disc_Entered()
        HITUNG_Discount()
        txtDisc2.Text = 0
        txtDisc2.Select()
    End Sub

    ''' <summary>
    ''' Saves the current line. The order of steps matters: the totals are recomputed only after the
    ''' temp table is written, and CLEAR_TEXT wipes the fields only after their values have been
    ''' used.
    ''' </summary>
    Sub Disc_Entered_2()

        HITUNG_Discount2()

        ' The item name and line total are captured here because CLEAR_TEXT empties the fields
        ' before the display output further down.
        Dim NP_TB As String = If(txtNamaBarang IsNot Nothing AndAlso txtNamaBarang.Text IsNot Nothing, txtNamaBarang.Text, "")
        Dim Total_TB As String = Format(SafeDecimal(Subtotal2), "###,##0")

        If Total_TB Is Nothing Then Total_TB = ""

        If Total_TB Is Nothing Then Total_TB = ""
        Dim Total = Total_TB

        ' CEK_TEMP has to run first because it decides Adding, which chooses between updating an
        ' existing temp row and inserting a new one.
        CEK_TEMP()

        If Adding = True Then
            UPDATE_DETAIL_TEMP()
        ElseIf Adding = False Then
            INSERT_DETAIL_TEMP()
        End If
        ' The new stock is the current Stock minus the quantity; for example, 10 - 4 gives 6. An
        ' unreadable quantity leaves the stock unchanged.
        If Stocked = True Then
            Kode_Stock = If(txtKodeBarang IsNot Nothing AndAlso txtKodeBarang.Text IsNot Nothing, txtKodeBarang.Text, "")

            Dim qtyNum As Double = 0
            If txtQty IsNot Nothing AndAlso Double.TryParse(txtQty.Text, qtyNum) Then
                Stock_New = Stock - qtyNum
            Else
                Stock_New = Stock ' jika txtQty kosong atau tidak valid
            End If

            Update_Stock(Kode_Stock, If(cboLocation IsNot Nothing AndAlso cboLocation.Text IsNot Nothing, cboLocation.Text, ""), Stock_New)
        End If
        ' The grid and totals are refreshed after the temp table write, so the sums include the
        ' line just saved.
        INS_DGX()
        SUM_DB()
        If My.Settings.Usaha_Jasa = True Then
            SUM_BRG()
            SUM_JASA()
        End If

        SUM_NonBKP()

        If My.Settings.Point_Enabled Then
            SUM_Non_Pointed()
        End If
        FORMAT_DGX()
        CLEAR_TEXT()
        If Not txtDisc Is Nothing Then txtDisc.Text = 0
        If Not BayarToolStripMenuItem Is Nothing Then
            BayarToolStripMenuItem.Enabled = True
        End If

        If Not PendingTransaksiToolStripMenuItem Is Nothing Then
            PendingTransaksiToolStripMenuItem.Enabled = True
        End If

        If Auto_Qty = True Then
            If Not chkQty Is Nothing Then chkQty.CheckState = CheckState.Checked
        End If
        ' Writes to the serial port named in Port_Name: Chr(12) first, then the item name cut to
        ' 19 characters, then a 19-column line ending in "T:" and the grand total. For example, a
        ' total of "50,000" with "T:150,000" needs 15 columns, so 4 spaces are placed between
        ' them. If the two together exceed 19 columns, the line total is dropped. The port is
        ' closed after each write and also on error.
        If My.Settings.PD = True Then
            Dim G As String = "T:" & Format(SafeDecimal(If(txtGrandTotal IsNot Nothing AndAlso txtGrandTotal.Text IsNot Nothing, txtGrandTotal.Text, "0")), "###,##0") & ""
            Dim GTs As Integer
            GTs = G.Length
            Try
                If Not SP Is Nothing Then
                    With SP
                        .PortName = My.Settings.Port_Name
                        If Not .IsOpen Then .Open()
                        .Write(Chr(12))
                        Dim Panjang_NP As Integer
                        Panjang_NP = NP_TB.Length
                        If Panjang_NP > 19 Then
                            .WriteLine(NP_TB.Remove(19, Panjang_NP - 19) & Chr(13))
                        Else
                            .WriteLine(NP_TB & Chr(13))
                        End If
                        Dim Panjang_TP As Integer
                        Panjang_TP = G.Length + Total.Length
                        If Panjang_TP > 19 Then
                            Dim SpaceCount As Integer
                            SpaceCount = 19 - G.Length
                            .WriteLine(Space(SpaceCount) & G & Chr(13))
                        Else
                            Dim SpaceCount As Integer
                            SpaceCount = 19 - G.Length - Total.Length
                            .WriteLine(Total & Space(SpaceCount) & G & Chr(13))
                        End If
                        If .IsOpen Then .Close()
                    End With
                End If
            Catch
                If SP.IsOpen Then SP.Close()
            End Try
        End If

        ' Promo lines, which CEK_Promo enters with Source_CEK_Barang set to "Promo", skip this
        ' check. Other lines check for a promo only when KP is not "0" and Qty has reached QP;
        ' otherwise PromoIdx is reset.
        If Not Source_CEK_Barang = "Promo" Then
            If Not KP = "0" And Qty >= QP Then
                CEK_Promo()
            Else
                PromoIdx = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Keeps one doctor row per invoice in JualHead_Dokter. It updates the row when it exists and
    ''' otherwise inserts the values in column order NoFaktur, Dokter, NamaDokter.
    ''' </summary>
    Sub UPSERT_JualHeadDokter()
        Try
            Dim CMD As New SqlClient.SqlCommand
            With CMD
                .Parameters.Clear()
                .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)
                .Parameters.AddWithValue("@Dokter", txtKodeDokter.Text)
                .Parameters.AddWithValue("@NamaDokter", txtNamaDokter.Text)
                .CommandText = "IF EXISTS (SELECT * FROM JualHead_Dokter WHERE NoFaktur=@NoFaktur) " & _
                                "BEGIN " & _
                                    "UPDATE JualHead_Dokter SET " & _
                                        "Dokter=@Dokter," & _
                                        "NamaDokter=@NamaDokter " & _
                                    "WHERE NoFaktur=@NoFaktur " & _
                                "End " & _
                                "Else " & _
                                    "INSERT INTO JualHead_Dokter VALUES(@NoFaktur,@Dokter,@NamaDokter)"
                SQL_Safe.ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the free items linked to promo KP. For each Promo_X_Free row it loads the code, price
    ''' and quantity into the entry fields and calls CEK_BARANG_PROMO; PromoIdx counts the items
    ''' added, starting from 0.
    ''' </summary>
    Sub CEK_Promo()
        PromoIdx = 0

        ' ----------------------------------------------------------------
        ' 1) Load hasil query ke DataTable (lock ditutup lebih cepat)
        ' ----------------------------------------------------------------
        Dim dt As New DataTable()

        Try
            Using cmd As New SqlClient.SqlCommand("SELECT * FROM Promo_X_Free WHERE KP=@KP", GlobalVariable.CONN.Open)
                cmd.Parameters.AddWithValue("@KP", KP)
                Using dr As SqlClient.SqlDataReader = SQL_Safe.ExecuteReaderSafe(cmd)
                    ' Load ke DataTable lalu reader DITUTUP
                    dt.Clear()
                    dt.Load(dr)
                End Using
            End Using

            ' ----------------------------------------------------------------
            ' 2) Setelah reader ditutup, baru proses promo
            ' ----------------------------------------------------------------
            If dt.Rows.Count > 0 Then
                MsgBox("Barang ini masuk dalam Promo X Dapat X. Barang bersangkutan akan dimasukkan otomatis", MsgBoxStyle.Information)

                For Each r As DataRow In dt.Rows
                    txtKodeBarang.Text = CStr(r("Kode"))
                    Harga_Promo = CDbl(r("Harga"))
                    ' The free quantity is whole multiples of QP times the row's Qty. For example,
                    ' Qty 7, QP 3 and a row Qty of 1 give 2 free items.
                    Qty_Promo = Math.Floor(Qty / QP / 1) * r("Qty")
                    txtQty.Text = CStr(Qty_Promo)
                    Source_CEK_Barang = "Promo"
                    CEK_BARANG_PROMO()
                    PromoIdx += 1
                Next

                ' Source_CEK_Barang goes back to "Standard" only after all free items are added,
                ' so every one of them is entered as a promo line.
                Source_CEK_Barang = "Standard"
            End If

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub


End Class
