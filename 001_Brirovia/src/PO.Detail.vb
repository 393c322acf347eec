' Builds the line items of a purchase order draft. Items are looked up in Barang and priced with
' up to three stacked percentage discounts, then staged as PODetailTemp rows keyed by NoFak and
' Idx, shown in the DGX grid and summed into totals with PPN handling. Saving copies the staged
' rows into PODetail and rewrites the POHead row. Most intermediate values (Subtotal, Disc,
' Harga2, Harga3, SubDiscount, SubDiscount2, SubDiscount3, Bayar, Sisa, strIDx) live in variables
' outside these methods. So HITUNG, HITUNG2 and HITUNG3 must run in that order before
' INSERT_DETAIL_TEMP, and SUM_DB must refresh txtGrandTotal before HITUNG_SISA reads it.
Imports System.Data
Imports System.Data.sqlClient
Imports System.Math
Imports Brirovia.Fungsi
Imports Brirovia.GlobalVariable
Imports System.Drawing.Printing
Imports GenCode128.Code128Content
Imports GenCode128.Code128Rendering
Imports GenCode128.BarcodeDimension
Imports GenCode128

Partial Public Class PO
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Looks up an item by its exact name rather than its code and fills unit and cost price. Any
    ''' failure, including a database exception, shows the same not-found message and selects the
    ''' code box.
    ''' </summary>
    Sub CEK_Barang2()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "SELECT * From Barang WHERE Nama=@Nama"
            .Parameters.AddWithValue("@Nama", txtNamaBarang.Text)

            Try
                Reader = ExecuteReaderSafe(cmd)
                If Reader.Read Then

                    txtNamaBarang.Text = Reader("Nama")
                    txtSatuan.Text = Reader("Satuan")
                    ' In PPN Included mode the stored HPP is multiplied by PPN_Val, so the price
                    ' typed into the line already carries tax. HITUNG_PPN later divides the net
                    ' total by PPN_Val again.
                    If cboPPN.Text = "PPN Included" Then
                        txtHPP.Text = Format(CDec(Reader("HPP") * PPN_Val), "###,##0.#0")
                    Else
                        txtHPP.Text = Format(CDec(Reader("HPP")), "###,##0.#0")
                    End If
                    ' With multiple locations the user must pick a location first. Otherwise the
                    ' quantity defaults to 1 and takes focus.
                    If My.Settings.MultiLocation = True Then
                        cboLocation.Select()
                    Else
                        txtQty.Text = 1
                        txtQty.Focus()
                    End If
                    ' HPP_Lama keeps the price as displayed, parsed back from the formatted text,
                    ' so later code can compare it with an edited price.
                    HPP_Lama = CDbl(Convert.ToDecimal(txtHPP.Text))
                Else
                    Msg = MsgBox("Barang dengan kode " & txtKodeBarang.Text & " Tidak ditemukan. Masukkan kembali kode barang atau tekan F5 Untuk Mencari", MsgBoxStyle.Exclamation)
                    txtKodeBarang.SelectAll()
                End If
            Catch ex As Exception
                Msg = MsgBox("Barang dengan kode " & txtKodeBarang.Text & " Tidak ditemukan. Masukkan kembali kode barang atau tekan F5 Untuk Mencari", MsgBoxStyle.Exclamation)
                txtKodeBarang.SelectAll()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Computes the gross line total and the first discount per unit and per line. Example: HPP
    ''' 10,000, discount 10%, qty 5 gives Subtotal 50,000, Disc 1,000, SubDiscount 5,000 and Harga2
    ''' 9,000. Unlike the later steps, an empty txtDisc is not defaulted to 0 here.
    ''' </summary>
    Sub HITUNG()

        Subtotal = CDbl(txtQty.Text) * CDbl(txtHPP.Text)
        Disc = CDbl(txtDisc.Text) * CDbl(txtHPP.Text) / 100
        ' The quantity text is multiplied directly, relying on VB's implicit string-to-number
        ' conversion.
        SubDiscount = (txtQty.Text) * Disc
        Harga2 = txtHPP.Text - Disc

    End Sub
    ''' <summary>
    ''' The second discount is taken from the already discounted Harga2, so discounts compound
    ''' rather than add. Continuing the example, 5% of 9,000 gives Disc2 450, Harga3 8,550 and
    ''' SubDiscount2 = 5,000 + 5 × 450 = 7,250.
    ''' </summary>
    Sub HITUNG2()
        If txtDisc2.Text = "" Then txtDisc2.Text = 0
        Subtotal = CDbl(txtQty.Text) * CDbl(txtHPP.Text)
        Disc2 = CDbl(txtDisc2.Text) * Harga2 / 100
        SubDiscount2 = SubDiscount + (txtQty.Text) * Disc2
        Harga3 = Harga2 - Disc2
    End Sub
    ''' <summary>
    ''' The third discount compounds on Harga3. With 2%, Disc3 = 171 and SubDiscount3 = 7,250 + 5 ×
    ''' 171 = 8,105. This is the line discount INSERT_DETAIL_TEMP stores.
    ''' </summary>
    Sub HITUNG3()
        If txtDisc3.Text = "" Then txtDisc3.Text = 0
        Subtotal = CDbl(txtQty.Text) * CDbl(txtHPP.Text)
        Disc3 = CDbl(txtDisc3.Text) * Harga3 / 100
        SubDiscount3 = SubDiscount2 + (txtQty.Text) * Disc3
    End Sub
    ''' <summary>
    ''' Splits GrandTotal into paid and remaining amounts. Example: GrandTotal 100,000 and Bayar
    ''' 40,000 give Sisa 60,000 and Lunas False, with focus moving on to txtJW. Saving is enabled
    ''' here only when the order ends up fully paid.
    ''' </summary>
    Sub HITUNG_SISA()
        Dim GrandTotal = CDbl(txtGrandTotal.Text)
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
        ' Overpayment is clamped to the grand total and counted as fully paid. The earlier two
        ' branches have already been tested, so changing Bayar here cannot trigger them again.
        If Bayar > GrandTotal Then
            MsgBox("Pembayaran Melebihi PemPOan. Pembayaran Akan Disesuaikan", MsgBoxStyle.Information)
            Bayar = GrandTotal
            txtBayar.Text = Format(CDec(Bayar), "###,##0.#0")
            Sisa = 0
            Lunas = True
            btnSimpan.Enabled = True
            SimpanToolStripMenuItem.Enabled = True
            cboAkun.Focus()
        End If
        txtSisa.Text = Format(CDec(Sisa), "###,##0.#0")
    End Sub

    ''' <summary>
    ''' Produces the next line index for this invoice as MAX(Idx)+1, or 1 when the draft has no rows
    ''' yet (MAX returns NULL). The result is left in strIDx as a string.
    ''' </summary>
    Sub GET_IDx()
        Dim IDx As Integer
        Dim SqlCmd As New SqlCommand("SELECT MAX([Idx]) AS MaxIDx FROM PODetailTemp WHERE NoFak=@NoFak", CONN.Open)
        SqlCmd.Parameters.AddWithValue("@NoFak", txtNoFak.Text)

        Dim objResult As Object = SqlCmd.ExecuteScalar()

        If objResult Is DBNull.Value Then
            IDx = 1    ' No rows returned, start with IDx = 1
        Else
            strIDx = objResult
            IDx = CInt(objResult + 1)
        End If

        strIDx = IDx.ToString

    End Sub

    ''' <summary>
    ''' Saves the current entry line into the draft as a delete followed by an insert under the same
    ''' NoFak and Idx. When Updating is true, strIDx still holds the edited row's index, so that row
    ''' is replaced. For a new line GET_IDx supplies a fresh index and the delete matches nothing.
    ''' </summary>
    Sub INSERT_DETAIL_TEMP()
        Try
            If Updating = False Then GET_IDx()
            cmdPODetailTemp = New SqlCommand
            With cmdPODetailTemp
                ' One parameter set serves both the DELETE and the INSERT; only the command text
                ' changes between the two executions.
                .Parameters.Clear()
                .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
                .Parameters.AddWithValue("@Idx", strIDx)
                .Parameters.AddWithValue("@TglFak", dtTanggal.Value.Date)
                .Parameters.AddWithValue("@KodeBrg", txtKodeBarang.Text)
                .Parameters.AddWithValue("@NamaBrg", txtNamaBarang.Text)
                .Parameters.AddWithValue("@HPP", Convert.ToDecimal(txtHPP.Text))
                ' Discount is stored per unit as the sum of all three steps. In the worked example
                ' that is 1,000 + 450 + 171 = 1,621, and 1,621 × 5 equals the stored SubDiscount
                ' of 8,105.
                .Parameters.AddWithValue("@Discount", Convert.ToDecimal(Disc + Disc2 + Disc3))
                .Parameters.AddWithValue("@Qty", Convert.ToDecimal(txtQty.Text))
                .Parameters.AddWithValue("@Satuan", txtSatuan.Text)
                .Parameters.AddWithValue("@SubTotal", Convert.ToDecimal(SubTotal))
                .Parameters.AddWithValue("@SubDiscount", Convert.ToDecimal(SubDiscount3))
                .Parameters.AddWithValue("@UserID", lblUserID.Text)
                .Parameters.AddWithValue("@Lokasi", cboLocation.Text)
                .Parameters.AddWithValue("@Keterangan", txtKeterangan.Text)
                .CommandText = "DELETE FROM PODetailTemp WHERE NoFak=@NoFak AND Idx=@Idx"
                ExecuteNonQuerySafe(cmdPODetailTemp, System.Reflection.MethodInfo.GetCurrentMethod.Name, True, True)
                .CommandText = "Insert Into PODetailTemp(NoFak,Idx,TglFak,KodeBrg,NamaBrg,HPP,Discount,Qty,Satuan,Subtotal,SubDiscount,UserID,Lokasi,Keterangan)" &
                                                "VALUES (@NoFak,@Idx,@TglFak,@KodeBrg,@NamaBrg,@HPP,@Discount,@Qty,@Satuan,@Subtotal,@SubDiscount,@UserID,@Lokasi,@Keterangan)"

                ExecuteNonQuerySafe(cmdPODetailTemp, System.Reflection.MethodInfo.GetCurrentMethod.Name, True, True)
            End With
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the draft rows, newest first, into the grid and appends a button column for printing
    ''' barcodes.
    ''' </summary>
    Sub INS_DGX()
        strSQLPODetailTemp = "Select * From PODetailTemp Where NoFak='" & txtNoFak.Text.Replace("'", "''") & "' Order By Idx DESC"
        SELECT_PODetailTemp()
        With DGX
            .DataSource = dtPODetailTemp
            .AutoGenerateColumns = False
            Dim ColumnBarcode As New DataGridViewButtonColumn

            ' Removes the button column left by a previous call so repeated reloads do not stack
            ' extra button columns. On the first call that position does not exist and the
            ' exception is ignored.
            Try
                .Columns.RemoveAt(14)
            Catch ex As Exception

            End Try
            .Columns.Add(ColumnBarcode)
            ColumnBarcode.HeaderText = "Barcode"
            ColumnBarcode.Text = "Cetak"
            ColumnBarcode.Name = "btnBarcode"
            ColumnBarcode.UseColumnTextForButtonValue = True
        End With
        FORMAT_DGX()
    End Sub

    ''' <summary>
    ''' Formats the grid by column position. It assumes the PODetailTemp columns come in the insert
    ''' order NoFak, Idx, TglFak, KodeBrg, NamaBrg, HPP, Discount, Qty, Satuan, Subtotal,
    ''' SubDiscount, UserID, Lokasi, Keterangan, with the barcode button at index 14.
    ''' </summary>
    Sub FORMAT_DGX()
        With DGX
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = BackColor
            .AllowUserToAddRows = False

            .AlternatingRowsDefaultCellStyle.BackColor = BackColor
            .Columns(0).Visible = False

            ' Column 1 is Idx, which DEL_PODetailTemp also reads as the key of the selected row.
            With .Columns(1)
                .Width = 30
                .HeaderText = "No"
                .ReadOnly = True
            End With

            With .Columns(2)
                .HeaderText = "Tanggal"
                .Width = 70
                .ReadOnly = True
            End With

            .Columns(11).Visible = False

            With .Columns(3)
                .HeaderText = "Kode"
                .Width = 120
                .ReadOnly = True
            End With

            With .Columns(4)
                .HeaderText = "Nama Barang"
                .Width = 250
                .ReadOnly = True
            End With

            With .Columns(5)
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With

            With .Columns(6)
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With

            With .Columns(7)
                .Width = 40
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With

            With .Columns(8)
                .Width = 50
                .ReadOnly = True
            End With

            With .Columns(9)
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
                .ReadOnly = True
            End With

            With .Columns(10)
                .Width = 60
                .HeaderText = "SubDisc"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
                .ReadOnly = True
            End With

            .Columns(12).Width = 50
            .Columns(13).Width = 100
            .Columns(14).Width = 60
        End With
    End Sub

    ''' <summary>
    ''' Sums the draft lines for this invoice into total, line discounts and item count. It sets a
    ''' provisional grand total and then lets HITUNG_PPN apply the final discount and tax.
    ''' </summary>
    Sub SUM_DB()
        cmdSumPODetailTemp = New SqlCommand
        With cmdSumPODetailTemp
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            ' SUM over no matching rows returns NULL, so ISNULL turns an empty draft into 0.
            .CommandText = "SELECT ISNULL(SUM(Subtotal),0),ISNULL(SUM(SubDiscount),0),ISNULL(SUM(Qty),0) FROM PODetailTemp WHERE NoFak=@NoFak"
        End With

        Reader = ExecuteReaderSafe(cmdSumPODetailTemp)
        txtGrandTotal.Clear()
        While Reader.Read
            txtTotal.Text = Format(CDec(Reader.GetValue(0)), "###,##0.#0")
            txtTotalDisc.Text = Format(CDec(Reader.GetValue(1)), "###,##0.#0")
            txtCountItems.Text = Format(CDec(Reader.GetValue(2)), "###,##0.#0.#")
            txtGrandTotal.Text = Format(CDec(Reader.GetValue(0) - Reader.GetValue(1)), "###,##0.#0")

        End While
        HITUNG_PPN()
    End Sub

    ''' <summary>
    ''' Applies the final discount and PPN mode to the summed figures. Example: Total 120,000,
    ''' TotalDisc 15,000 and DiscAkhir 5,000 give a net of 100,000. Any other cboPPN text leaves the
    ''' values set by SUM_DB.
    ''' </summary>
    Sub HITUNG_PPN()

        Dim DiscAkhir As Double
        If txtDiscAkhir.Text = "" Then
            DiscAkhir = 0
        Else
            DiscAkhir = CDbl(txtDiscAkhir.Text)
        End If

        If cboPPN.Text = "Non PPN" Then
            PPN = 0
            txtDPP.Text = 0
            txtPPN.Text = 0
            txtGrandTotal.Text = Format(CDec(CDbl(txtTotal.Text) - CDbl(txtTotalDisc.Text) - DiscAkhir), "###,##0.#0")
        ElseIf cboPPN.Text = "PPN Included" Then
            PPN = (((CDbl(txtTotal.Text)) - CDbl(txtTotalDisc.Text)) - DiscAkhir) / PPN_Val * PPN_Decimal
            txtPPN.Text = Format(CDec(PPN), "###,##0.#0")
            txtDPP.Text = Format(CDec((CDbl(txtTotal.Text) - CDbl(txtTotalDisc.Text) - DiscAkhir) / PPN_Val), "###,##0.#0")
            txtGrandTotal.Text = Format(CDec(CDbl(txtTotal.Text) - CDbl(txtTotalDisc.Text) - DiscAkhir), "###,##0.#0")
        ElseIf cboPPN.Text = "PPN Excluded" Then
            PPN = (CDbl(txtTotal.Text) - CDbl(txtTotalDisc.Text) - DiscAkhir) * PPN_Decimal
            txtDPP.Text = Format(CDec(CDbl(txtTotal.Text) - CDbl(txtTotalDisc.Text) - DiscAkhir), "###,##0.#0")
            txtPPN.Text = Format(CDec(PPN), "###,##0.#0")
            txtGrandTotal.Text = Format(CDec(CDbl(txtTotal.Text) - CDbl(txtTotalDisc.Text) - DiscAkhir + PPN), "###,##0.#0")
        End If
    End Sub

    ''' <summary>
    ''' Resets only the item-entry fields for the next line; header, supplier and totals are kept.
    ''' </summary>
    Sub CLEAR_TEXT()
        Source2 = Nothing
        txtKodeBarang.Text = ""
        txtNamaBarang.Text = ""
        txtHPP.Text = ""
        txtDisc.Text = ""
        txtDisc2.Text = ""
        txtDisc3.Text = ""
        txtQty.Text = ""
        txtSatuan.Text = ""
        txtKodeBarang.Focus()
    End Sub

    ''' <summary>
    ''' Marks the transaction as already saved when PODetail holds rows for this invoice. Status_Trx
    ''' is not reset when no rows are found.
    ''' </summary>
    Sub CEK_Detail()
        strSQLPODetail = "Select * From PODetail Where NoFak='" & txtNoFak.Text.Replace("'", "''") & "'"
        SELECT_PODetail()
        If dtPODetail.Rows.Count > 0 Then Status_Trx = "OK"
    End Sub

    ''' <summary>
    ''' Rewrites the saved header from the Total, TotalDisc, Bayar and Sisa variables rather than
    ''' the text boxes, so those must be current before the call.
    ''' </summary>
    Sub UPDATE_Head()
        With cmdPOHead
            .CommandText = "Update POHead Set TglFaktur=@TglFaktur, JTempo=@JT, Supplier=@Supplier, Total=@Total, Discount=@Discount, Bayar=@Bayar, Sisa=@Sisa, PPN=@PPN,Disc_Akhir=@Disc_Akhir,Kas_ID=@Kas_ID WHERE NoFaktur=@NoFaktur"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)
            .Parameters.AddWithValue("@TglFaktur", dtTanggal.Value.Date)
            ' An empty due date falls back to the invoice date, and an empty supplier is stored as
            ' code "000".
            If txtJT.Text <> "" Then
                .Parameters.AddWithValue("@JT", txtJT.Text)
            Else
                .Parameters.AddWithValue("@JT", dtTanggal.Value.Date)
            End If

            If txtKode_S.Text = "" Then
                .Parameters.AddWithValue("@Supplier", "000")
            Else
                .Parameters.AddWithValue("@Supplier", txtKode_S.Text)
            End If

            .Parameters.AddWithValue("@Total", Total)
            .Parameters.AddWithValue("@Discount", TotalDisc)
            .Parameters.AddWithValue("@Bayar", Bayar)
            .Parameters.AddWithValue("@Sisa", Sisa)
            .Parameters.AddWithValue("@PPN", cboPPN.Text)
            .Parameters.AddWithValue("@Disc_Akhir", If(txtDiscAkhir.Text = "", 0D, Convert.ToDecimal(txtDiscAkhir.Text)))
            .Parameters.AddWithValue("@Kas_ID", txtNokun.Text)
            Try
                ExecuteNonQuerySafe(cmdPOHead, System.Reflection.MethodInfo.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

        End With
    End Sub

    ''' <summary>
    ''' Copies the staged draft rows into PODetail. NamaBrg and Satuan stay behind in the temp
    ''' table, and DISTINCT drops rows that are identical in every copied column.
    ''' </summary>
    Sub INS_Detail()
        cmdPODetail = New SqlCommand
        With cmdPODetail
            .CommandText = "INSERT INTO PODetail(NoFak,Idx,TglFak,KodeBrg,HPP,Discount,Qty,SubTotal,SubDiscount,UserID,Lokasi,Keterangan)" &
            " SELECT DISTINCT NoFak,Idx,TglFak,KodeBrg,HPP,Discount,Qty,SubTotal,SubDiscount,UserID,Lokasi,Keterangan" &
            " FROM PODetailTemp WHERE NoFak=@NoFak"
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            Try
                ExecuteNonQuerySafe(cmdPODetail, System.Reflection.MethodInfo.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Clears the saved detail rows of this invoice, which lets a re-save replace them instead of
    ''' adding to them.
    ''' </summary>
    Sub DEL_PODetail()
        cmdPODetail = New SqlCommand
        With cmdPODetail
            .CommandText = "DELETE FROM PODetail WHERE NoFak=@NoFak"
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            Try
                ExecuteNonQuerySafe(cmdPODetail, System.Reflection.MethodInfo.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Deletes either the selected grid row, identified by the Idx in column 1, or every draft row
    ''' of the invoice. The Del_One mode needs a current row.
    ''' </summary>
    Sub DEL_PODetailTemp()
        Try

            Dim cmdDelete As New SqlCommand
            With cmdDelete
                If DGX_DEL = "Del_One" Then
                    .CommandText = "DELETE FROM PODetailTemp WHERE NoFak=@NoFak AND Idx=@Idx"
                    .Parameters.AddWithValue("@Idx", DGX.Item(1, DGX.CurrentRow.Index).Value)
                Else
                    .CommandText = "DELETE FROM PODetailTemp WHERE NoFak=@NoFak"
                End If
                .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
                ExecuteNonQuerySafe(cmdDelete, System.Reflection.MethodInfo.GetCurrentMethod.Name, True, True)
            End With

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        ' The one-row mode lasts for a single call: the flag always falls back to Del_All, even
        ' after an error.
        DGX_DEL = "Del_All"
    End Sub

    ''' <summary>
    ''' Deletes every draft row of the invoice, whatever DGX_DEL holds.
    ''' </summary>
    Sub DEL_All_PODetailTemp()
        cmdPODetailTemp = New SqlCommand
        With cmdPODetailTemp
            .CommandText = "DELETE FROM PODetailTemp WHERE NoFak=@NoFak"
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            Try
                ExecuteNonQuerySafe(cmdPODetailTemp, System.Reflection.MethodInfo.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Clears the entry fields together with totals, payment and supplier, preparing the form for a
    ''' new order.
    ''' </summary>
    Sub CLEAR_ALL_TEXT()
        txtKodeBarang.Text = ""
        txtNamaBarang.Text = ""
        txtQty.Text = ""
        txtSatuan.Text = ""
        txtHPP.Text = ""
        txtHPP.Text = ""
        txtDisc.Text = ""
        txtTotal.Text = ""
        txtPPN.Text = ""
        txtDPP.Text = ""
        txtGrandTotal.Text = ""
        txtBayar.Text = ""
        txtSisa.Text = ""
        txtKode_S.Text = ""
        txtNama_S.Text = ""
        txtHutang.Text = ""
    End Sub
    ''' <summary>
    ''' Records the chosen supplier as Consignor on the item whose code is in txtKodeBarang; nothing
    ''' happens when no supplier is selected.
    ''' </summary>
    Sub UPDATE_Supplier()
        If txtKode_S.Text = "" Then
            Exit Sub
        Else
            Try
                Dim cmdUpdate As New SqlCommand
                With cmdUpdate
                    .CommandText = "Update Barang SET Consignor=@Consignor WHERE Kode=@Kode"
                    .Parameters.AddWithValue("@Consignor", txtKode_S.Text)
                    .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
                    ExecuteNonQuerySafe(cmdUpdate, System.Reflection.MethodInfo.GetCurrentMethod.Name, True, True)
                End With
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Opens the shared item search form as an MDI child with the configured location and Status
    ''' "PO".
    ''' </summary>
    Sub Cari_Barang()
        With Find_Barang
            .Lokasi = My.Settings.Location
            .MdiParent = MDI_Parent
            .Status = "PO"
            .Show()
            .Focus()
        End With
    End Sub
    Sub Cari_Supplier()
        With Find_Supplier
            .MdiParent = MDI_Parent
            .Status = "PO"
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Enter on an empty code opens the search; otherwise it runs the lookup by code. F5 always
    ''' opens the search.
    ''' </summary>
    Private Sub txtKodeBarang_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKodeBarang.KeyDown

        If e.KeyCode = Keys.Enter Then
            If txtKodeBarang.Text = "" Then
                Cari_Barang()
            Else
                CEK_Barang()
            End If
        End If

        If e.KeyCode = Keys.F5 Then
            Cari_Barang()
        End If
    End Sub

    ''' <summary>
    ''' Enter looks up the item by the typed name through CEK_Barang2; F5 opens the same search that
    ''' Cari_Barang opens.
    ''' </summary>
    Private Sub txtNamaBarang_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNamaBarang.KeyDown

        If e.KeyCode = Keys.Enter Then
            CEK_Barang2()
        End If

        If e.KeyCode = Keys.F5 Then
            With Find_Barang
                .Lokasi = My.Settings.Location
                .MdiParent = MDI_Parent
                .Status = "PO"
                .Show()
                .Focus()
            End With
        End If
    End Sub
End Class
