' Stages the line items of a point-of-sale invoice in JualDetailTemp, keyed by the invoice number
' in txtNoFak. It shows them in the DGX grid and totals them into the form's text boxes. When the
' sale is saved, it writes a JualHead header and copies the staged lines into JualDetail. The
' routines share form-level state: CONN, Reader, Qty, OldQty, Disc, Disc2, Stock_New, Kode_Stock
' and ShowDisc, which SUM_DB sets and FORMAT_DGX reads. Most database errors are only shown in a
' message box, so the calling code carries on after a failed step.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports tik4net
Partial Public Class Sales_Multi
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Merges a newly entered quantity into a staged line that already exists. OldQty must hold the
    ''' quantity already on that line, and the merged quantity drives SubHPP and Subtotal. For
    ''' example, txtQty 2, OldQty 3 and Harga 10000 give Qty 5 and Subtotal 50000. SubDiscount is
    ''' SubDiscount plus OldSubDisc, so the caller must supply SubDiscount for the added quantity
    ''' only.
    ''' </summary>
    Sub UPDATE_DETAIL_TEMP()
        ' The form-level Qty gets the merged quantity, and the parameters below compute the same
        ' sum again from the text boxes.
        Qty = CDbl(txtQty.Text) + (OldQty)
        cmdJualDetailTemp = New SqlCommand
        With cmdJualDetailTemp

            .Connection = CONN.Open
            .Parameters.Clear()

            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@Idx", Idx)
            ' Date and time labels are joined into one string, and the server converts it to the
            ' TglFak column type.
            .Parameters.AddWithValue("@TglFak", lblDate.Text & " " & lblTime.Text)
            .Parameters.AddWithValue("@Jenis", Jenis)
            .Parameters.AddWithValue("@KodeBrg", txtKodeBarang.Text)
            .Parameters.AddWithValue("@Nama", txtNamaBarang.Text)
            .Parameters.AddWithValue("@HPP", Convert.ToDecimal(txtHPP.Text))
            .Parameters.AddWithValue("@Harga", Convert.ToDecimal(txtHarga.Text))
            ' The per-unit discount is Disc plus Disc2. It is also part of the WHERE clause, so a
            ' line whose stored discount differs is not matched.
            .Parameters.AddWithValue("@Discount", Convert.ToDecimal(Disc + Disc2))

            .Parameters.AddWithValue("@Qty", Convert.ToDecimal(CDbl(txtQty.Text) + (OldQty)))
            .Parameters.AddWithValue("@Satuan", txtSatuan.Text)

            .Parameters.AddWithValue("@SubHPP", Convert.ToDecimal(CDbl(txtHPP.Text) * (CDbl(txtQty.Text) + OldQty)))
            .Parameters.AddWithValue("@Subtotal", Convert.ToDecimal(CDbl(txtHarga.Text) * (CDbl(txtQty.Text) + OldQty)))

            .Parameters.AddWithValue("@SubDiscount", Convert.ToDecimal(SubDiscount + OldSubDisc))

            .Parameters.AddWithValue("@UserID", lblUserID.Text)
            .Parameters.AddWithValue("@Lokasi", cboLocation.Text)
            .Parameters.AddWithValue("@BKP", GlobalVariable.BKP)
            .Parameters.AddWithValue("@Point_Enabled", Point_Enabled)
            .Parameters.AddWithValue("@Satuan2", Satuan2)
            .Parameters.AddWithValue("@Konversi", Konversi)
            ' A line is identified by invoice, item code, location, price and discount, so the
            ' same item at another price or discount stays a separate line. If no line matches,
            ' zero rows change and no message appears.
            .CommandText = "UPDATE JualDetailTemp SET NoFak=@NoFak,Idx=@Idx,TglFak=@TglFak,Jenis=@Jenis,KodeBrg=@KodeBrg,NamaBrg=@Nama,HPP=@HPP,Harga=@Harga,Discount=@Discount,Qty=@Qty,Satuan=@Satuan,SubHPP=@SubHPP,Subtotal=@Subtotal,SubDiscount=@SubDiscount,UserID=@UserID,Lokasi=@Lokasi,BKP=@BKP,Point_Enabled=@Point_Enabled,Satuan2=@Satuan2,Konversi=@Konversi WHERE NoFak=@NoFak AND KodeBrg=@KodeBrg AND Lokasi=@Lokasi AND Harga=@Harga AND Discount=@Discount"
            Try
                .ExecuteNonQuery()
            Catch ex As Exception
                ' The error is only displayed, and the caller continues as if the update had
                ' succeeded.
                MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Writes Stock_New as the absolute stock level for Kode_Stock at the selected location, not as
    ''' a change, so the caller must compute the new level first.
    ''' </summary>
    Sub Update_Stock()
        Dim CMDU As New SqlCommand
        With CMDU
            .Connection = CONN.Open
            .Parameters.AddWithValue("@Stock", Stock_New)
            .Parameters.AddWithValue("@Kode", Kode_Stock)
            .Parameters.AddWithValue("@Lokasi", cboLocation.Text)
            .CommandText = "Update Stock_Table SET Stock=@Stock WHERE Kode=@Kode AND Lokasi=@Lokasi"
            Try
                .ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
        ' Runs even when the SQL update above failed, because that exception is caught and not
        ' rethrown.
        Call Fungsi.Update_Stock(Kode_Stock, cboLocation.Text, Stock_New)
    End Sub

    ''' <summary>
    ''' The invoice number is embedded as a quoted literal through SqlLiteral. Qty2, Harga2 and
    ''' Discount2 convert base-unit values to the second unit with Konversi. For example, Qty 24
    ''' with Konversi 12 gives Qty2 2, and Harga 1000 gives Harga2 12000. A staged line with
    ''' Konversi 0 makes the query fail with a divide-by-zero error.
    ''' </summary>
    Sub INS_DGX()
        strSQLJualDetailTemp = "Select NoFak, Idx, TglFak, Jenis, KodeBrg, NamaBrg, HPP, Qty, Qty / Konversi AS Qty2,Satuan, Satuan2, Harga, Harga * Konversi AS Harga2, Discount, Discount * Konversi AS Discount2, SubHPP, SubTotal, SubDiscount, UserID, Lokasi, BKP, Point_Enabled, Promo_X, QP, Konversi  FROM JualDetailTemp_Q2 Where NoFak='" & SqlLiteral(txtNoFak.Text) & "' Order By Idx Desc"
        ' SELECT_JualDetailTemp runs the query text set above, and the grid is then bound to
        ' dtJualDetailTemp.
        Call SELECT_JualDetailTemp()
        With DGX
            .DataSource = dtJualDetailTemp

        End With
        ' Formatting must follow binding, because it addresses columns by names that exist only
        ' once DataSource is set.
        Call FORMAT_DGX()
    End Sub

    ''' <summary>
    ''' Hides the base-unit columns (Harga, Discount, Qty, Satuan) and shows the converted columns
    ''' (Harga2, Discount2, Qty2, Satuan2) under matching headers, so the user sees second-unit
    ''' values. Numeric indexes rely on the column order of INS_DGX's select list.
    ''' </summary>
    Sub FORMAT_DGX()
        With DGX
            .AlternatingRowsDefaultCellStyle.BackColor = BackColor
            .AllowUserToAddRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = BackColor
            .ScrollBars = ScrollBars.Vertical
            .EnableHeadersVisualStyles = False
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.Blue
            .AllowUserToOrderColumns = False
            ' Index 0 is NoFak in INS_DGX's select order.
            .Columns(0).Visible = False

            With .Columns("Idx")
                .Width = 35
                .HeaderText = "No"
                .ReadOnly = True
            End With

            With .Columns("TglFak")
                .HeaderText = "Jam"
                ' Shows a 12-hour clock with an AM/PM designator.
                .DefaultCellStyle.Format = "hh:mm tt"
                .Width = 65
                .ReadOnly = True
                If My.Settings.Show_CustList_Sales Then
                    .Visible = False
                End If

            End With

            ' Index 3 is Jenis in INS_DGX's select order.
            .Columns(3).Visible = False

            With .Columns("KodeBrg")
                .HeaderText = "Kode"
                .Width = 100
                .ReadOnly = True
                If My.Settings.Show_CustList_Sales Then
                    .Visible = False
                End If
            End With

            With .Columns("NamaBrg")
                .HeaderText = "Nama Barang"
                .Width = 250
                .ReadOnly = True
            End With

            .Columns("HPP").Visible = False

            With .Columns("Harga")
                .Visible = False
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                ' Harga is hidden, but its read-only state still follows the Auto_Price setting.
                If My.Settings.Auto_Price Then
                    .ReadOnly = True
                Else
                    .ReadOnly = False
                End If
            End With

            With .Columns("Harga2")
                .HeaderText = "Harga"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns("Discount")
                .Visible = False
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                .HeaderText = "Disc"
                If My.Settings.Auto_Disc Then
                    .ReadOnly = True
                Else
                    .ReadOnly = False
                End If
                .Width = 50
            End With

            With .Columns("Discount2")
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                .HeaderText = "Disc"
                ' ShowDisc is the invoice's total discount from SUM_DB, so the discount columns
                ' appear only when that total is positive. SUM_DB must run first for this to
                ' reflect the current lines.
                If ShowDisc <= 0 Then
                    .Visible = False
                Else
                    .Visible = True
                End If

                .Width = 50
            End With

            With .Columns("Qty")
                .Visible = False
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.##"
            End With

            With .Columns("Qty2")
                .HeaderText = "Qty"
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.##"
            End With

            With .Columns("Satuan")
                .Visible = False
                .Width = 60
                .ReadOnly = True
                .HeaderText = "Unit"

            End With

            With .Columns("Satuan2")
                .Width = 60
                .ReadOnly = True
                .HeaderText = "Unit"

            End With

            .Columns("SubHPP").Visible = False

            With .Columns("SubTotal")
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                .ReadOnly = True

            End With

            With .Columns("SubDiscount")
                .HeaderText = "Sub Disc"
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                .ReadOnly = True
                If ShowDisc <= 0 Then
                    .Visible = False
                Else
                    .Visible = True
                End If


            End With

            .Columns("UserID").Visible = False

            ' Location is editable in the grid only in multi-location mode; otherwise the column
            ' is hidden.
            If My.Settings.MultiLocation = True Then
                With .Columns("Lokasi")
                    .Width = 50
                    .ReadOnly = False
                End With
            Else
                With .Columns("Lokasi")
                    .Width = 50
                    .ReadOnly = True
                    .Visible = False
                End With
            End If

            .Columns("BKP").Visible = False
            .Columns("Point_Enabled").Visible = False
            .Columns("Promo_X").Visible = False
            .Columns("QP").Visible = False
            .Columns("Konversi").Visible = False

        End With
        ' Sorting is disabled so the grid keeps the query's Idx-descending order.
        For Each column As DataGridViewColumn In DGX.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

    End Sub

    ''' <summary>
    ''' Totals the invoice's staged lines from JualDetailTemp_Q2. ISNULL turns the sums of an empty
    ''' invoice into 0. The grand total is Subtotal minus SubDiscount, so 150000 and 10000 show as
    ''' 140,000 with group separators.
    ''' </summary>
    Sub SUM_DB()
        cmdSumJualDetailTemp = New SqlCommand
        cmdSumJualDetailTemp.Connection = CONN.Open
        cmdSumJualDetailTemp.Parameters.AddWithValue("@NoFak", txtNoFak.Text)
        cmdSumJualDetailTemp.CommandText = "SELECT ISNULL(SUM(SubHPP),0), ISNULL(SUM(Subtotal),0),ISNULL(SUM(SubDiscount),0) FROM JualDetailTemp_Q2 WHERE NoFak=@NoFak"
        Reader = cmdSumJualDetailTemp.ExecuteReader
        txtGrandTotal.Clear()
        Do While Reader.Read
            TotalHPP = CDbl(Reader.GetValue(0))
            txtTotalHPP.Text = CStr(Reader.GetValue(0))
            Total = CDbl(Reader.GetValue(1))
            txtTotal.Text = Format(CDec(Reader.GetValue(1)), "###,##0")
            txtTotalDisc.Text = Format(CDec(Reader.GetValue(2)), "###,##0")
            ' GetValue returns Object, so this subtraction is resolved at run time on the two
            ' sums.
            txtGrandTotal.Text = Format(CDec(Reader.GetValue(1) - Reader.GetValue(2)), "###,##0")
            ' Kept for FORMAT_DGX, which hides the discount columns when this is zero or less.
            ShowDisc = CDbl(Reader.GetValue(2))

        Loop
        Reader.Close()
        Try
            ' SUM over no weighted rows returns NULL, and CDbl of that throws. The empty Catch
            ' then leaves Berat at its previous value.
            cmdSumJualDetailTemp.CommandText = "SELECT SUM(Berat) FROM Barang_Berat_Q WHERE NoFak=@NoFak"
            Reader = cmdSumJualDetailTemp.ExecuteReader
            Do While Reader.Read
                Berat = CDbl(Reader.GetValue(0))

            Loop
        Catch ex As Exception
        Finally
            ' Closes the reader even when the weight query fails.
            Reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Resets only the item-entry fields after a line is added, leaving the invoice totals
    ''' untouched. Focus returns to the item code, or to the opened location list in multi-location
    ''' mode.
    ''' </summary>
    Sub CLEAR_TEXT()
        txtKodeBarang.Text = ""
        txtNamaBarang.Text = ""
        txtHarga.Text = ""
        lblHarga.Text = ""
        txtHPP.Text = ""
        lblPersen.Text = ""
        txtQty.Text = ""
        txtSatuan.Text = ""
        txtDisc.Text = ""
        txtDisc2.Text = ""
        Qty_Multi = 1
        If My.Settings.MultiLocation = False Then
            txtKodeBarang.Select()
        Else
            cboLocation.Select()
            cboLocation.DroppedDown = True
        End If
        txtKodeDokter.Text = ""
        txtNamaDokter.Text = ""
    End Sub

    ''' <summary>
    ''' Resets the whole transaction entry, including totals, payment and customer address. It does
    ''' not change txtNoFak or the staged table. The price level and Source_CEK_Barang go back to
    ''' "Standard".
    ''' </summary>
    Sub CLEAR_ALL_TEXT()
        txtKodeBarang.Text = ""
        txtNamaBarang.Text = ""
        txtQty.Text = ""
        txtDisc.Text = ""
        txtDisc2.Text = ""
        txtSatuan.Text = ""
        txtHarga.Text = ""
        lblHarga.Text = ""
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
    End Sub
    ''' <summary>
    ''' Sets Status_Trx to "OK" when JualDetail already holds rows for this invoice. Otherwise
    ''' Status_Trx keeps whatever value it had, so the caller must reset it.
    ''' </summary>
    Sub CEK_DETAIL()
        strSQLJualDetail = "Select * From JualDetail Where NoFak='" & SqlLiteral(txtNoFak.Text) & "'"
        Call SELECT_JualDetail()
        If dtJualDetail.Rows.Count > 0 Then
            Status_Trx = "OK"
        End If
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a '...' SQL literal; for example, ab'c
    ''' becomes ab''c. Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlLiteral(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function
    Sub INS_HEAD()
        Dim CMDI As New SqlCommand
        With CMDI
            .Connection = CONN.Open
            .CommandText = "INSERT INTO JualHead VALUES (@NoFak,@TglFaktur,@JTempo,@Customer, @Total,@Discount, @Bayar, @Sisa, @Jurnal_ID,@SalesType,@Lunas,@Sisa,@Salesman,@Kas_ID,@Disc_Akhir,@Charge)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@TglFaktur", lblDate.Text)
            ' CDbl here and Convert.ToDecimal below sit outside the Try, so empty or unparsable
            ' text throws to the caller before anything is written.
            If CDbl(txtSisa.Text) > 0 Then
                Dim x As Date
                Dim y As Date = CDate(lblDate.Text)
                x = DateAdd(DateInterval.Day, My.Settings.JT_POS, y)
                .Parameters.AddWithValue("@JTempo", x)

            Else
                .Parameters.AddWithValue("@JTempo", lblDate.Text)
            End If

            If txtKode_C.Text = "" Then
                .Parameters.AddWithValue("@Customer", "000")
            Else
                .Parameters.AddWithValue("@Customer", txtKode_C.Text)
            End If

            .Parameters.AddWithValue("@Total", Convert.ToDecimal(txtTotal.Text))
            .Parameters.AddWithValue("@Discount", Convert.ToDecimal(txtTotalDisc.Text))
            .Parameters.AddWithValue("@Bayar", Convert.ToDecimal(txtBayar.Text))
            .Parameters.AddWithValue("@Sisa", Convert.ToDecimal(txtSisa.Text))
            .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
            .Parameters.AddWithValue("@SalesType", "POS")
            If CDbl(txtSisa.Text) > 0 Then
                .Parameters.AddWithValue("@Lunas", "0")
            Else
                .Parameters.AddWithValue("@Lunas", "1")
            End If
            If cboSalesman.Text <> "" Then
                .Parameters.AddWithValue("@Salesman", cboSalesman.Text)
            Else
                .Parameters.AddWithValue("@Salesman", "-")
            End If
            ' The final discount and charge come from the Payment form's values.
            .Parameters.AddWithValue("@Disc_Akhir", Payment.DiscIDR)
            .Parameters.AddWithValue("@Charge", Payment.ChargeIDR)
            .Parameters.AddWithValue("@Kas_ID", Kas_ID)


            Try
                .ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Rewrites an existing header with the same values as INS_HEAD, keyed by NoFaktur, and sets
    ''' Sisa_Faktur to the same balance. Unlike INS_HEAD, a blank salesman is stored as blank, and
    ''' errors are shown with a different message.
    ''' </summary>
    Sub UPDATE_HEAD()
        Dim cmdU As New SqlCommand
        With cmdU
            .Connection = CONN.Open
            .CommandText = "Update JualHead Set TglFaktur=@TglFaktur,JTempo=@JTempo,Customer=@Customer, Total=@Total,Discount=@Discount, Bayar=@Bayar, Sisa=@Sisa, Jurnal_ID=@Jurnal_ID,SalesType=@SalesType,Lunas=@Lunas,Sisa_Faktur=@Sisa,Salesman=@Salesman,Kas_ID=@Kas_ID,Disc_Akhir=@Disc_Akhir,Charge=@Charge WHERE NoFaktur=@NoFaktur"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)
            .Parameters.AddWithValue("@TglFaktur", lblDate.Text)

            ' Uses the same due-date rule as INS_HEAD: JT_POS days after the invoice date when a
            ' balance remains.
            If CDbl(txtSisa.Text) > 0 Then
                Dim x As Date
                Dim y As Date = CDate(lblDate.Text)
                x = DateAdd(DateInterval.Day, My.Settings.JT_POS, y)
                .Parameters.AddWithValue("@JTempo", x)

            Else
                .Parameters.AddWithValue("@JTempo", lblDate.Text)
            End If

            If txtKode_C.Text = "" Then
                .Parameters.AddWithValue("@Customer", "000")
            Else
                .Parameters.AddWithValue("@Customer", txtKode_C.Text)
            End If

            .Parameters.AddWithValue("@Total", Convert.ToDecimal(txtTotal.Text))
            .Parameters.AddWithValue("@Discount", Convert.ToDecimal(txtTotalDisc.Text))
            .Parameters.AddWithValue("@Bayar", Convert.ToDecimal(txtBayar.Text))
            .Parameters.AddWithValue("@Sisa", Convert.ToDecimal(txtSisa.Text))
            .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
            .Parameters.AddWithValue("@SalesType", "POS")
            If CDbl(txtSisa.Text) > 0 Then
                .Parameters.AddWithValue("@Lunas", "0")
            Else
                .Parameters.AddWithValue("@Lunas", "1")
            End If
            .Parameters.AddWithValue("@Salesman", cboSalesman.Text)
            .Parameters.AddWithValue("@Kas_ID", Kas_ID)
            .Parameters.AddWithValue("@Disc_Akhir", Payment.DiscIDR)
            .Parameters.AddWithValue("@Charge", Payment.ChargeIDR)
            Try
                .ExecuteNonQuery()
            Catch ex As Exception
                MsgBox("ERROR UPDATE_HEAD : " & ex.Message, MsgBoxStyle.OkOnly)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Replaces the invoice's saved lines by deleting them and then copying from JualDetailTemp.
    ''' DISTINCT collapses staged rows that are identical in every copied column. The two statements
    ''' are separate, so if the insert fails after the delete, JualDetail has no rows for the
    ''' invoice. NamaBrg and Satuan are not copied.
    ''' </summary>
    Sub INS_DETAIL()
        Try
            cmdJualDetail = New SqlCommand
            With cmdJualDetail
                .Connection = CONN.Open
                .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
                .CommandText = "DELETE FROM JualDetail WHERE NoFak=@NoFak"
                .ExecuteNonQuery()
                .CommandText = "INSERT INTO JualDetail(NoFak,Idx,TglFak,Jenis,KodeBrg,HPP,Harga,Discount,Qty,SubHPP,SubTotal,SubDiscount,UserID,Lokasi,BKP,Point_Enabled,Satuan2,Konversi) " _
                & "SELECT Distinct NoFak,Idx,TglFak,Jenis,KodeBrg,HPP,Harga,Discount,Qty,SubHPP,SubTotal,SubDiscount,UserID,Lokasi,BKP,Point_Enabled,Satuan2,Konversi FROM JualDetailTemp " _
                & "WHERE NoFak=@NoFak"
                .ExecuteNonQuery()
            End With
        Catch ex As Exception
            MsgBox("INS_DETAIL " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Removes every staged line of the current invoice; errors are only displayed.
    ''' </summary>
    Sub DELL_ALL_JualDetailTemp()
        cmdJualDetailTemp = New SqlCommand
        With cmdJualDetailTemp
            .Connection = CONN.Open
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .CommandText = "DELETE FROM JualDetailTemp WHERE NoFak=@NoFak"
            Try
                .ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End With


    End Sub

    ''' <summary>
    ''' When DGX_DEL is "Del_One", only the grid's current row is deleted, by its Idx; any other
    ''' value deletes all staged lines of the invoice. DGX_DEL is then reset to "Del_All", so
    ''' callers must set "Del_One" again before each single-row delete. In that mode a current row
    ''' must exist.
    ''' </summary>
    Sub DEL_JualDetailTemp()
        cmdJualDetailTemp = New SqlCommand
        With cmdJualDetailTemp
            .Connection = CONN.Open
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            If DGX_DEL = "Del_One" Then
                .Parameters.AddWithValue("@Idx", DGX("Idx", DGX.CurrentRow.Index).Value)
                .CommandText = "DELETE FROM JualDetailTemp WHERE NoFak=@NoFak AND Idx=@Idx"
            Else
                .CommandText = "DELETE FROM JualDetailTemp WHERE NoFak=@NoFak"
            End If
            ' No Try here, so a database error reaches the caller and DGX_DEL is not reset.
            .ExecuteNonQuery()
            DGX_DEL = "Del_All"
        End With
    End Sub


End Class
