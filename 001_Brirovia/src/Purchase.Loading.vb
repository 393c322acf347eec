' Loading and entry routines for the purchase form. FIRST_LOAD sets up a new or existing invoice,
' and the supplier and item lookups fill text boxes from single-row queries. A scanned code first
' goes through CEK_Multi_Harga, which may turn it into an item Kode and a pack multiplier
' Qty_Multi; CEK_Barang then fills prices, margins and the unit list built by Populate_cboSatuan.
' HITUNG, HITUNG2 and HITUNG3 must run in that order, because each reads the Harga2, Harga3 or
' SubDiscount fields left by the one before. INSERT_DETAIL_TEMP writes one line to BeliDetailTemp
' using the Idx from GET_IDx, and INS_DGX reloads those lines into the grid.
Imports DevComponents
Imports MessagingToolkit.QRCode.Codec
Imports System.Windows
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data
Imports System.Data.SqlClient
Imports System.Reflection
Imports Microsoft.VisualBasic
Imports System.Math
Imports System.Drawing.Color
Imports ExcelLibrary.BinaryFileFormat
Imports GenCode128
Imports System.Drawing.Printing
Imports ExcelLibrary.BinaryDrawing
Imports System.Security.Cryptography
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class Purchase
    Inherits DevComponents.DotNetBar.Office2007Form





    ''' <summary>
    ''' Sets up the form from Jenis_Purchase. "New" takes a fresh number and keeps saving and paying
    ''' disabled until later steps enable them. Any other value opens the form for update and sets
    ''' Lunas from the balance already shown in txtSisa. Focus then goes to cboPPN when
    ''' My.Settings.PPN is on, and otherwise to the invoice number.
    ''' </summary>
    Sub FIRST_LOAD()
        Me.MdiParent = MDI_Parent

        If Jenis_Purchase = "New" Then
            txtNoFak.Text = GET_NEW_NUM("NoFaktur", "BeliHead", 12, "B", "yy", "", "")
            ' StandardNum keeps a copy of the number issued here, separate from whatever the user
            ' later types into txtNoFak.
            StandardNum = txtNoFak.Text

            txtJurnal_ID.Text = "Auto"

            SimpanToolStripMenuItem.Enabled = False
            btnSimpan.Enabled = False
            BayarToolStripMenuItem.Enabled = False
            btnSimpan.Text = "Simpan"
            btnClose.Enabled = True

            dtTanggal.Value = Date.Today

            txtDiscAkhir.Text = 0
        Else
            SimpanToolStripMenuItem.Enabled = True
            BayarToolStripMenuItem.Enabled = True
            btnSimpan.Text = "Update"

            BayarToolStripMenuItem.Enabled = True

            btnClose.Enabled = False

            ' The text is converted to a number implicitly, so txtSisa must already hold a numeric
            ' value. Any positive balance marks the invoice as not Lunas.
            If txtSisa.Text > 0 Then
                Lunas = False
            Else
                Lunas = True
            End If
        End If

        btnHPP.Enabled = False
        txtKode_S.Enabled = True
        If My.Settings.PPN = True Then
            cboPPN.Select()
        Else
            txtNoFak.Select()
            txtNoFak.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' Runs whatever query is currently in strSQLSupplier, so callers such as CEK_Supplier must set
    ''' that string first. Errors go to HandleError and are not passed on to the caller.
    ''' </summary>
    Sub SELECT_Supplier()
        Try
            DTCreate(strSQLSupplier, dtSupplier)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as SELECT_Supplier: strSQLBeliHead must be set before the call.
    ''' </summary>
    Sub SELECT_BeliHead()
        Try
            DTCreate(strSQLBeliHead, dtBeliHead)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Empties the cached dtBeliHead, deletes the header row for the current txtNoFak and then
    ''' records the delete through Uploader_INS. Uploader_INS is reached only if ExecuteNonQuerySafe
    ''' returns without throwing.
    ''' </summary>
    Sub DELETE_BeliHead()
        dtBeliHead.Clear()
        cmdBeliHead = New SqlCommand

        With cmdBeliHead
            .CommandType = CommandType.Text
            .CommandText = "Delete From BeliHead Where NoFaktur=@NoFaktur"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)
            Try
                ExecuteNonQuerySafe(cmdBeliHead, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Uploader_INS("BeliHead", "NoFaktur", txtNoFak.Text, "Delete", "", "")
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub


    ''' <summary>
    ''' Fills dtBeliDetailTemp from strSQLBeliDetailTemp, which INS_DGX sets just before calling
    ''' this.
    ''' </summary>
    Sub SELECT_BeliDetailTemp()
        Try
            DTCreate(strSQLBeliDetailTemp, dtBeliDetailTemp)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Sub SELECT_BeliDetail()
        Try
            DTCreate(strSQLBeliDetail, dtBeliDetail)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Sub SELECT_Barang()
        Try
            DTCreate(strSQLBarang, dtBarang)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a BeliHead row that carries only NoFaktur. Every other column gets its database
    ''' default or null. CommandType is left at its default, which is Text.
    ''' </summary>
    Sub INS_NUM()
        cmdBeliHead = New SqlCommand

        With cmdBeliHead
            .CommandText = "Insert Into BeliHead(NoFaktur)VALUES(@NoFaktur)"

            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)

            Try
                ExecuteNonQuerySafe(cmdBeliHead, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    Sub CEK_Supplier()
        ' Doubling single quotes keeps the code inside the SQL literal; for example, A'B becomes
        ' A''B.
        strSQLSupplier = "Select TOP 1  * From Supplier_Detail WHERE Kode='" & Replace(txtKode_S.Text, "'", "''") & "'"
        SELECT_Supplier()
        If Not dtSupplier Is Nothing AndAlso dtSupplier.Rows.Count > 0 Then
            ' Existing bindings are cleared first because a control cannot bind the same Text
            ' property twice.
            txtNama_S.DataBindings.Clear()
            txtNama_S.DataBindings.Add("Text", dtSupplier, "Nama")

            txtHutang.DataBindings.Clear()
            txtHutang.DataBindings.Add("Text", dtSupplier, "Saldo")

            If Not String.IsNullOrEmpty(txtHutang.Text) Then
                ' Saldo is shown with thousands separators and two decimals; for example, 1500000
                ' becomes 1,500,000.00.
                txtHutang.Text = Format(CDec(txtHutang.Text), "###,##0.#0")
            End If


            ' After a supplier is found, its code is locked for this invoice. FIRST_LOAD is what
            ' enables it again.
            txtKode_S.Enabled = False
            txtKodeBarang.Focus()
        Else
            Msg = MsgBox("Supplier dengan kode " & txtKode_S.Text & " Tidak ditemukan. Masukkan kembali kode Supplier atau tekan F5 Untuk Mencari", MsgBoxStyle.Exclamation)
            txtKode_S.SelectAll()
        End If
    End Sub


    Sub CEK_Barang()
        Try
            ' An unset multiplier becomes 1, so the unit list and the HPP figure default to one
            ' standard unit.
            If Qty_Multi = Nothing Then
                Qty_Multi = 1
            End If

            Dim dtTempBarang = New DataTable
            strSQLBarang = "SELECT TOP 1 * From Barang WHERE Kode='" & Replace(txtKodeBarang.Text, "'", "''") & "'"
            DTCreate(strSQLBarang, dtTempBarang)

            If Not dtTempBarang Is Nothing AndAlso dtTempBarang.Rows.Count > 0 Then
                ' TOP 1 means this loop runs at most once.
                For Each row As DataRow In dtTempBarang.Rows
                    If row Is Nothing Then Continue For

                    txtNamaBarang.Text = If(row.Table.Columns.Contains("Nama") AndAlso Not IsDBNull(row("Nama")), row("Nama"), "")
                    Old_Nama = txtNamaBarang.Text

                    txtSatuanStandard.Text = If(row.Table.Columns.Contains("Satuan") AndAlso Not IsDBNull(row("Satuan")), row("Satuan"), "")
                    Populate_cboSatuan()

                    ' Selects the unit entry whose value equals Qty_Multi. The value 1 picks the
                    ' standard unit that Populate_cboSatuan always adds first.
                    cboSatuan.SelectedValue = Qty_Multi

                    If cboPPN.Text = "PPN Included" Then
                        ' With "PPN Included", the stored HPP is scaled by PPN_Val; for example,
                        ' HPP 10,000 with a PPN_Val of 1.1 gives 11,000.
                        HPPSatuan = If(row.Table.Columns.Contains("HPP") AndAlso Not IsDBNull(row("HPP")), row("HPP"), 0) * PPN_Val
                    Else
                        HPPSatuan = If(row.Table.Columns.Contains("HPP") AndAlso Not IsDBNull(row("HPP")), row("HPP"), 0)
                    End If

                    ' HPP_Lama holds the unit cost as loaded, before any edit in the text box.
                    HPP_Lama = HPPSatuan

                    txtHPPSatuan.Text = Format(CDec(HPPSatuan), "###,##0.#0")

                    ' The unit cost is multiplied by the pack size; for example, 2,500 × 12 gives
                    ' 30,000. The product is not formatted again, so it appears without thousands
                    ' separators.
                    txtHPP.Text = Format(CDec(HPPSatuan), "###,##0.#0") * Qty_Multi

                    txtHarga.Text = Format(CDec(If(row.Table.Columns.Contains("Harga") AndAlso Not IsDBNull(row("Harga")), row("Harga"), 0)), "###,##0.#0")
                    txtHarga_G.Text = Format(CDec(If(row.Table.Columns.Contains("Harga_G") AndAlso Not IsDBNull(row("Harga_G")), row("Harga_G"), 0)), "###,##0.#0")
                    txtHarga_GS.Text = Format(CDec(If(row.Table.Columns.Contains("Harga_GS") AndAlso Not IsDBNull(row("Harga_GS")), row("Harga_GS"), 0)), "###,##0.#0")
                    txtHarga_DO.Text = Format(CDec(If(row.Table.Columns.Contains("Harga_DO") AndAlso Not IsDBNull(row("Harga_DO")), row("Harga_DO"), 0)), "###,##0.#0")

                    ' MultiHarga is true as soon as any one of the four formatted prices differs
                    ' from the others.
                    If txtHarga.Text = txtHarga_G.Text AndAlso txtHarga_G.Text = txtHarga_GS.Text AndAlso txtHarga_GS.Text = txtHarga_DO.Text Then
                        MultiHarga = False
                    Else
                        MultiHarga = True
                    End If
                    Try
                        ' Each margin is the percentage above unit cost; for example, Harga 12,000
                        ' on HPPSatuan 10,000 gives 20. A zero unit cost makes the Decimal
                        ' division throw, so all four margins fall back to 0.00.
                        Margin_H = Convert.ToDouble((Convert.ToDecimal(txtHarga.Text) - Convert.ToDecimal(txtHPPSatuan.Text)) / Convert.ToDecimal(txtHPPSatuan.Text) * 100)
                        Margin_HG = Convert.ToDouble((Convert.ToDecimal(txtHarga_G.Text) - Convert.ToDecimal(txtHPPSatuan.Text)) / Convert.ToDecimal(txtHPPSatuan.Text) * 100)
                        Margin_HGS = Convert.ToDouble((Convert.ToDecimal(txtHarga_GS.Text) - Convert.ToDecimal(txtHPPSatuan.Text)) / Convert.ToDecimal(txtHPPSatuan.Text) * 100)
                        Margin_HDO = Convert.ToDouble((Convert.ToDecimal(txtHarga_DO.Text) - Convert.ToDecimal(txtHPPSatuan.Text)) / Convert.ToDecimal(txtHPPSatuan.Text) * 100)


                        txtMarginH.Text = Format(CDec(Margin_H), "###,##0.#0")
                        txtMarginHG.Text = Format(CDec(Margin_HG), "###,##0.#0")
                        txtMarginHGS.Text = Format(CDec(Margin_HGS), "###,##0.#0")
                        txtMarginHDO.Text = Format(CDec(Margin_HDO), "###,##0.#0")
                    Catch ex As Exception
                        txtMarginH.Text = Format(0D, "###,##0.#0")
                        txtMarginHG.Text = Format(0D, "###,##0.#0")
                        txtMarginHGS.Text = Format(0D, "###,##0.#0")
                        txtMarginHDO.Text = Format(0D, "###,##0.#0")
                    End Try


                    btnHPP.Enabled = True

                    ' focus cboLocation jika memang multi lokasi
                    If My.Settings.MultiLocation = True Then
                        cboLocation.Select()
                    Else
                        ' Without multi-location, an empty quantity is filled with 1 of the
                        ' selected unit. A scanned pack barcode therefore defaults to one pack in
                        ' standard units.
                        If txtQty.Text = "" Then
                            txtQty.Text = 1
                        End If

                        txtQty.Focus()
                    End If
                Next
            Else
                ' For an unknown code, the user may open the Barang form with Form_Status set and
                ' the code prefilled. Otherwise the code is selected so it can be retyped.
                Msg = MsgBox("Barang dengan kode " & txtKodeBarang.Text & " Tidak ditemukan. Input Barang Baru?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                If Msg = MsgBoxResult.Yes Then
                    With Barang
                        .Form_Status = "From Purchase"
                        .MdiParent = MDI_Parent
                        .Show()
                        .Focus()

                        .txtKodeBrg.Text = txtKodeBarang.Text
                    End With
                Else
                    txtKodeBarang.SelectAll()
                End If
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
            txtKodeBarang.SelectAll()
        End Try
    End Sub


    ''' <summary>
    ''' Builds the unit list as Text/Value pairs. The standard unit always has value 1, and each
    ''' multi-price row for this Kode with a non-empty Keterangan adds its Qty_Min. For example, a
    ''' row with Qty_Min 12 gives an entry with value 12, and that value becomes the quantity
    ''' multiplier in INSERT_DETAIL_TEMP.
    ''' </summary>
    Sub Populate_cboSatuan()
        Dim dt = New DataTable
        dt.Rows.Clear()

        Try
            dt.Columns.Add("Text", GetType(System.String))
            dt.Columns.Add("Value", GetType(System.Double))
        Catch ex As Exception
        End Try

        dt.Rows.Add(txtSatuanStandard.Text, 1)

        Dim stringExpression As String
        stringExpression = "Kode='" & Replace(txtKodeBarang.Text, "'", "''") & "'"

        If Not dtFMultiHarga Is Nothing Then
            dvFMultiHarga = New DataView(dtFMultiHarga, stringExpression, "Qty_Min Asc", DataViewRowState.CurrentRows)
            Dim dt2 As New DataTable
            dt2 = dvFMultiHarga.ToTable

            ' The filter Keterangan<>'' also drops rows where Keterangan is null, because
            ' comparisons with null are false in DataTable expressions.
            For Each row As DataRow In dt2.Select("Keterangan<>''")
                dt.Rows.Add(row("Keterangan"), row("Qty_Min"))
            Next
        End If
        ' The grid or combo binds to a table through its DefaultView, so this sort lists units by
        ' ascending value.
        dt.DefaultView.Sort = "Value ASC "

        With cboSatuan
            .DisplayMember = "Text"
            .ValueMember = "Value"
            .DataSource = dt
            .SelectedValue = 1
        End With
    End Sub

    ''' <summary>
    ''' Looks txtKodeBarang up as a Barcode in dtFMultiHarga. On a match, the box is rewritten to
    ''' the item's Kode and Qty_Multi is set to that row's Qty_Min. With no match, or on any error
    ''' such as dtFMultiHarga not being loaded, Qty_Multi becomes 1. CEK_Barang then runs in every
    ''' case.
    ''' </summary>
    Sub CEK_Multi_Harga()
        Try
            If Qty_Multi = Nothing Then
                Qty_Multi = 1
            End If

            Dim _find As String
            _find = "Barcode='" & txtKodeBarang.Text & "'"
            dvFMultiHarga = New DataView(dtFMultiHarga, _find, "Barcode Asc", DataViewRowState.CurrentRows)

            If dvFMultiHarga.Count > 0 Then
                txtKodeBarang.Text = dvFMultiHarga(0).Item("Kode").ToString
                Qty_Multi = dvFMultiHarga(0).Item("Qty_Min").ToString
            Else
                Qty_Multi = 1
            End If
        Catch ex As Exception
            Qty_Multi = 1
        End Try

        CEK_Barang()

    End Sub

    ''' <summary>
    ''' Applies the first discount as a percentage of the unit cost. For example, Qty 2, txtHPP
    ''' 10,000, txtHPPSatuan 10,000 and Disc 10 give Subtotal 20,000, Disc 1,000, SubDiscount 2,000
    ''' and Harga2 9,000. If any box is empty, the shared fields keep their earlier values.
    ''' </summary>
    Sub HITUNG()
        If Not String.IsNullOrEmpty(txtQty.Text) AndAlso Not String.IsNullOrEmpty(txtHPP.Text) AndAlso Not String.IsNullOrEmpty(txtDisc.Text) AndAlso Not String.IsNullOrEmpty(txtHPPSatuan.Text) Then
            Subtotal = txtQty.Text * txtHPP.Text

            Disc = txtDisc.Text * txtHPPSatuan.Text / 100

            SubDiscount = txtQty.Text * Disc

            Harga2 = txtHPPSatuan.Text - Disc

        End If
    End Sub


    ''' <summary>
    ''' Applies the second discount to the price left after the first. Continuing the example above,
    ''' Disc2 5 gives 450 off, SubDiscount2 = 2,000 + 900 = 2,900 and Harga3 8,550.
    ''' </summary>
    Sub HITUNG2()
        If Not String.IsNullOrEmpty(txtQty.Text) AndAlso Not String.IsNullOrEmpty(txtHPP.Text) AndAlso Not String.IsNullOrEmpty(txtDisc2.Text) Then
            Subtotal = txtQty.Text * txtHPP.Text

            Disc2 = txtDisc2.Text * Harga2 / 100

            SubDiscount2 = SubDiscount + (txtQty.Text * Disc2)

            Harga3 = Harga2 - Disc2
        End If
    End Sub

    ''' <summary>
    ''' Applies the third discount to Harga3. Continuing the example, Disc3 2 gives 171 off and
    ''' SubDiscount3 = 2,900 + 342 = 3,242, the figure that INSERT_DETAIL_TEMP stores.
    ''' </summary>
    Sub HITUNG3()
        If Not String.IsNullOrEmpty(txtQty.Text) AndAlso Not String.IsNullOrEmpty(txtHPP.Text) AndAlso Not String.IsNullOrEmpty(txtDisc3.Text) Then
            Subtotal = txtQty.Text * txtHPP.Text

            Disc3 = txtDisc3.Text * Harga3 / 100

            SubDiscount3 = SubDiscount2 + (txtQty.Text * Disc3)
        End If
    End Sub

    ''' <summary>
    ''' Compares the grand total with Bayar and sets Sisa, Lunas and focus. Example: with a total of
    ''' 100,000, Bayar 40,000 leaves Sisa 60,000 and sends focus to txtJW. Bayar 120,000 shows a
    ''' message, caps Bayar at 100,000 and sets Sisa to 0. Only the equal and overpaid branches
    ''' enable saving.
    ''' </summary>
    Sub HITUNG_SISA()
        If Not String.IsNullOrEmpty(txtGrandTotal.Text) Then
            Dim GrandTotal As Double = txtGrandTotal.Text

            If GrandTotal > Bayar Then
                Sisa = GrandTotal - Bayar

                txtBayar.Text = Format(CDec(Bayar), "###,##0.#0")

                Lunas = False

                txtJW.Select()

            End If

            If GrandTotal = Bayar Then
                Sisa = GrandTotal - Bayar

                txtBayar.Text = Format(CDec(Bayar), "###,##0.#0")

                Lunas = True

                btnSimpan.Enabled = True
                SimpanToolStripMenuItem.Enabled = True
                cboAkun.Focus()
            End If

            If Bayar > GrandTotal Then
                MsgBox("Pembayaran Melebihi Pembelian. Pembayaran Akan Disesuaikan", MsgBoxStyle.Information)

                Bayar = GrandTotal

                txtBayar.Text = Format(CDec(Bayar), "###,##0.#0")

                Sisa = 0

                Lunas = True

                btnSimpan.Enabled = True
                SimpanToolStripMenuItem.Enabled = True
                cboAkun.Focus()
            End If

            txtSisa.Text = Format(CDec(Sisa), "###,##0.#0")
        End If

    End Sub


    ''' <summary>
    ''' The next Idx is MAX(Idx) + 1 for this invoice, or 1 when MAX returns NULL because there are
    ''' no rows yet. The result is left in strIDx, which INSERT_DETAIL_TEMP reads.
    ''' </summary>
    Sub GET_IDx()
        Dim IDx As Integer
        Dim sqlcmd As New SqlCommand("SELECT MAX([Idx]) AS MaxIDx FROM BeliDetailTemp WHERE NoFak=@NoFak", CONN.Open())
        sqlcmd.Parameters.AddWithValue("@NoFak", txtNoFak.Text)

        Dim rd As Object = sqlcmd.ExecuteScalar
        If rd Is DBNull.Value Then
            IDx = 1
        Else
            strIDx = rd
            IDx = rd + 1
        End If

        strIDx = IDx.ToString
    End Sub

    Sub INSERT_DETAIL_TEMP()
        Try
            ' While Updating, strIDx is not recomputed, so the edited line keeps its Idx. The
            ' delete below then removes the old row before the insert writes it again.
            If Updating = False Then
                GET_IDx()
            End If

            cmdBeliDetailTemp = New SqlCommand

            With cmdBeliDetailTemp
                .Parameters.Clear()
                .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
                .Parameters.AddWithValue("@Idx", strIDx)
                .Parameters.AddWithValue("@TglFak", dtTanggal.Value.Date)
                .Parameters.AddWithValue("@KodeBrg", txtKodeBarang.Text)
                .Parameters.AddWithValue("@NamaBrg", txtNamaBarang.Text)
                .Parameters.AddWithValue("@HPP", Convert.ToDecimal(txtHPPSatuan.Text))
                ' The Discount column holds the per-unit sum of all three discounts, while
                ' SubDiscount holds the cumulative line total.
                .Parameters.AddWithValue("@Discount", Convert.ToDecimal(Disc + Disc2 + Disc3))
                ' The quantity is stored in standard units: the typed quantity times the selected
                ' unit value. For example, 3 of a unit worth 12 is stored as 36.
                .Parameters.AddWithValue("@Qty", Convert.ToDecimal(txtQty.Text) * cboSatuan.SelectedValue)
                .Parameters.AddWithValue("@Satuan", txtSatuanStandard.Text)
                .Parameters.AddWithValue("@SubTotal", Convert.ToDecimal(Subtotal))
                .Parameters.AddWithValue("@SubDiscount", Convert.ToDecimal(SubDiscount3))
                .Parameters.AddWithValue("@UserID", lblUserID.Text)
                .Parameters.AddWithValue("@Lokasi", cboLocation.Text)

                ' Penghapusan duplikat berdasarkan NoFak dan Idx
                .CommandText = "DELETE FROM BeliDetailTemp WHERE NoFak=@NoFak AND Idx=@Idx"
                ExecuteNonQuerySafe(cmdBeliDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                ' Insert baru
                .CommandText = "Insert Into BeliDetailTemp(NoFak,Idx,TglFak,KodeBrg,NamaBrg,HPP,Discount,Qty,Satuan,Subtotal,SubDiscount,UserID,Lokasi)VALUES (@NoFak,@Idx,@TglFak,@KodeBrg,@NamaBrg,@HPP,@Discount,@Qty,@Satuan,@Subtotal,@SubDiscount,@UserID,@Lokasi)"
                ExecuteNonQuerySafe(cmdBeliDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Sub INS_DGX()
        ' Reloads this invoice's temporary lines with the newest Idx first, so a just-added line
        ' appears at the top.
        strSQLBeliDetailTemp = "Select * From BeliDetailTemp Where NoFak='" & Replace(txtNoFak.Text, "'", "''") & "' Order By Idx DESC"
        SELECT_BeliDetailTemp()

        With DGX
            .DataSource = dtBeliDetailTemp
            .AutoGenerateColumns = False

            '----------------------------------ini code ditambah
            Dim column As New DataGridViewButtonColumn()

            Try
                ' Dropping index 13 before appending the button column removes the previous button
                ' column on repeated calls, as long as it sits at that index. A grid with fewer
                ' columns simply skips the removal.
                .Columns.RemoveAt(13)
            Catch ex As Exception

            End Try
            .Columns.Add(column)

            column.HeaderText = "Barcode"
            column.Text = "Cetak"
            column.Name = "btnBarcode"
            column.UseColumnTextForButtonValue = True
        End With

        FORMAT_DGX()

    End Sub



End Class
