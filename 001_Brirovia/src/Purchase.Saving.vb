' Holds the purchase form's grid layout, total and tax calculation, and the database writes that
' save an invoice, keyed throughout by txtNoFak.Text. Invoice lines sit in BeliDetailTemp while
' being edited; INS_Detail copies them to BeliDetail, and UPDATE_Head writes the header. Totals
' flow one way: SUM_DB sums the temp lines into txtTotal, txtTotalDisc and txtCountItems, then
' HITUNG_PPN reads those boxes back with txtDiscAkhir and cboPPN to fill DPP, PPN and the grand
' total. EditMode reloads a saved invoice by filling the temp table and grid, summing, then
' overwriting the fields from its header row. Most database methods build a fresh SqlCommand, run
' it through SQL_Safe and send any exception to HandleError instead of the caller.
Imports System.Data.SqlClient

Partial Public Class Purchase
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Columns are addressed by position, so DGX must have at least 14 columns (indexes 0 to 13) or
    ''' the last lines throw; columns 0 and 11 are hidden. EditProgrammatically keeps users from
    ''' typing into cells, even in columns 5, 6 and 7, which are not marked ReadOnly. The
    ''' "###,##0.#0" format shows thousands separators and two decimals, so under a culture with
    ''' comma and point separators 1234.5 shows as 1,234.50.
    ''' </summary>
    Public Sub FORMAT_DGX()
        With DGX
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .AllowUserToAddRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .Columns.Item(0).Visible = False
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
            .Columns.Item(11).Visible = False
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
            .Columns(13).Width = 60
        End With
    End Sub
    ''' <summary>
    ''' The reader goes into the shared Reader field and is closed before HITUNG_PPN runs, so no
    ''' other reader on that field may be open when this is called.
    ''' </summary>
    Public Sub SUM_DB()
        cmdSumBeliDetailTemp = New SqlCommand
        With cmdSumBeliDetailTemp
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .CommandText = "SELECT SUM(Subtotal),SUM(SubDiscount),SUM(Qty) FROM BeliDetailTemp WHERE NoFak=@NoFak"
        End With
        Reader = SQL_Safe.ExecuteReaderSafe(cmdSumBeliDetailTemp)
        txtGrandTotal.Clear()
        ' Zeros are written before reading, so the boxes that HITUNG_PPN parses never keep values
        ' from an earlier invoice.
        txtTotal.Text = Format(0D, "###,##0.#0")
        txtTotalDisc.Text = Format(0D, "###,##0.#0")
        txtCountItems.Text = "0"
        ' SUM returns one row, and it holds NULLs when the invoice has no temp lines. Those fields
        ' then stay at zero, and the grand total is cleared.
        While Reader.Read
            If Not (IsDBNull(Reader.GetValue(0))) Then
                txtTotal.Text = Format(CDec(Reader.GetValue(0)), "###,##0.#0")
            End If
            If Not (IsDBNull(Reader.GetValue(1))) Then
                txtTotalDisc.Text = Format(CDec(Reader.GetValue(1)), "###,##0.#0")
            End If
            If Not (IsDBNull(Reader.GetValue(2))) Then
                txtCountItems.Text = Format(CDec(Reader.GetValue(2)), "###,##0.#0.#")
            End If
            ' This grand total is the sum of line subtotals minus line discounts (100000 − 5000
            ' gives 95000). It does not include txtDiscAkhir.
            If Not (IsDBNull(Reader.GetValue(0))) Then
                txtGrandTotal.Text = Format(CDec(Reader.GetValue(0) - Reader.GetValue(1)), "###,##0.#0")
            End If
        End While
        Reader.Close()
        ' HITUNG_PPN replaces the grand total set above whenever cboPPN holds one of its three
        ' texts.
        HITUNG_PPN()
    End Sub
    ''' <summary>
    ''' With net = Total − TotalDisc − DiscAkhir, each mode works as follows. Non PPN: grand total =
    ''' net, and DPP and PPN are the plain text "0". PPN Included: DPP = net / PPN_Val, PPN = DPP ×
    ''' PPN_Decimal, grand total = net. PPN Excluded: DPP = net, PPN = net × PPN_Decimal, grand
    ''' total = net + PPN. For example, Total 100000, TotalDisc 5000 and DiscAkhir 0 give net 95000,
    ''' which is the Non PPN grand total. Any other cboPPN text leaves every field unchanged.
    ''' </summary>
    Sub HITUNG_PPN()
        Try
            Dim Disc_Akhir As Double
            ' Only an empty box counts as zero. A non-numeric discount, or an empty txtTotal (as
            ' left by CLEAR_ALL_TEXT), makes CDbl throw, and the whole calculation is dropped to
            ' HandleError.
            If txtDiscAkhir.Text = "" Then
                Disc_Akhir = 0
            Else
                Disc_Akhir = CDbl(txtDiscAkhir.Text)
            End If
            If cboPPN.Text = "Non PPN" Then
                PPN = 0
                txtDPP.Text = 0
                txtPPN.Text = 0
                txtGrandTotal.Text = Format(CDec(CDbl(txtTotal.Text) - CDbl(txtTotalDisc.Text) - Disc_Akhir), "###,##0.#0")
            ElseIf cboPPN.Text = "PPN Included" Then
                PPN = (CDbl(txtTotal.Text) - CDbl(txtTotalDisc.Text) - Disc_Akhir) / PPN_Val * PPN_Decimal
                txtPPN.Text = Format(CDec(PPN), "###,##0.#0")
                txtDPP.Text = Format(CDec((CDbl(txtTotal.Text) - CDbl(txtTotalDisc.Text) - Disc_Akhir) / PPN_Val), "###,##0.#0")
                txtGrandTotal.Text = Format(CDec(CDbl(txtTotal.Text) - CDbl(txtTotalDisc.Text) - Disc_Akhir), "###,##0.#0")
            ElseIf cboPPN.Text = "PPN Excluded" Then
                PPN = (CDbl(txtTotal.Text) - CDbl(txtTotalDisc.Text) - Disc_Akhir) * PPN_Decimal
                txtDPP.Text = Format(CDec(CDbl(txtTotal.Text) - CDbl(txtTotalDisc.Text) - Disc_Akhir), "###,##0.#0")
                txtPPN.Text = Format(CDec(PPN), "###,##0.#0")
                txtGrandTotal.Text = Format(CDec(CDbl(txtTotal.Text) - CDbl(txtTotalDisc.Text) - Disc_Akhir + PPN), "###,##0.#0")
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Resets only the item-entry fields so the next line can be keyed in; the header, supplier and
    ''' totals stay. Focus returns to the item code box.
    ''' </summary>
    Sub CLEAR_TEXT()
        Source2 = Nothing
        txtKodeBarang.Text = ""
        txtNamaBarang.Text = ""
        txtHPPSatuan.Text = ""
        txtDisc.Text = ""
        txtDisc2.Text = ""
        txtDisc3.Text = ""
        txtQty.Text = ""
        txtSatuanStandard.Text = ""
        txtHarga.Text = ""
        txtHarga_G.Text = ""
        txtHarga_GS.Text = ""
        txtHarga_DO.Text = ""
        txtMarginH.Text = ""
        txtMarginHG.Text = ""
        txtMarginHGS.Text = ""
        txtMarginHDO.Text = ""
        txtHPP.Text = ""
        cboSatuan.DataSource = Nothing
        txtKodeBarang.Focus()
    End Sub
    Sub CEK_Detail()
        ' Quotes are doubled so a faktur number containing an apostrophe stays inside the N'...'
        ' literal. The query reaches SELECT_BeliDetail through the shared strSQLBeliDetail field,
        ' so it has to be set first.
        strSQLBeliDetail = "Select * From BeliDetail Where NoFak=N'" & txtNoFak.Text.Replace("'", "''") & "'"
        SELECT_BeliDetail()
        ' Status_Trx is set to OK when rows are found and cleared when no rows are found.
        If dtBeliDetail.Rows.Count > 0 Then
            Status_Trx = "OK"
        Else
            Status_Trx = ""
        End If
    End Sub
    Sub UPDATE_Head()
        cmdBeliHead = New SqlCommand
        With cmdBeliHead
            'UPDATE DB BELI HEAD
            .CommandText = "Update BeliHead Set TglFaktur=@TglFaktur, JTempo=@JT, Supplier=@Supplier, Total=@Total, Discount=@Discount, Bayar=@Bayar, Sisa=@Sisa, Jurnal_ID=@Jurnal_ID, Lunas=@Lunas," & _
                "Sisa_Faktur=@Sisa,PPN=@PPN,Disc_Akhir=@Disc_Akhir,Kas_ID=@Kas_ID WHERE NoFaktur=@NoFaktur"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)
            .Parameters.AddWithValue("@TglFaktur", dtTanggal.Value.Date)
            ' A non-empty txtJT is passed as text for the server to convert. An empty one makes
            ' the due date equal the invoice date.
            If txtJT.Text <> "" Then
                .Parameters.AddWithValue("@JT", txtJT.Text)
            Else
                .Parameters.AddWithValue("@JT", dtTanggal.Value.Date)
            End If
            If txtKode_S.Text = "" Then
                ' With no supplier chosen, the header is saved under supplier code "000".
                .Parameters.AddWithValue("@Supplier", "000")
            Else
                .Parameters.AddWithValue("@Supplier", txtKode_S.Text)
            End If
            .Parameters.AddWithValue("@Total", Total)
            .Parameters.AddWithValue("@Discount", TotalDisc)
            .Parameters.AddWithValue("@Bayar", Bayar)
            .Parameters.AddWithValue("@Sisa", Sisa)
            .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
            .Parameters.AddWithValue("@Lunas", Lunas)
            .Parameters.AddWithValue("@PPN", cboPPN.Text)
            ' An empty txtDiscAkhir counts as zero, and any other text must hold a number. This
            ' conversion runs before the Try, so a failure here reaches the caller.
            .Parameters.AddWithValue("@Disc_Akhir", If(txtDiscAkhir.Text = "", 0D, Convert.ToDecimal(txtDiscAkhir.Text)))
            .Parameters.AddWithValue("@Kas_ID", cboAkun.SelectedValue)
            Try
                SQL_Safe.ExecuteNonQuerySafe(cmdBeliHead, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
                ' Uploader_INS runs only when the update returns without an exception.
                Uploader_INS("BeliHead", "NoFaktur", txtNoFak.Text, "Insert", "", "")
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Lines are copied from the temp table with SELECT DISTINCT, so temp rows identical in every
    ''' copied column become one BeliDetail row. Existing BeliDetail rows for the faktur are not
    ''' removed here; DEL_BeliDetail is the method that clears them.
    ''' </summary>
    Sub INS_Detail()
        cmdBeliDetail = New SqlCommand
        With cmdBeliDetail
            .CommandText = "INSERT INTO BeliDetail(NoFak,Idx,TglFak,KodeBrg,HPP,Discount,Qty,SubTotal,SubDiscount,UserID,Lokasi) SELECT DISTINCT NoFak,Idx,TglFak,KodeBrg,HPP,Discount,Qty,SubTotal,SubDiscount,UserID,Lokasi FROM BeliDetailTemp WHERE NoFak=@NoFak"
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            Try
                SQL_Safe.ExecuteNonQuerySafe(cmdBeliDetail, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
                Uploader_INS("BeliDetail", "NoFak", txtNoFak.Text, "Insert", "", "")
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    Sub DEL_BeliDetail()
        cmdBeliDetail = New SqlCommand
        With cmdBeliDetail
            .CommandText = "DELETE FROM BeliDetail WHERE NoFak=@NoFak"
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            Try
                SQL_Safe.ExecuteNonQuerySafe(cmdBeliDetail, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' DGX_DEL chooses the scope. "Del_One" deletes only the temp line matching the current grid
    ''' row's column 1 (No) and column 3 (Kode); any other value deletes every temp line of the
    ''' invoice.
    ''' </summary>
    Sub DEL_BeliDetailTemp()
        Try
            Dim Q As New SqlCommand
            With Q
                If DGX_DEL = "Del_One" Then
                    .CommandText = "DELETE FROM BeliDetailTemp WHERE NoFak=@NoFak AND Idx=@Idx AND KodeBrg=@KodeBrg"
                    ' With no current row, CurrentRow is Nothing and this line throws, which
                    ' HandleError reports without deleting anything.
                    .Parameters.AddWithValue("@Idx", DGX.Item(1, DGX.CurrentRow.Index).Value)
                    .Parameters.AddWithValue("@KodeBrg", DGX.Item(3, DGX.CurrentRow.Index).Value)
                Else
                    .CommandText = "DELETE FROM BeliDetailTemp WHERE NoFak=@NoFak"
                End If
                .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
                SQL_Safe.ExecuteNonQuerySafe(Q, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            End With

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        ' Resets the mode after every call, failed or not, so a caller must set "Del_One" again
        ' before each single-line delete.
        DGX_DEL = "Del_All"
    End Sub
    ''' <summary>
    ''' Deletes every temp line of the invoice like the Del_All branch above, but leaves DGX_DEL
    ''' untouched.
    ''' </summary>
    Sub DEL_All_BeliDetailTemp()
        cmdBeliDetailTemp = New SqlCommand
        With cmdBeliDetailTemp
            .CommandText = "DELETE FROM BeliDetailTemp WHERE NoFak=@NoFak"
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            Try
                SQL_Safe.ExecuteNonQuerySafe(cmdBeliDetailTemp, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Prepares the form for a new invoice. txtTotal is left empty, so HITUNG_PPN fails and reports
    ''' through HandleError until SUM_DB writes numbers back.
    ''' </summary>
    Sub CLEAR_ALL_TEXT()
        txtKodeBarang.Text = ""
        txtNamaBarang.Text = ""
        txtQty.Text = ""
        txtSatuanStandard.Text = ""
        txtHPPSatuan.Text = ""
        txtHPPSatuan.Text = ""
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
        txtHarga.Text = ""
        txtHarga_G.Text = ""
        txtHarga_GS.Text = ""
        txtHarga_DO.Text = ""
        txtMarginH.Text = ""
        txtMarginHG.Text = ""
        txtMarginHGS.Text = ""
        txtMarginHDO.Text = ""
        txtJW.Text = ""
        ' Needs at least one item in cboPPN, or setting index 0 throws.
        cboPPN.SelectedIndex = 0
        cboSatuan.DataSource = Nothing
        If My.Settings.PPN = True Then
            cboPPN.Enabled = True
        Else
            cboPPN.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Sets the current item's Consignor to the chosen supplier. It reads txtKodeBarang, so it has
    ''' to run before CLEAR_TEXT empties that box. With no supplier it does nothing.
    ''' </summary>
    Sub UPDATE_Supplier()
        If txtKode_S.Text = "" Then
            Exit Sub
        End If
        Try
            Dim Q As New SqlCommand
            With Q
                .CommandText = "Update Barang SET Consignor=@Consignor WHERE Kode=@Kode"
                .Parameters.AddWithValue("@Consignor", txtKode_S.Text)
                .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
                SQL_Safe.ExecuteNonQuerySafe(Q, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            End With

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Sub Cari_Barang()
        ' The finder forms are used through their default instances and opened as MDI children.
        ' Status "Purchase" and the selected location are handed over before Show.
        With Find_Barang
            .Lokasi = cboLocation.Text
            .MdiParent = MDI_Parent
            .Status = "Purchase"
            .Show()
            .Focus()
        End With
    End Sub
    Sub Cari_Supplier()
        With Find_Supplier
            .MdiParent = MDI_Parent
            .Status = "Purchase"
            .Show()
            .Focus()
        End With
    End Sub
    ''' <summary>
    ''' DataSource is bound before the member names are set. The default cash account is preselected
    ''' only for new purchases; EditMode sets the account from the saved header instead.
    ''' </summary>
    Sub Fill_cboAkun()
        With cboAkun
            .DataSource = dtAkun
            .DisplayMember = "NamaAkun"
            .ValueMember = "KodeAkun"
        End With
        If Jenis_Purchase = "New" Then
            cboAkun.SelectedValue = MDI_Parent.Kas
        End If

    End Sub
    ''' <summary>
    ''' Updates only an existing Barang_Point row for the item code; an unknown code changes zero
    ''' rows. Empty price boxes make Convert.ToDecimal throw, and a KonversiHarga of zero throws on
    ''' division; both go to HandleError.
    ''' </summary>
    Sub UPDATE_BarangPoint()
        Try
            Dim Q As New SqlCommand
            With Q
                .Parameters.Clear()
                .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
                .Parameters.AddWithValue("@Nama", txtNamaBarang.Text)
                .Parameters.AddWithValue("@Satuan", txtSatuanStandard.Text)
                .Parameters.AddWithValue("@HPP", Convert.ToDecimal(txtHPPSatuan.Text))
                .Parameters.AddWithValue("@Harga", Convert.ToDecimal(txtHarga.Text))
                ' The point price is the sale price divided by the conversion setting: Harga 50000
                ' with KonversiHarga 1000 gives 50.
                .Parameters.AddWithValue("@Harga_Point", Convert.ToDecimal(txtHarga.Text) / CDec(My.Settings.KonversiHarga))
                .CommandText = "UPDATE Barang_Point SET Nama=@Nama,Satuan=@Satuan,HPP=@HPP,Harga=@Harga,Harga_Point=@Harga_Point WHERE Kode=@Kode"
                SQL_Safe.ExecuteNonQuerySafe(Q, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            End With

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' The steps run in a fixed order: the temp table and grid are filled, then summed, so the
    ''' totals reflect the saved lines before the header row overrides them. HITUNG_PPN also runs
    ''' inside SUM_DB, so the call at this point repeats it with the current PPN mode.
    ''' </summary>
    Private Sub EditMode()
        Detail_to_DetailTemp()
        INS_DGX()
        SUM_DB()
        HITUNG_PPN()
        Dim dteditpurchase As New DataTable
        Dim cmdEditPurchase As New SqlCommand
        With cmdEditPurchase
            .CommandText = "Select * From Beli_Head Where NoFaktur=@NoFaktur"
            .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)
        End With
        ' The header is loaded into a DataTable, and the reader is closed in Finally even if Load
        ' throws.
        Dim rdEditPurchase = SQL_Safe.ExecuteReaderSafe(cmdEditPurchase)
        Try
            dteditpurchase.Load(rdEditPurchase)
        Finally
            If rdEditPurchase IsNot Nothing AndAlso Not rdEditPurchase.IsClosed Then
                rdEditPurchase.Close()
            End If
        End Try
        ' Jenis_Purchase becomes "Edit" only when the header row exists; otherwise the form keeps
        ' only the temp-line totals.
        If dteditpurchase.Rows.Count > 0 Then
            Jenis_Purchase = "Edit"
            For Each dr As DataRow In dteditpurchase.Rows
                ' Header columns are read by position: 1 date, 2 due date, 3 supplier, 5 to 9 the
                ' amounts, 12 journal, 14 PPN mode and 15 account. Each assignment has its own
                ' empty Catch, so a NULL or unconvertible value leaves that control as it was
                ' while the others still load.
                Try
                    dtTanggal.Text = dr(1)
                Catch ex As Exception

                End Try
                Try
                    txtJT.Text = dr(2)
                Catch ex As Exception

                End Try
                Try
                    ' The payment term is the day count from invoice date to due date; a due date
                    ' 30 days after the invoice date gives 30.
                    txtJW.Text = DateDiff(DateInterval.Day, dr(1), dr(2))
                Catch ex As Exception

                End Try
                Try
                    txtKode_S.Text = dr(3)
                Catch ex As Exception

                End Try
                Try
                    txtTotal.Text = Format(CDec(dr(5)), "###,##0.#0")
                Catch ex As Exception

                End Try
                Try
                    txtTotalDisc.Text = Format(CDec(dr(6)), "###,##0.#0")
                Catch ex As Exception

                End Try
                Try
                    txtDiscAkhir.Text = Format(CDec(dr(7)), "###,##0.#0")
                Catch ex As Exception

                End Try
                Try
                    txtBayar.Text = Format(CDec(dr(8)), "###,##0.#0")
                Catch ex As Exception

                End Try
                Try
                    txtSisa.Text = Format(CDec(dr(9)), "###,##0.#0")
                Catch ex As Exception

                End Try
                Try
                    txtGrandTotal.Text = Format(CDec(dr(5) - dr(6)), "###,##0.#0")
                Catch ex As Exception

                End Try
                Try
                    txtJurnal_ID.Text = dr(12)
                Catch ex As Exception

                End Try
                Try
                    cboPPN.Text = dr(14)
                Catch ex As Exception

                End Try
                Try
                    cboAkun.SelectedValue = dr(15)
                Catch ex As Exception

                End Try
                BayarToolStripMenuItem.Enabled = True

            Next
            ' Recomputes DPP, PPN and the grand total from the header's amounts, final discount
            ' and PPN mode, replacing the grand total set from columns 5 and 6.
            HITUNG_PPN()
        End If
    End Sub

End Class
