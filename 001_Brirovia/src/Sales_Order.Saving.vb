' Handles line entry and saving for a sales-order form. Items typed into the entry boxes are
' priced and discounted, written as lines to JualDetailTemp, shown in DGX, and summed back into
' the total boxes. Entry moves through a chain of handlers: Qty_Entered, then Harga_Entered, then
' Disc_Entered and Disc_Entered_2. Depending on settings, each step either moves focus to the next
' box or runs the next step itself. Saving copies the temp lines for the invoice number in
' txtNoFak into JualDetailOrder and updates the JualHeadOrder row, while delete helpers clear temp
' or order lines. Several methods share form-level fields such as Reader, Adding, DGX_DEL and the
' totals, so the order of calls matters.
Imports System.Data.SqlClient
Partial Class Sales_Order
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Column indexes are positional, so the grid's source must supply at least 17 columns in this
    ''' order. INS_ONE_History and DEL_JualDetailTemp read the same positions: 1 is the Idx, 4 the
    ''' code, 5 the name, 7 the price, 8 the discount and 9 the quantity.
    ''' </summary>
    Sub FORMAT_DGX()
        With DGX
            .EditMode = DataGridViewEditMode.EditOnEnter
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .AllowUserToAddRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .ScrollBars = ScrollBars.Vertical
            .Columns(0).Visible = False
            With .Columns(1)
                .Width = 30
                .HeaderText = "No"
                .ReadOnly = True
            End With
            With .Columns(2)
                .HeaderText = "Tanggal"
                .Width = 60
                .ReadOnly = True
                .Visible = False
            End With
            .Columns(3).Visible = False
            With .Columns(4)
                .HeaderText = "Kode"
                .Width = 80
                .ReadOnly = True
            End With
            With .Columns(5)
                .HeaderText = "Nama Barang"
                .Width = 150
                .ReadOnly = True
            End With
            .Columns(6).Visible = False
            With .Columns(7)
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                ' Price stays editable in the grid only when Auto_Price is off, which matches
                ' Qty_Entered sending focus to txtHarga in that case.
                If My.Settings.Auto_Price = True Then .ReadOnly = True Else .ReadOnly = False
            End With
            With .Columns(8)
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                ' Discount follows the same rule, driven by Auto_Disc.
                If My.Settings.Auto_Disc = True Then .ReadOnly = True Else .ReadOnly = False
            End With
            With .Columns(9)
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Quantity shows one decimal place, so 2.5 displays as "2.5", while the money
                ' columns show whole units.
                .DefaultCellStyle.Format = "###,##0.0"
            End With
            With .Columns(10)
                .Width = 80
                .ReadOnly = True
            End With
            .Columns(11).Visible = False
            With .Columns(12)
                .Width = 110
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                .ReadOnly = True
            End With
            With .Columns(13)
                .HeaderText = "Sub Disc"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                .ReadOnly = True
            End With
            .Columns(14).Visible = False
            With .Columns(15)
                .Width = 50
                .ReadOnly = True
            End With
            .Columns(16).Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Recomputes the invoice totals from JualDetailTemp for txtNoFak and also sets the shared
    ''' fields TotalHPP, Total and Berat. Grand total is Subtotal minus SubDiscount: lines summing
    ''' to 100,000 with 5,000 of discount show 100,000, 5,000 and 95,000.
    ''' </summary>
    Sub SUM_DB()

        cmdSumJualDetailTemp = New SqlCommand
        cmdSumJualDetailTemp.Connection = CONN.Open
        cmdSumJualDetailTemp.Parameters.AddWithValue("@NoFak", txtNoFak.Text)
        ' The aggregate query returns a single row, so the While loop body runs once.
        cmdSumJualDetailTemp.CommandText = "SELECT SUM(SubHPP), SUM(Subtotal),SUM(SubDiscount) FROM JualDetailTemp WHERE NoFak=@NoFak"
        Reader = SQL_Safe.ExecuteReaderSafe(cmdSumJualDetailTemp)
        While Reader.Read
            txtTotalHPP.Text = Reader.GetValue(0)
            TotalHPP = Reader.GetValue(0)
            Total = Reader.GetValue(1)
            txtTotal.Text = Format(CDec(Reader.GetValue(1)), "###,##0")
            txtTotalDisc.Text = Format(CDec(Reader.GetValue(2)), "###,##0")
            txtGrandTotal.Text = Format(CDec(Reader.GetValue(1) - Reader.GetValue(2)), "###,##0")
        End While
        Reader.Close()

        ' The weight query reuses the same command and @NoFak parameter. Any failure there leaves
        ' Berat at 0 instead of stopping the total refresh.
        Try
            cmdSumJualDetailTemp.CommandText = "SELECT SUM(Berat) FROM Barang_Berat_Q WHERE NoFak=@NoFak"
            Reader = SQL_Safe.ExecuteReaderSafe(cmdSumJualDetailTemp)
            If Reader.Read Then Berat = Reader.GetValue(0) Else Berat = 0
        Catch ex As Exception
            Berat = 0
        Finally
            If Reader IsNot Nothing AndAlso Not Reader.IsClosed Then Reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sums, net of discount, only the lines whose Jenis differs from the Jasa setting. SUM_JASA
    ''' takes the lines where Jenis equals it.
    ''' </summary>
    Sub SUM_BRG()
        Dim cmdSumJualDetailTemp As New SqlCommand
        With cmdSumJualDetailTemp
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@Jasa", My.Settings.Jasa)
            .CommandText = "SELECT SUM(Subtotal),SUM(SubDiscount) FROM JualDetailTemp WHERE NoFak=@NoFak And Jenis<>@Jasa"
        End With

        Try
            Reader = SQL_Safe.ExecuteReaderSafe(cmdSumJualDetailTemp)
            While Reader.Read
                txtTotalBrg.Text = Format(CDec(Reader.GetValue(0) - Reader.GetValue(1)), "###,##0")
            End While
        Catch ex As Exception
            txtTotalBrg.Text = Format(0D, "###,##0")
        Finally
            If Reader IsNot Nothing AndAlso Not Reader.IsClosed Then Reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Works like SUM_BRG but covers only lines whose Jenis equals the Jasa setting, with the
    ''' result shown in txtTotalJasa.
    ''' </summary>
    Sub SUM_JASA()
        Dim cmdSumJualDetailTemp As New SqlCommand
        With cmdSumJualDetailTemp
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@Jasa", My.Settings.Jasa)
            .CommandText = "SELECT SUM(Subtotal),SUM(SubDiscount) FROM JualDetailTemp WHERE NoFak=@NoFak And Jenis=@Jasa"
        End With

        Try
            Reader = SQL_Safe.ExecuteReaderSafe(cmdSumJualDetailTemp)
            While Reader.Read
                txtTotalJasa.Text = Format(CDec(Reader.GetValue(0) - Reader.GetValue(1)), "###,##0")
            End While
        Catch ex As Exception
            txtTotalJasa.Text = Format(0D, "###,##0")
        Finally
            If Reader IsNot Nothing AndAlso Not Reader.IsClosed Then Reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Clears only the per-item entry boxes and returns focus to the item code, ready for the next
    ''' line. Unlike CLEAR_ALL_TEXT, the totals are kept.
    ''' </summary>
    Sub CLEAR_TEXT()
        txtKodeBarang.Text = ""
        txtNamaBarang.Text = ""
        txtHarga.Text = ""
        txtHPP.Text = ""
        txtQty.Text = ""
        txtSatuan.Text = ""
        txtDisc.Text = ""
        txtDisc2.Text = ""
        txtKodeBarang.Select()
    End Sub

    ''' <summary>
    ''' Loads the saved order lines for the invoice into dtJualDetailOrder and sets Status_Trx to
    ''' "OK" when any exist. With no rows, Status_Trx keeps whatever value it had before.
    ''' </summary>
    Sub CEK_DETAIL()
        ' Single quotes in the invoice number are doubled so the value stays inside the SQL string
        ' literal.
        strSQLJualDetailOrder = "Select * From JualDetailOrder Where NoFak='" & Replace(txtNoFak.Text, "'", "''") & "'"
        SELECT_JualDetailOrder()
        If dtJualDetailOrder.Rows.Count > 0 Then Status_Trx = "OK"
    End Sub

    ''' <summary>
    ''' Writes the header values from the form's boxes into the existing JualHeadOrder row for the
    ''' invoice. It updates that row and does not create one.
    ''' </summary>
    Sub UPDATE_HEAD()
        Dim cmdJualHead As New SqlCommand
        With cmdJualHead
            .CommandText = "Update JualHeadOrder Set TglOrder=@TglOrder,TglKirim=@TglKirim,Customer=@Customer, " &
                           "Total=@Total,Discount=@Discount, Bayar=@Bayar, Sisa=@Sisa, Jurnal_ID=@Jurnal_ID," &
                           "SalesType=@SalesType,Lunas=@Lunas,Terkirim=@Terkirim, Salesman=@Salesman WHERE NoFaktur=@NoFaktur"

            .Parameters.Clear()
            .Parameters.AddWithValue("@TglOrder", lblDate.Text)
            .Parameters.AddWithValue("@TglKirim", dtKirim.Value.Date)
            ' A blank customer code is stored as "000".
            If txtKode_C.Text = "" Then .Parameters.AddWithValue("@Customer", "000") Else .Parameters.AddWithValue("@Customer", txtKode_C.Text)
            ' These conversions run before the Try, so empty or non-numeric text in the total
            ' boxes raises outside the HandleError path.
            .Parameters.AddWithValue("@Total", Convert.ToDecimal(txtTotal.Text))
            .Parameters.AddWithValue("@Discount", Convert.ToDecimal(txtTotalDisc.Text))
            .Parameters.AddWithValue("@Bayar", Convert.ToDecimal(txtBayar.Text))
            .Parameters.AddWithValue("@Sisa", Convert.ToDecimal(txtSisa.Text))
            .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
            .Parameters.AddWithValue("@SalesType", "Faktur")
            ' Lunas comes from the Sisa field, not from txtSisa. Any positive remainder stores
            ' "0"; zero or a negative remainder stores "1".
            If Sisa > 0 Then
                .Parameters.AddWithValue("@Lunas", "0")
            Else
                .Parameters.AddWithValue("@Lunas", "1")
            End If
            .Parameters.AddWithValue("@Terkirim", "0")

            ' The salesman's SelectedValue is stored rather than the displayed text, and a blank
            ' combo stores "-".
            If cboSalesman.Text <> "" Then .Parameters.AddWithValue("@Salesman", "" & cboSalesman.SelectedValue & "") Else .Parameters.AddWithValue("@Salesman", "-")
            .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)

            Try
                SQL_Safe.ExecuteNonQuerySafe(cmdJualHead, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Copies the invoice's temp lines into JualDetailOrder, so it must run while those
    ''' JualDetailTemp rows still exist. DISTINCT collapses temp rows that are identical in every
    ''' copied column into a single order line.
    ''' </summary>
    Sub INS_DETAIL()
        cmdJualDetailOrder = New SqlCommand
        With cmdJualDetailOrder
            .CommandText = "INSERT INTO JualDetailOrder(NoFak,Idx,TglFak,Jenis,KodeBrg,HPP,Harga,Discount,Qty,SubHPP,SubTotal,SubDiscount,UserID,Lokasi,BKP) " &
                           "SELECT DISTINCT NoFak,Idx,TglFak,Jenis,KodeBrg,HPP,Harga,Discount,Qty,SubHPP,SubTotal,SubDiscount,UserID,Lokasi,BKP " &
                           "FROM JualDetailTemp WHERE NoFak=@NoFak"
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            Try
                SQL_Safe.ExecuteNonQuerySafe(cmdJualDetailOrder, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Removes the temp lines of every invoice, not only the one in txtNoFak.
    ''' </summary>
    Sub DELL_ALL_JualDetailTemp()
        cmdJualDetailTemp = New SqlCommand
        With cmdJualDetailTemp
            .CommandText = "DELETE FROM JualDetailTemp"
            Try
                SQL_Safe.ExecuteNonQuerySafe(cmdJualDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' DGX_DEL sets the scope of the delete. "Del_One" removes only the current grid row, matched
    ''' by the Idx in column 1; any other value removes all lines of the invoice.
    ''' </summary>
    Sub DEL_JualDetailTemp()
        cmdJualDetailTemp = New SqlCommand
        With cmdJualDetailTemp
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            If DGX_DEL = "Del_One" Then
                .Parameters.AddWithValue("@Idx", DGX(1, DGX.CurrentRow.Index).Value)
                .CommandText = "DELETE FROM JualDetailTemp WHERE NoFak=@NoFak AND Idx=@Idx"
            Else
                .CommandText = "DELETE FROM JualDetailTemp WHERE NoFak=@NoFak"
            End If
            Try
                SQL_Safe.ExecuteNonQuerySafe(cmdJualDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            ' The flag is reset after every call, so a later call deletes the whole invoice unless
            ' the caller sets "Del_One" again.
            DGX_DEL = "Del_All"
        End With
    End Sub

    ''' <summary>
    ''' Running this before INS_DETAIL for the same NoFak leaves the order table holding only the
    ''' current temp lines.
    ''' </summary>
    Sub DEL_JualDetailOrder()
        cmdJualDetailOrder = New SqlCommand
        With cmdJualDetailOrder
            .CommandText = "DELETE FROM JualDetailOrder WHERE NoFak=@NoFak"
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            Try
                SQL_Safe.ExecuteNonQuerySafe(cmdJualDetailOrder, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Clears the entry boxes and also the total, payment and debt boxes, without moving focus.
    ''' </summary>
    Sub CLEAR_ALL_TEXT()
        txtKodeBarang.Text = ""
        txtNamaBarang.Text = ""
        txtQty.Text = ""
        txtDisc.Text = ""
        txtDisc2.Text = ""
        txtSatuan.Text = ""
        txtHarga.Text = ""
        txtHPP.Text = ""
        txtTotal.Text = ""
        txtGrandTotal.Text = ""
        txtBayar.Text = ""
        txtTotalDisc.Text = ""
        txtSisa.Text = ""
        txtHutang.Text = ""
        txtTotalBrg.Text = ""
        txtTotalJasa.Text = ""
    End Sub

    ''' <summary>
    ''' CEK_HARGA runs only for the Standard price list when the wholesale unit box is non-zero.
    ''' After that, Auto_Price decides whether the price step runs at once or waits for the user in
    ''' txtHarga.
    ''' </summary>
    Sub Qty_Entered()
        If cboHarga.Text = "Standard" And txtSatuanGrosir.Text <> 0 Then CEK_HARGA()

        If My.Settings.Auto_Price = True Then
            Harga_Entered()
        Else
            txtHarga.Select()
        End If
    End Sub

    ''' <summary>
    ''' When chkDisc is checked, both discount steps run straight away and complete the line.
    ''' Otherwise focus waits in txtDisc for a manual discount.
    ''' </summary>
    Sub Harga_Entered()
        If My.Settings.Update_Harga = True Then Update_Harga()
        If chkDisc.CheckState = CheckState.Checked Then
            ' Reformats the price as a whole-number string, so 12500 becomes "12,500".
            txtHarga.Text = Format(CDec(txtHarga.Text), "###,##0")
            Disc_Entered()
            Disc_Entered_2()
        Else
            txtDisc.Select()
        End If
    End Sub

    ''' <summary>
    ''' The second discount is reset to 0 each time the first discount is entered.
    ''' </summary>
    Sub Disc_Entered()
        HITUNG()
        txtDisc2.Text = 0
        txtDisc2.Select()
    End Sub

    ''' <summary>
    ''' Final step of a line entry. After HITUNG2 and CEK_TEMP, Adding as it then stands chooses
    ''' between updating the existing temp line (True) and inserting a new one (False). The grid and
    ''' all totals are then refreshed from the database.
    ''' </summary>
    Sub Disc_Entered_2()
        HITUNG2()
        CEK_TEMP()
        If Adding = True Then
            UPDATE_DETAIL_TEMP()
        ElseIf Adding = False Then
            INSERT_DETAIL_TEMP()
        End If
        INS_DGX()
        SUM_DB()
        ' Goods and service subtotals are computed only when the Usaha_Jasa setting is on.
        If My.Settings.Usaha_Jasa = True Then
            SUM_BRG()
            SUM_JASA()
        End If
        ' Resets the entry boxes for the next line, puts the first discount back to 0, and enables
        ' payment once a line has been entered.
        CLEAR_TEXT()
        txtDisc.Text = 0
        BayarToolStripMenuItem.Enabled = True
        lblBayar.Enabled = True
    End Sub

    ''' <summary>
    ''' Copies Harga and SubTotal from JualDetailTemp_QI into the temp lines paired by NoFak and
    ''' Idx. Discount and SubDiscount are left as they are, and the on-screen totals change only
    ''' when SUM_DB runs again.
    ''' </summary>
    Sub JualDetailTemp_QI()
        Dim cmdJDTemp As New SqlCommand
        With cmdJDTemp
            .CommandText = "UPDATE JualDetailTemp " &
                           "SET  JualDetailTemp.Harga = JualDetailTemp_QI.Harga," &
                           "JualDetailTemp.SubTotal=JualDetailTemp_QI.SubTotal " &
                           "FROM JualDetailTemp_QI " &
                           "join JualDetailTemp on JualDetailTemp.NoFak = JualDetailTemp_QI.NoFak AND JualDetailTemp.Idx = JualDetailTemp_QI.Idx " &
                           "WHERE JualDetailTemp_QI.NoFak = @NoFak"
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            ' No Try wraps this call, so any exception reaches the caller. The same holds for the
            ' three price-copy methods that follow.
            SQL_Safe.ExecuteNonQuerySafe(cmdJDTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        End With
    End Sub

    ''' <summary>
    ''' Performs the same update as JualDetailTemp_QI, taking prices from JualDetailTemp_QGS.
    ''' </summary>
    Sub JualDetailTemp_QGS()
        Dim cmdJDTemp As New SqlCommand
        With cmdJDTemp
            ' This join pairs lines by NoFak and Idx, so each temp line of the invoice takes its
            ' own JualDetailTemp_QGS row.
            .CommandText = "UPDATE JualDetailTemp " &
                           "SET  JualDetailTemp.Harga = JualDetailTemp_QGS.Harga," &
                           "JualDetailTemp.SubTotal=JualDetailTemp_QGS.SubTotal " &
                           "FROM JualDetailTemp_QGS " &
                           "join JualDetailTemp on JualDetailTemp.NoFak = JualDetailTemp_QGS.NoFak AND JualDetailTemp.Idx = JualDetailTemp_QGS.Idx " &
                           "WHERE JualDetailTemp_QGS.NoFak = @NoFak"
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            SQL_Safe.ExecuteNonQuerySafe(cmdJDTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        End With
    End Sub

    ''' <summary>
    ''' Performs the same update, taking prices from JualDetailTemp_QG.
    ''' </summary>
    Sub JualDetailTemp_QG()
        Dim cmdJDTemp As New SqlCommand
        With cmdJDTemp
            ' This join also pairs lines by NoFak and Idx, as in JualDetailTemp_QGS.
            .CommandText = "UPDATE JualDetailTemp " &
                           "SET  JualDetailTemp.Harga = JualDetailTemp_QG.Harga," &
                           "JualDetailTemp.SubTotal=JualDetailTemp_QG.SubTotal " &
                           "FROM JualDetailTemp_QG " &
                           "join JualDetailTemp on JualDetailTemp.NoFak = JualDetailTemp_QG.NoFak AND JualDetailTemp.Idx = JualDetailTemp_QG.Idx " &
                           "WHERE JualDetailTemp_QG.NoFak = @NoFak"
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            SQL_Safe.ExecuteNonQuerySafe(cmdJDTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        End With
    End Sub

    ''' <summary>
    ''' Performs the same update, taking prices from JualDetailTemp_Q.
    ''' </summary>
    Sub JualDetailTemp_Q()
        Dim cmdJDTemp As New SqlCommand
        With cmdJDTemp
            ' This join also pairs lines by NoFak and Idx, as in JualDetailTemp_QGS.
            .CommandText = "UPDATE JualDetailTemp " &
                           "SET  JualDetailTemp.Harga = JualDetailTemp_Q.Harga," &
                           "JualDetailTemp.SubTotal=JualDetailTemp_Q.SubTotal " &
                           "FROM JualDetailTemp_Q " &
                           "join JualDetailTemp on JualDetailTemp.NoFak = JualDetailTemp_Q.NoFak AND JualDetailTemp.Idx = JualDetailTemp_Q.Idx " &
                           "WHERE JualDetailTemp_Q.NoFak = @NoFak"
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            SQL_Safe.ExecuteNonQuerySafe(cmdJDTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        End With
    End Sub

    ''' <summary>
    ''' When the price has changed, asks whether to save it back to the master price for the current
    ''' StatusHarga. Standard writes Barang.Harga, Grosir writes Harga_G, Grosir Special writes
    ''' Harga_GS, and CSP writes the CSP row for this item and customer. For example, HargaLama
    ''' 12,000 and txtHarga 12,500 bring up the prompt, while equal values skip it silently.
    ''' </summary>
    Sub Update_Harga()
        ' An empty price box leaves HargaBaru unchanged and skips the update.
        If txtHarga.Text = "" Then Exit Sub
        HargaBaru = CDbl(txtHarga.Text)
        If HargaLama <> HargaBaru Then
            Msg = MsgBox("Update Data Harga?", MsgBoxStyle.YesNo)
            If Msg = MsgBoxResult.Yes Then
                Dim cmdKartuStok As New SqlCommand
                With cmdKartuStok
                    .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
                    If StatusHarga = "Standard" Then
                        .CommandText = "UPDATE Barang SET Harga=" & HargaBaru & " WHERE Kode=@Kode"
                    ElseIf StatusHarga = "Grosir" Then
                        .CommandText = "UPDATE Barang SET Harga_G=" & HargaBaru & " WHERE Kode=@Kode"
                    ElseIf StatusHarga = "Grosir Special" Then
                        .CommandText = "UPDATE Barang SET Harga_GS=" & HargaBaru & " WHERE Kode=@Kode"
                    ElseIf StatusHarga = "CSP" Then
                        .Parameters.AddWithValue("@Customer", txtKode_C.Text)
                        .CommandText = "UPDATE CSP SET Harga=" & HargaBaru & " WHERE KodeBrg=@Kode And Customer=@Customer"
                    End If
                    Try
                        SQL_Safe.ExecuteNonQuerySafe(cmdKartuStok, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    Catch ex As Exception
                        HandleError(ex, "N/A (Handled by Global)", "", True)
                    End Try
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Logs the current grid row to History, reading the positions set up in FORMAT_DGX. The last
    ''' column is a key built by concatenation: NoFak "F01" and Idx 3 give "F013", followed by the
    ''' date and time text.
    ''' </summary>
    Sub INS_ONE_History()
        Dim cmdHistory As New SqlCommand
        With cmdHistory
            .CommandText = "Insert INTO History Values(@NoFak,@Idx,@TglFak,@Jam,@Customer,@KodeBrg,@NamaBrg,@Harga,@Discount,@Qty,@UserID,(@NoFak + CAST(@Idx AS nVarchar(12))+ CAST(@TglFak AS nVarChar(20))+ CAST(@Jam AS nVarchar(20))))"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@Idx", DGX(1, DGX.CurrentRow.Index).Value)
            .Parameters.AddWithValue("@TglFak", lblDate.Text)
            .Parameters.AddWithValue("@Jam", FormatDateTime(Now, DateFormat.LongTime))
            ' Stores the customer's name rather than the code.
            .Parameters.AddWithValue("@Customer", txtNama_C.Text)
            .Parameters.AddWithValue("@KodeBrg", DGX(4, DGX.CurrentRow.Index).Value)
            .Parameters.AddWithValue("@NamaBrg", DGX(5, DGX.CurrentRow.Index).Value)
            .Parameters.AddWithValue("@Harga", Convert.ToDecimal(DGX(7, DGX.CurrentRow.Index).Value))
            .Parameters.AddWithValue("@Discount", Convert.ToDecimal(DGX(8, DGX.CurrentRow.Index).Value))
            .Parameters.AddWithValue("@Qty", Convert.ToDecimal(DGX(9, DGX.CurrentRow.Index).Value))
            .Parameters.AddWithValue("@UserID", lblUserID.Text)
            Try
                SQL_Safe.ExecuteNonQuerySafe(cmdHistory, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                ' The upload call sits in the same Try as the insert, so it runs only when the
                ' insert did not raise.
                Uploader_INS("History", "NoFak", txtNoFak.Text, "Insert", "", "")
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

End Class
