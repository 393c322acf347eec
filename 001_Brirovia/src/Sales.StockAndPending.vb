' Handles the sales form's cancellation, stock-restore and pending-sale work against SQL Server.
' Cancel paths read the current invoice's lines from JualDetailTemp, copy them into History, build
' a plain-text summary for Telegram or for Verification.ReqText, and add the cancelled quantity
' back to Lokasi_Stock through Update_Stock. The pending path copies the temp lines into
' PendingDetail and a header into PendingHead, and the delete methods remove both by invoice
' number. Several writes are followed by Uploader_INS with the table, key column, key and action.
' Methods share form-level fields (Stock, Stock_New, Kode_Stock, Reader, cmdJualDetail), so each
' one sets them before use.
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Partial Public Class Sales
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Create History Data
    ''' </summary>
    Public Sub INS_MANY_History()
        ' With an empty grid nothing is copied to History and no message is sent.
        If Not DGX.RowCount > 0 Then Exit Sub
        Dim dt As New DataTable
        Dim cmd As New SqlCommand
        Dim sql As String
        Dim sublyrc As Double = 0
        ' The message starts with a header and grows one block per line in the loop below, then
        ' gets a total and cashier line.
        Dim docmsg As String = vbNewLine & "PEMBATALAN TRANSAKSI" & vbNewLine & "Tanggal : " & Me.lblDate.Text & " " & FormatDateTime(Now, DateFormat.LongTime) & " " & vbNewLine & "No Trx  : " & txtNoFak.Text & vbNewLine & ""

        Try
            ' Rows are read by column position below (r(0), r(1), r(4), r(5), r(7), r(8), r(9)),
            ' so a change in JualDetailTemp's column order would shift every value.
            sql = "Select * From JualDetailTemp Where NoFak=@NoFak Order By Idx"
            Using command As New SqlCommand(sql, CONN.Open)
                command.Parameters.AddWithValue("@NoFak", txtNoFak.Text)
                Using reader As SqlDataReader = SQL_Safe.ExecuteReaderSafe(command)
                    dt.Clear()
                    dt.Load(reader)
                End Using
            End Using
            ' Each line is inserted on its own, and an insert error is passed to HandleError
            ' without stopping the loop, so History can end up with only some of the lines.
            For Each r As DataRow In dt.Rows
                Application.DoEvents()
                With cmd
                    ' VALUES is positional, so History's column order must match. The last value
                    ' joins invoice, index, date and time into one string, e.g. NoFak "A1" with
                    ' Idx 3 gives "A13" followed by the date and time text.
                    .CommandText = "Insert INTO History Values(@NoFak,@Idx,@TglFak,@Jam,@Customer,@KodeBrg,@NamaBrg,@Harga,@Discount,@Qty,@UserID,(@NoFak + CAST(@Idx AS nVarchar(12))+ CAST(@TglFak AS nVarChar(20))+ CAST(@Jam AS nVarchar(20))))"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@NoFak", r(0))
                    .Parameters.AddWithValue("@Idx", r(1))
                    .Parameters.AddWithValue("@TglFak", Me.lblDate.Text)
                    ' The time is read again for each row, so lines of one cancellation can carry
                    ' times a second or more apart.
                    .Parameters.AddWithValue("@Jam", FormatDateTime(Now, DateFormat.LongTime))
                    .Parameters.AddWithValue("@Customer", txtNama_C.Text)
                    .Parameters.AddWithValue("@KodeBrg", r(4))
                    .Parameters.AddWithValue("@NamaBrg", r(5))
                    .Parameters.AddWithValue("@Harga", Convert.ToDecimal(r(7)))
                    .Parameters.AddWithValue("@Discount", Convert.ToDecimal(r(8)))
                    .Parameters.AddWithValue("@Qty", Convert.ToDecimal(r(9)))
                    .Parameters.AddWithValue("@UserID", lblUserID.Text)
                    Try
                        SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
                        ' Runs only when the insert above did not throw.
                        Uploader_INS("History", "NoFak", r(0), "Insert")
                    Catch ex As Exception
                        Fungsi.HandleError(ex)
                    End Try
                    Try
                        Dim brg As String = r(5)
                        ' Item names are cut to 23 characters for the message, e.g. a 30-character
                        ' name keeps characters 1–23 because Remove drops 30 − 23 = 7 from index
                        ' 23.
                        If Len(brg) > 23 Then
                            brg = brg.Remove(23, Len(brg) - 23)
                        End If
                        docmsg = docmsg & "Barang  : " & brg & vbNewLine & "Harga   : " & Format(r(7), "###,##0") & vbNewLine & "Qty     : " & Format(r(9), "###,##0") & vbNewLine & ""
                        sublyrc = sublyrc + (r(7) * r(9))
                    Catch ex As Exception
                        Fungsi.HandleError(ex)
                    End Try
                End With
            Next
            ' The total line uses the form's Subtotal value, not a sum of the rows in the loop.
            docmsg = docmsg & "Total   : " & Format(Subtotal, "###,##0") & vbNewLine & "Kasir   : " & lblUserID.Text & vbNewLine & ""
            ' Both settings must be on. The message then goes once to each registered chat, taking
            ' the id from the first column of dtTelegram_Registered.
            If My.Settings.Kirim_Pembatalan Then
                If My.Settings.Telegram_Report Then
                    For Each r As DataRow In dtTelegram_Registered.Rows
                        SEND_Telegram(r(0), docmsg, "Default", "", "")
                    Next
                End If
            End If
        Catch
            ' The bare Catch reports through Err.Description and covers the read, the loop and the
            ' Telegram sends together.
            MsgBox("Error INS_MANY_History" & vbNewLine & Err.Description, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the approval text for the selected grid line only and stores it in
    ''' Verification.ReqText; nothing is sent or changed in the database here.
    ''' </summary>
    Public Sub Req_One()
        If Not DGX.RowCount > 0 Then Exit Sub
        Try
            Dim namabrg As String = DGX.Item("NamaBrg", DGX.CurrentRow.Index).Value
            If Len(namabrg) > 23 Then
                namabrg = namabrg.Remove(23, Len(namabrg) - 23)
            End If
            Verification.ReqText = "PERMINTAAN PEMBATALAN" & vbNewLine & " " & Me.lblDate.Text & " " & FormatDateTime(Now, DateFormat.LongTime) & " " & vbNewLine & vbNewLine & " No Trx   : " & Me.txtNoFak.Text & vbNewLine & " Barang   : " & namabrg & vbNewLine & " Harga    : " & Format(DGX.Item("Harga", DGX.CurrentRow.Index).Value, "###,##0") & vbNewLine & " Qty      : " & Format(DGX.Item("Qty", DGX.CurrentRow.Index).Value, "###,##0") & vbNewLine & " Subtotal : " & Format(DGX.Item("SubTotal", DGX.CurrentRow.Index).Value, "###,##0") & vbNewLine & " Kasir    : " & User_Name & vbNewLine & ""
        Catch ex As Exception
            Fungsi.HandleError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the approval text for every line of the invoice, read from JualDetailTemp rather than
    ''' the grid.
    ''' </summary>
    Public Sub Req_Many()
        If Not DGX.RowCount > 0 Then Exit Sub
        Dim dt As New DataTable
        Dim docmsg As String = "PERMINTAAN PEMBATALAN" & vbNewLine & " " & Me.lblDate.Text & " " & FormatDateTime(Now, DateFormat.LongTime) & " " & vbNewLine & vbNewLine & " No Trx   : " & Me.txtNoFak.Text & vbNewLine & ""
        Dim sql As String
        sql = "Select * From JualDetailTemp Where NoFak=@NoFak Order By Idx"
        ' A read failure is logged and the method goes on, so an empty table yields a text with
        ' only the header, total and cashier.
        Try
            Using command As New SqlCommand(sql, CONN.Open)
                command.Parameters.AddWithValue("@NoFak", txtNoFak.Text)
                Using reader As SqlDataReader = SQL_Safe.ExecuteReaderSafe(command)
                    dt.Clear()
                    dt.Load(reader)
                End Using
            End Using
        Catch ex As Exception
            Fungsi.HandleError(ex)
        End Try
        For Each r As DataRow In dt.Rows
            Dim brg As String = r(5)
            If Len(brg) > 23 Then
                brg = brg.Remove(23, Len(brg) - 23)
            End If
            ' The per-line subtotal comes from r(12), while price and quantity come from r(7) and
            ' r(9).
            docmsg = docmsg & " Barang   : " & brg & vbNewLine & " Harga    : " & Format(r(7), "###,##0") & vbNewLine & " Qty      : " & Format(r(9), "###,##0") & vbNewLine & " Subtotal : " & Format(r(12), "###,##0") & vbNewLine & ""
        Next
        ' The total is copied as the text shown in txtGrandTotal, not recomputed from the rows.
        docmsg = docmsg & vbNewLine & " TOTAL    : " & txtGrandTotal.Text & vbNewLine & " Kasir    : " & User_Name & vbNewLine & vbNewLine & ""
        Verification.ReqText = docmsg
    End Sub

    ''' <summary>
    ''' Restores stock for the selected grid line at the chosen location: new stock is current stock
    ''' plus the line's quantity, e.g. 10 in stock and Qty 3 gives 13.
    ''' </summary>
    Public Sub Update_One()
        Kode_Stock = DGX.Item("KodeBrg", DGX.CurrentRow.Index).Value
        Dim cmdTemp_Stock As New SqlCommand
        With cmdTemp_Stock
            .CommandText = "SELECT Stock FROM Lokasi_Stock WHERE Kode=@Kode AND Lokasi=@Lokasi"
            .Parameters.AddWithValue("@Kode", Kode_Stock)
            .Parameters.AddWithValue("@Lokasi", cboLocation.Text)
            ' Reset to 0 so a missing Lokasi_Stock row gives new stock equal to the line's
            ' quantity rather than a value from an earlier call.
            Stock = 0
            Try
                Reader = SQL_Safe.ExecuteReaderSafe(cmdTemp_Stock)
                ' If several rows match, the last one read wins.
                While Reader.Read
                    Stock = Reader("Stock")
                End While
            Catch ex As Exception
                ' If the read fails the method returns with stock unchanged.
                Exit Sub
            End Try
        End With
        Stock_New = Stock + DGX.Item("Qty", DGX.CurrentRow.Index).Value
        Update_Stock(Kode_Stock, Me.cboLocation.Text, Stock_New)
    End Sub
    ''' <summary>
    ''' Does the same restore as Update_One for every line of the invoice, reading JualDetailTemp
    ''' instead of the grid.
    ''' </summary>
    Public Sub Update_Many()
        Dim dt As New DataTable
        Dim cmdTemp_Stock As New SqlCommand
        Try
            Dim sql As String
            sql = "Select * From JualDetailTemp Where NoFak=@NoFak Order By Idx"
            Using command As New SqlCommand(sql, CONN.Open)
                command.Parameters.AddWithValue("@NoFak", txtNoFak.Text)
                Using reader As SqlDataReader = SQL_Safe.ExecuteReaderSafe(command)
                    dt.Clear()
                    dt.Load(reader)
                End Using
            End Using
            For Each r As DataRow In dt.Rows
                Application.DoEvents()
                Kode_Stock = r(4)
                Dim cmdSelectStock As New SqlClient.SqlCommand
                With cmdSelectStock
                    .CommandText = "SELECT Stock FROM Lokasi_Stock WHERE Kode=@Kode AND Lokasi=@Lokasi"
                    .Parameters.AddWithValue("@Kode", Kode_Stock)
                    .Parameters.AddWithValue("@Lokasi", Me.cboLocation.Text)

                    Stock = 0
                    Try
                        Reader = SQL_Safe.ExecuteReaderSafe(cmdSelectStock)
                        If Reader IsNot Nothing Then
                            While Reader.Read
                                Stock = Reader("Stock")
                            End While
                        End If
                    Catch ex As Exception
                        ' A failed stock read ends the whole method, so lines after it keep their
                        ' stock while earlier lines were already updated.
                        Exit Sub
                    End Try
                End With
                ' Adds back the line's quantity from column r(9).
                Stock_New = Stock + r(9)
                Update_Stock(Kode_Stock, Me.cboLocation.Text, Stock_New)
            Next
        Catch
            MsgBox("Error Update_Many" & vbNewLine & Err.Description, MsgBoxStyle.Critical)
        End Try

    End Sub
    ''' <summary>
    ''' Adjusts stock after the selected line's quantity was edited, using Stock_Changed set outside
    ''' this method.
    ''' </summary>
    Public Sub Update_Edited()
        Kode_Stock = DGX.Item("KodeBrg", DGX.CurrentRow.Index).Value
        Dim cmdTemp_Stock As New SqlCommand
        With cmdTemp_Stock
            .CommandText = "SELECT Stock FROM Lokasi_Stock WHERE Kode=@Kode AND Lokasi=@Lokasi"
            .Parameters.AddWithValue("@Kode", Kode_Stock)
            .Parameters.AddWithValue("@Lokasi", Me.cboLocation.Text)
            Stock = 0
            Try
                Reader = SQL_Safe.ExecuteReaderSafe(cmdTemp_Stock)
                While Reader.Read
                    Stock = Reader("Stock")
                End While
            Catch ex As Exception
                Exit Sub
            End Try
        End With
        ' Current stock plus Stock_Changed minus the grid's new quantity, e.g. stock 10,
        ' Stock_Changed 5, new Qty 2 gives 13.
        Stock_New = (Stock + Stock_Changed) - DGX.Item("Qty", DGX.CurrentRow.Index).Value
        Update_Stock(Kode_Stock, Me.cboLocation.Text, Stock_New)
    End Sub

    ''' <summary>
    ''' Reuses the shared cmdJualDetail field, replacing it with a new command on each call.
    ''' PendingHead is keyed by NoFaktur, while PendingDetail uses NoFak.
    ''' </summary>
    Public Sub DEL_PendingHead()
        cmdJualDetail = New SqlClient.SqlCommand
        With cmdJualDetail
            .CommandText = "DELETE FROM PendingHead WHERE NoFaktur=@NoFaktur"
            .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)
            Try
                SQL_Safe.ExecuteNonQuerySafe(cmdJualDetail, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
                Uploader_INS("PendingHead", "NoFaktur", txtNoFak.Text, "Delete")
            Catch ex As Exception
                Fungsi.HandleError(ex)
            End Try
        End With
    End Sub
    Public Sub DEL_PendingDetail()
        cmdJualDetail = New SqlClient.SqlCommand
        With cmdJualDetail
            .CommandText = "DELETE FROM PendingDetail WHERE NoFak=@NoFak"
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            Try
                SQL_Safe.ExecuteNonQuerySafe(cmdJualDetail, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
                Uploader_INS("PendingDetail", "NoFak", txtNoFak.Text, "Delete")
            Catch ex As Exception
                Fungsi.HandleError(ex)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Writes the pending header from the form's text boxes with nothing paid yet: Bayar 0, Sisa
    ''' set to the grand total, Lunas "0" and Sisa_Faktur set to txtTotal.
    ''' </summary>
    Public Sub INS_PendingHead()
        Dim cmdPendingHead_INS As New SqlCommand
        With cmdPendingHead_INS
            Try
                ' VALUES is positional, so PendingHead's column order must match this list.
                .CommandText = "Insert INTO PendingHead Values (@NoFaktur,@TglFaktur,@JTempo,@Customer, @Total,@Discount, @Bayar, @Sisa, @Jurnal_ID,@SalesType,@Lunas,@Sisa_Faktur,@Salesman)"
                .Parameters.Clear()
                .Parameters.AddWithValue("@NoFaktur", Me.txtNoFak.Text)
                .Parameters.AddWithValue("@TglFaktur", Me.lblDate.Text)
                .Parameters.AddWithValue("@JTempo", Me.lblDate.Text)
                ' A blank customer code is stored as "000".
                If txtKode_C.Text = "" Then
                    .Parameters.AddWithValue("@Customer", "000")
                Else
                    .Parameters.AddWithValue("@Customer", txtKode_C.Text)
                End If
                ' Convert.ToDecimal throws on empty or non-numeric text; the Catch then logs it
                ' and no header row is written.
                .Parameters.AddWithValue("@Total", Convert.ToDecimal(txtTotal.Text))
                .Parameters.AddWithValue("@Discount", Convert.ToDecimal(txtTotalDisc.Text))
                .Parameters.AddWithValue("@Bayar", Convert.ToDecimal(0))
                .Parameters.AddWithValue("@Sisa", Convert.ToDecimal(txtGrandTotal.Text))
                .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
                .Parameters.AddWithValue("@SalesType", "POS")
                .Parameters.AddWithValue("@Lunas", "0")
                .Parameters.AddWithValue("@Sisa_Faktur", Convert.ToDecimal(txtTotal.Text))
                .Parameters.AddWithValue("@Salesman", cboSalesman.Text)
                ' Unlike the other writes here, no Uploader_INS call follows this insert.
                SQL_Safe.ExecuteNonQuerySafe(cmdPendingHead_INS, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                Fungsi.HandleError(ex)
            End Try
        End With
    End Sub

    Public Sub INS_PendingDetail()
        Dim cmdPendingDetail_INS As New SqlCommand
        With cmdPendingDetail_INS
            Try
                ' Copies every temp line of the invoice server-side in one statement, so it must
                ' run while the lines are still in JualDetailTemp.
                .CommandText = "INSERT INTO PendingDetail(NoFak,Idx,TglFak,Jenis,KodeBrg,HPP,Harga,Discount,Qty,SubHPP,SubTotal,SubDiscount,UserID,Lokasi,BKP,Satuan2,Konversi) SELECT NoFak,Idx,TglFak,Jenis,KodeBrg,HPP,Harga,Discount,Qty,SubHPP,SubTotal,SubDiscount,UserID,Lokasi,BKP,Satuan2,Konversi FROM JualDetailTemp WHERE NoFak=@NoFak"
                .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
                SQL_Safe.ExecuteNonQuerySafe(cmdPendingDetail_INS, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)

                Uploader_INS("PendingDetail", "NoFak", txtNoFak.Text, "Insert")
            Catch ex As Exception
                Fungsi.HandleError(ex)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Inserts a JualHead row holding only the invoice number, so the table's other columns must
    ''' accept nulls or have defaults.
    ''' </summary>
    Public Sub INS_HEAD_OnPending()
        Dim cmdINS_ONPENDING As New SqlCommand
        With cmdINS_ONPENDING
            Try
                .CommandText = "INSERT INTO JualHead (NoFaktur) VALUES(@NoFaktur)"
                .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)
                SQL_Safe.ExecuteNonQuerySafe(cmdINS_ONPENDING, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)

            Catch ex As Exception
                Fungsi.HandleError(ex)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Resets the form for a new sale: the temp lines are deleted first so INS_DGX reloads an empty
    ''' grid, then the text boxes are cleared and the initial load runs.
    ''' </summary>
    Public Sub BARU()
        DEL_JualDetailTemp()
        INS_DGX()
        CLEAR_ALL_TEXT()
        FIRST_LOAD()
    End Sub
    Private Sub SHOW_PPOB()

        ' Shrinks the sales panel by the side panel's width plus 10 and moves it right by the same
        ' amount, e.g. width 1000 with a 300-wide side panel gives width 690 at x = 310.
        grpSales.Size = New System.Drawing.Size(Me.grpSales.Width - Me.grpMoPul.Width - 10, Me.grpSales.Height)
        grpSales.Location = New System.Drawing.Point(Me.grpMoPul.Width + 10, Me.grpSales.Location.Y)
        Me.txtNama_C.Width = Me.GrpMember.Width - 600
        Me.grpMoPul.Visible = True
        Me.grpMoPul.BringToFront()
        Mopul_Load()
    End Sub
    Public Sub AFTER_SHOW_MEMBER()
        ' Asks only when lines exist and the price type differs from OldTipeHarga. And is not
        ' short-circuiting, so both conditions are always evaluated.
        If DGX.RowCount > 0 And cboHarga.Text <> OldTipeHarga Then
            GlobalVariable.Msg = MsgBox("Status Harga berubah. Ubah data yang sudah terinput?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If GlobalVariable.Msg = MsgBoxResult.Yes Then
                ' Each price type has its own re-query of the temp lines, and any other value
                ' falls through to JualDetailTemp_Q.
                If cboHarga.Text = "Grosir" Then
                    JualDetailTemp_QG()
                ElseIf cboHarga.Text = "Grosir Special" Then
                    JualDetailTemp_QGS()
                ElseIf cboHarga.Text = "Grosir DO" Then
                    JualDetailTemp_QDO()
                ElseIf cboHarga.Text = "Internal" Then
                    JualDetailTemp_QI()
                Else
                    JualDetailTemp_Q()
                End If
                ' After re-pricing, the grid is reloaded and the totals are recomputed, with
                ' service and point sums only when those settings are on.
                INS_DGX()
                SUM_DB()
                If My.Settings.Usaha_Jasa Then
                    SUM_BRG()
                    SUM_JASA()
                End If
                If My.Settings.Point_Enabled Then
                    SUM_Non_Pointed()
                End If
            End If
        End If
        txtKodeBarang.Focus()
    End Sub

    Public Sub Qty_Changed()
        ' Only quantities coming from the "F3" source are written back, to the row offset by
        ' PromoIdx, e.g. current row 4 with PromoIdx 1 updates row 5.
        If Qty_Source = "F3" Then
            DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value = Qty
        End If
    End Sub

    Public Sub Authorized_Cancel()
        If Not DGX.RowCount > 0 Then Exit Sub
        GlobalVariable.Msg = MsgBox("Hapus " & DGX.Item("NamaBrg", DGX.CurrentRow.Index).Value & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Konfirmasi")
        If GlobalVariable.Msg = MsgBoxResult.Yes Then
            ' The mode flag is set before the calls below.
            DGX_DEL = "Del_One"
            ' History and stock run before the delete because they read the line that is about to
            ' be removed. Update_One reads the current grid row, so it must also run before
            ' INS_DGX reloads the grid.
            INS_ONE_History()
            Update_One()
            DEL_JualDetailTemp()
            SUM_DB()
            INS_DGX()
            SUM_NonBKP()
            If My.Settings.Point_Enabled Then
                SUM_Non_Pointed()
            End If
            ' After a delete, focus goes back to item entry, or to the opened location list when
            ' multi-location is on.
            If My.Settings.MultiLocation = False Then
                Me.txtKodeBarang.Select()
            Else
                Me.cboLocation.Select()
                Me.cboLocation.DroppedDown = True
            End If
        End If
    End Sub

    Public Sub Refresh_Customer_List()
        Dim sql As String
        Dim dt As New DataTable
        If My.Settings.Show_CustList_Sales Then
            ' Lists only customers with a positive balance, excludes one name fixed in the query,
            ' and sorts by largest balance first.
            sql = "Select Nama,Saldo From Customer_Detail Where Saldo>0 AND Nama<>'SINAR' Order By Saldo Desc"
            Application.DoEvents()
            Try
                Using command As New SqlCommand(sql, CONN.Open)
                    Using reader As SqlDataReader = SQL_Safe.ExecuteReaderSafe(command)
                        dt.Clear()
                        dt.Load(reader)
                    End Using
                End Using
                ' The view sorts by Saldo descending again on the client, matching the query's
                ' order.
                Dim dv As New DataView(dt, "", "Saldo Desc", DataViewRowState.CurrentRows)
                With DGX_Customer
                    .DataSource = dv
                    .EditMode = DataGridViewEditMode.EditProgrammatically
                    .AlternatingRowsDefaultCellStyle.BackColor = BackColor
                    .AllowUserToAddRows = False
                    .AlternatingRowsDefaultCellStyle.BackColor = BackColor
                    .Columns("Nama").Width = 150
                    With .Columns("Saldo")
                        .Width = 70
                        .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        ' Balances are shown with thousands separators and up to two decimals.
                        .DefaultCellStyle.Format = "###,###.##"
                    End With
                End With
            Catch ex As Exception
                Fungsi.HandleError(ex)
            End Try
        End If
    End Sub
End Class
