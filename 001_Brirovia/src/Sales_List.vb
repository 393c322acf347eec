Imports System.Data.SqlClient

''' <summary>
''' Lists sales invoice headers for a date range and acts on the selected row. Enter or double-click
''' reopens the invoice in the Sales form. Delete removes the invoice after it has been logged to
''' History and its quantities returned to stock. Users who are not editing must first pass
''' Verification. Most methods read the current grid row, so the row must stay selected until a
''' delete sequence finishes.
''' </summary>
Public Class Sales_List
    'VARIABLES START
    Public Sales_List_State As String
    Public Sales_List_User As String
    ''' <summary>
    ''' Update_Many uses this as scratch space and overwrites it for each detail line, as it does
    ''' the next two fields.
    ''' </summary>
    Dim Stock As Double
    Dim Stock_New As Double
    Dim Kode_Stock As String
    Dim Stock_Changed As Double
    ''' <summary>
    ''' Public so other code can set it. DGX_KeyDown reads it only when Editing is False: False asks
    ''' for verification, True deletes through Authorized_Cancel.
    ''' </summary>
    Public Authorizhed As Boolean = False
    'VARIABLES END
    'Functions&Sub Routine START
    Public Sub SELECT_JualHead()
        Try
            DTCreate(strSQLJualHead, dtJualHead)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' EditProgrammatically stops users from typing into cells, so the grid only selects rows.
    ''' Alternating rows take the form colour chosen in Sales_List_Load.
    ''' </summary>
    Public Sub DGX_JualHead()
        With DGX
            .DataSource = dtJualHead
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
        End With
    End Sub
    ''' <summary>
    ''' Deletes the header whose NoFaktur is in column 0 of the current row. Uploader_INS sits after
    ''' the Try, so it runs even when HandleError caught a failed delete.
    ''' </summary>
    Sub DEL_JualHead()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "DELETE FROM JualHead WHERE NoFaktur=@NoFaktur"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFaktur", DGX.Item(0, DGX.CurrentRow.Index).Value)
        End With
        Try
            ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        Uploader_INS("JualHead", "NoFaktur", DGX.Item(0, DGX.CurrentRow.Index).Value, "Delete", "", "")
    End Sub
    Sub DEL_JualDetail()
        Try
            Dim cmd As New SqlCommand
            With cmd
                .Parameters.AddWithValue("@NoFak", DGX.Item(0, DGX.CurrentRow.Index).Value)
                .CommandText = "DELETE FROM JualDetail WHERE NoFak=@NoFak"
                ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "DELETE FROM Sales_Ongkos_Kerja WHERE NoTrx=@NoFak"
                ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        Uploader_INS("JualDetail", "NoFak", DGX.Item(0, DGX.CurrentRow.Index).Value, "Delete", "", "")

    End Sub
    ''' <summary>
    ''' Removes CardDetail rows for the invoice and logs the delete through Uploader_INS, in the
    ''' same pattern as DEL_JualHead.
    ''' </summary>
    Sub DEL_Card()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "DELETE FROM CardDetail WHERE NoFaktur=@NoFaktur"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFaktur", DGX.Item(0, DGX.CurrentRow.Index).Value)
        End With
        Try
            ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        Uploader_INS("CardDetail", "NoFaktur", DGX.Item(0, DGX.CurrentRow.Index).Value, "Delete", "", "")
    End Sub
    ''' <summary>
    ''' Copies the selected header into the Sales form and sets Jenis_Sales to "Edit". Amounts pass
    ''' through CDec and "###,##0", so 1234567.8 shows as "1,234,568" under a culture with a comma
    ''' group separator.
    ''' </summary>
    Sub DGX_to_TEXT()
        With Sales
            .Jenis_Sales = "Edit"
            .txtNoFak.Text = DGX.Item("NoFaktur", DGX.CurrentRow.Index).Value
            .lblDate.Text = DGX.Item("TglFaktur", DGX.CurrentRow.Index).Value
            .txtKode_C.Text = DGX.Item("Customer", DGX.CurrentRow.Index).Value
            .txtTotal.Text = Format(CDec(DGX.Item("Total", DGX.CurrentRow.Index).Value), "###,##0")
            .txtTotalDisc.Text = Format(CDec(DGX.Item("Discount", DGX.CurrentRow.Index).Value), "###,##0")
            .txtBayar.Text = Format(CDec(DGX.Item("Bayar", DGX.CurrentRow.Index).Value), "###,##0")
            .txtSisa.Text = Format(CDec(DGX.Item("Sisa", DGX.CurrentRow.Index).Value), "###,##0")
            .txtJurnal_ID.Text = DGX.Item("Jurnal_ID", DGX.CurrentRow.Index).Value
            .cboSalesman.Text = DGX.Item("Salesman", DGX.CurrentRow.Index).Value
            ' The doctor code exists only in Apotek mode, and CEK_Dokter runs right after it is
            ' filled.
            If My.Settings.Apotek = True Then
                .txtKodeDokter.Text = DGX.Item("Dokter", DGX.CurrentRow.Index).Value
                .CEK_Dokter()
            End If
            ' Net amount kept for point recalculation: Total 100000 − Discount 5000 − Disc_Akhir
            ' 2000 − Charge 1000 = 92000. Late binding does the arithmetic on the cell values.
            OldPoint_Added = DGX.Item("Total", DGX.CurrentRow.Index).Value - DGX.Item("Discount", DGX.CurrentRow.Index).Value - DGX.Item("Disc_Akhir", DGX.CurrentRow.Index).Value - DGX.Item("Charge", DGX.CurrentRow.Index).Value
        End With
    End Sub
    ''' <summary>
    ''' Clears the temp staging rows for this invoice. Detail_to_DetailTemp runs next, and without
    ''' this clear it would add to leftover rows. Any exception is caught and discarded, so the
    ''' caller continues.
    ''' </summary>
    Public Sub DEL_JualDetailTemp()
        cmdJualDetailTemp = New SqlCommand
        With cmdJualDetailTemp
            Try
                .Parameters.AddWithValue("@NoFak", DGX.Item(0, DGX.CurrentRow.Index).Value)
                .CommandText = "DELETE FROM JualDetailTemp WHERE NoFak=@NoFak"
                ExecuteNonQuerySafe(cmdJualDetailTemp, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "DELETE FROM  Sales_Ongkos_Kerja_Temp WHERE NoTrx=@NoFak"
                ExecuteNonQuerySafe(cmdJualDetailTemp, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception

            End Try
        End With
    End Sub
    ''' <summary>
    ''' Stages the invoice's lines in the temp tables that the Sales form edits. The source is
    ''' Jual_Detail, whose Nama column fills NamaBrg. DISTINCT drops identical duplicate rows.
    ''' </summary>
    Public Sub Detail_to_DetailTemp()
        Try
            cmdJualDetailTemp = New SqlCommand
            With cmdJualDetailTemp
                .Parameters.AddWithValue("@NoFak", DGX.Item(0, DGX.CurrentRow.Index).Value)
                .CommandText = "INSERT INTO JualDetailTemp(NoFak,Idx,TglFak,Jenis,KodeBrg,NamaBrg,HPP,Harga,Discount,Qty,Satuan,SubHPP,SubTotal,SubDiscount,UserID,Lokasi,BKP,Point_Enabled,Satuan2,Konversi) SELECT DISTINCT NoFak,Idx,TglFak,Jenis,KodeBrg,Nama,HPP,Harga,Discount,Qty,Satuan,SubHPP,SubTotal,SubDiscount,UserID,Lokasi,BKP,Point_Enabled,Satuan2,Konversi FROM Jual_Detail WHERE NoFak=@NoFak"
                ExecuteNonQuerySafe(cmdJualDetailTemp, Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                ' SELECT * with no column list works only while Sales_Ongkos_Kerja_Temp has the
                ' same columns, in the same order, as Sales_Ongkos_Kerja.
                .CommandText = "INSERT INTO Sales_Ongkos_Kerja_Temp  SELECT * FROM Sales_Ongkos_Kerja WHERE NoTrx=@NoFak"
                ExecuteNonQuerySafe(cmdJualDetailTemp, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Every named column here must exist in dtJualHead, or the indexer throws. Disc_Akhir and
    ''' Charge move to display positions 7 and 8, so they sit next to the other amounts.
    ''' </summary>
    Sub FORMAT_DGX()
        With DGX
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .Columns("NoFaktur").Width = 85
            .Columns("TglFaktur").Width = 70
            .Columns("JTempo").Width = 70
            .Columns("Customer").Visible = False
            .Columns("Nama").Width = 150
            .Columns("Nama").HeaderText = "Nama Customer"
            With .Columns("Total")
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Discount")
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Disc_Akhir")
                .DisplayIndex = 7
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Charge")
                .DisplayIndex = 8
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Bayar")
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Sisa")
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            ' Columns 9 to 15 are hidden by position, so the result depends on the column order of
            ' Jual_Head. Index 9 is also the value the journal deletes use as No_Trx.
            .Columns(9).Visible = False
            .Columns(10).Visible = False
            .Columns(11).Visible = False
            .Columns(12).Visible = False
            .Columns(13).Visible = False
            .Columns(14).Visible = False
            .Columns(15).Visible = False
            ' The Dokter column must exist in both modes, because the Else branch also looks it up
            ' by name.
            If My.Settings.Apotek = True Then
                With .Columns("Dokter")
                    .Visible = True
                    .Width = 80
                End With
            Else
                .Columns("Dokter").Visible = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' Deletes the journal header whose No_Trx equals column 9 of the current row. The command
    ''' replaces whatever cmdJurnal_Head held before.
    ''' </summary>
    Sub DELETE_HEAD_JURNAL()
        cmdJurnal_Head = New SqlCommand
        With cmdJurnal_Head
            .CommandText = "Delete From Jurnal_Head Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", DGX.Item(9, DGX.CurrentRow.Index).Value)

            Try
                ExecuteNonQuerySafe(cmdJurnal_Head, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Same as DELETE_HEAD_JURNAL, but for Jurnal_Detail, keyed by the same column 9 value.
    ''' </summary>
    Sub DELETE_DETAIL_JURNAL()
        cmdJurnal_Detail = New SqlCommand
        With cmdJurnal_Detail
            .CommandText = "Delete From Jurnal_Detail Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", DGX.Item(9, DGX.CurrentRow.Index).Value)

            Try
                ExecuteNonQuerySafe(cmdJurnal_Detail, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Opening an invoice for edit works only when the list was opened "From Sales". Otherwise it
    ''' shows a message and changes nothing.
    ''' </summary>
    Sub GET_CODE()
        If Sales_List_State = "From Sales" Then
            ' When CekLock returns True for the invoice date, the method exits before any temp
            ' table or form is touched.
            If CekLock(DGX.Item("TglFaktur", DGX.CurrentRow.Index).Value) = True Then
                Exit Sub
            Else
                ' The order matters. Temp rows are cleared, header fields are copied, and then the
                ' detail is staged, so the Sales form sees only this invoice's lines.
                DEL_JualDetailTemp()
                Call DGX_to_TEXT()
                Detail_to_DetailTemp()
                With Sales
                    .Show()
                    .CEK_Customer()
                    ' Removes this invoice's unpaid amount from the customer balance. For example,
                    ' Saldo_Piutang 500000 with Sisa 150000 gives 350000.
                    Dim Sisa As Double = CDbl(DGX.Item("Sisa", DGX.CurrentRow.Index).Value)
                    Sales.Saldo_Piutang = Sales.Saldo_Piutang - Sisa
                    .INS_DGX()
                    .SUM_DB()
                    ' The goods and service subtotals are computed only for service businesses,
                    ' and the non-point subtotal only when points are enabled.
                    If My.Settings.Usaha_Jasa = True Then
                        .SUM_BRG()
                        .SUM_JASA()
                    End If
                    .SUM_NonBKP()
                    If My.Settings.Point_Enabled = True Then
                        .SUM_Non_Pointed()
                    End If
                    .BayarToolStripMenuItem.Enabled = True
                    .mnuTukarPoint.Enabled = True
                End With
                ' This list closes before the Sales controls are adjusted. Sales is still
                ' reachable because it is referenced by its form name.
                Me.Close()
                ' When Editing is False, the reopened invoice is locked: the grid changes only
                ' through code, item entry and customer controls are disabled, and EditMode is
                ' set. When Editing is True, grid cells become editable on entry.
                If Editing = False Then
                    With Sales
                        .DGX.EditMode = DataGridViewEditMode.EditProgrammatically
                        .txtKode_C.Enabled = False
                        .btnPoint.Enabled = False
                        .StripSalesList.Enabled = False
                        .btnPending.Enabled = False
                        .txtKodeBarang.Enabled = False
                        .txtNamaBarang.Enabled = False
                        .btnCariBarang.Enabled = False
                        .txtQty.Enabled = False
                        .txtHarga.Enabled = False
                        .txtDisc.Enabled = False
                        .txtDisc2.Enabled = False
                        .EditMode = True
                    End With
                Else
                    With Sales
                        .DGX.EditMode = DataGridViewEditMode.EditOnEnter
                    End With
                End If
            End If
        Else
            MsgBox("Untuk melakukan perubahan terhadap transaksi ini, bukalah transaksi Penjualan, kemudian Klik 'Browse Transaksi'", MsgBoxStyle.Information)
        End If
    End Sub
    ''' <summary>
    ''' Sums Subtotal minus SubDiscount over this invoice's JualDetail lines whose Point_Enabled is
    ''' false. For example, 80000 − 5000 gives Non_Point 75000. Any exception while reading or
    ''' subtracting leaves Non_Point at 0.
    ''' </summary>
    Sub SUM_Non_Pointed()
        Dim cmd As New SqlCommand
        With cmd
            .Parameters.AddWithValue("@NoFak", DGX.Item("NoFaktur", DGX.CurrentRow.Index).Value)
            .Parameters.AddWithValue("@Point_Enabled", False)
            .CommandText = "SELECT SUM(Subtotal),SUM(SubDiscount) FROM JualDetail WHERE NoFak=@NoFak And Point_Enabled=@Point_Enabled"
        End With

        Try
            Reader = ExecuteReaderSafe(cmd)
            If Reader.Read Then
                Non_Point = Reader.GetValue(0) - Reader.GetValue(1)
            Else
                Non_Point = 0
            End If
        Catch ex As Exception
            Non_Point = 0
        End Try
    End Sub
    ''' <summary>
    ''' Loads every Jual_Detail column for the current invoice, ordered by Idx. Callers read rows by
    ''' position: 0 NoFak, 1 Idx, 3 item code, 4 name, 6 price, 7 discount, 8 qty, 15 location. The
    ''' Using block disposes the reader after Load.
    ''' </summary>
    Private Sub FILL_JualDetail(ByVal dtItem As DataTable)
        Dim cmdItem As New SqlCommand
        With cmdItem
            .CommandText = "Select * From Jual_Detail Where NoFak=@NoFak Order By Idx"
            .Parameters.AddWithValue("@NoFak", DGX.Item(0, DGX.CurrentRow.Index).Value)
        End With
        Using rdr As SqlDataReader = ExecuteReaderSafe(cmdItem)
            dtItem.Load(rdr)
        End Using
    End Sub
    ''' <summary>
    ''' Writes one History row per detail line of the current invoice. The date comes from header
    ''' column 1 and the customer from header column 4. Jam is read again for each line, so lines
    ''' can carry different times. DoEvents keeps the window responsive during long invoices.
    ''' </summary>
    Sub INS_MANY_History()
        Dim dtTempItem As New DataTable
        Dim cmd As New SqlCommand
        Try
            FILL_JualDetail(dtTempItem)
            For Each dr As DataRow In dtTempItem.Rows
                Application.DoEvents()
                With cmd
                    ' The last value is built in SQL by concatenation. For example, NoFak "T1001"
                    ' with Idx 3 gives "T10013" followed by the date text and then the time text.
                    .CommandText = "Insert INTO History Values(@NoFak,@Idx,@TglFak,@Jam,@Customer,@KodeBrg,@NamaBrg,@Harga,@Discount,@Qty,@UserID,(@NoFak + CAST(@Idx AS nVarchar(12))+ CAST(@TglFak AS nVarChar(20))+ CAST(@Jam AS nVarchar(20))))"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@NoFak", dr.Item(0))
                    .Parameters.AddWithValue("@Idx", dr.Item(1))
                    .Parameters.AddWithValue("@TglFak", FormatDateTime(CDate(DGX.Item(1, DGX.CurrentRow.Index).Value), DateFormat.ShortDate))
                    .Parameters.AddWithValue("@Jam", FormatDateTime(Now, DateFormat.LongTime))
                    .Parameters.AddWithValue("@Customer", DGX.Item(4, DGX.CurrentRow.Index).Value)
                    .Parameters.AddWithValue("@KodeBrg", dr.Item(3))
                    .Parameters.AddWithValue("@NamaBrg", dr.Item(4))
                    .Parameters.AddWithValue("@Harga", Convert.ToDecimal(dr.Item(6)))
                    .Parameters.AddWithValue("@Discount", Convert.ToDecimal(dr.Item(7)))
                    .Parameters.AddWithValue("@Qty", Convert.ToDecimal(dr.Item(8)))
                    .Parameters.AddWithValue("@UserID", User_ID)
                    ' Uploader_INS is in the same Try as the insert, so a failed insert skips the
                    ' upload entry for that line and the loop goes on.
                    Try
                        ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                        Uploader_INS("History", "NoFak", dr.Item(0), "Insert", "", "")
                    Catch ex As Exception
                        HandleError(ex, "N/A (Handled by Global)", "", True)
                    End Try
                End With
            Next
        Catch ex As Exception
            MsgBox("Program Error" & vbCrLf & Err.Description, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Returns each sold quantity to Lokasi_Stock at the line's own location, column 15. For
    ''' example, stock 10 plus qty 3 is written back as 13. Only rows with Stocked=1 match, and a
    ''' line with no match is skipped.
    ''' </summary>
    Sub Update_Many()
        Dim dtTempItem As New DataTable
        Dim Lokasi As String = My.Settings.Location
        Try
            FILL_JualDetail(dtTempItem)
            For Each dr As DataRow In dtTempItem.Rows
                Application.DoEvents()
                Kode_Stock = dr.Item(3)
                Dim cmd As New SqlCommand
                With cmd
                    .CommandText = "SELECT Stock, Lokasi FROM Lokasi_Stock WHERE Kode=@Kode AND Lokasi=@Lokasi AND Stocked=1"
                    .Parameters.AddWithValue("@Kode", Kode_Stock)
                    .Parameters.AddWithValue("@Lokasi", dr.Item(15))
                End With

                Dim Found As Boolean = False
                Try
                    Reader = ExecuteReaderSafe(cmd)
                    ' If several rows match, the last row read sets Stock and Lokasi. Found
                    ' records whether any row came back for this line.
                    While Reader.Read
                        Stock = CDbl(Reader("Stock"))
                        Lokasi = CStr(Reader("Lokasi"))
                        Found = True
                    End While
                Catch ex As Exception
                    ' A failed read exits the whole method, so the lines after it get no stock
                    ' back.
                    Exit Sub
                End Try
                If Found Then
                    Stock_New = Stock + dr.Item(8)
                    Update_Stock(Kode_Stock, Lokasi, Stock_New)
                End If
            Next
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the text that Verification shows for a delete request: a title, the current date and
    ''' time, the invoice number, one block per item, and the cashier. An empty grid builds nothing.
    ''' </summary>
    Sub Req_Many()
        If DGX.RowCount <= 0 Then
            Exit Sub
        Else
            Dim dtTempItem As New DataTable
            Dim txttmp As String = "PENGHAPUSAN TRANSAKSI TERSIMPAN" & vbCrLf & " " & Format(Date.Now.Today.Date, "dd-MM-yy") & " " & FormatDateTime(Now, vbLongTime) & " " & vbCrLf & vbCrLf & " No Trx : " & DGX.Item(0, DGX.CurrentRow.Index).Value & "" & vbCrLf & ""
            Try
                FILL_JualDetail(dtTempItem)
                For Each dr As DataRow In dtTempItem.Rows
                    Application.DoEvents()
                    Try
                        Dim Nama As String = dr.Item(4)
                        ' Names longer than 23 characters are cut to 23. A 30-character name keeps
                        ' its first 23.
                        If Len(Nama) > 23 Then
                            Nama = Nama.Remove(23, Len(Nama) - 23)
                        End If
                        txttmp = txttmp & " Barang : " & Nama & vbCrLf & _
                            " Harga  : " & Format(Convert.ToDecimal(dr.Item(6)), "###,##0") & vbCrLf & _
                            " Qty    : " & Format(Convert.ToDecimal(dr.Item(8)), "###,##0") & vbCrLf
                    Catch ex As Exception
                        HandleError(ex, "N/A (Handled by Global)", "", True)
                    End Try
                Next
                txttmp = txttmp & " Kasir  : " & User_Name & vbCrLf & _
                    vbCrLf
                ' ReqText is set only after the loop finishes. A failure in FILL_JualDetail shows
                ' a message instead and leaves ReqText as it was.
                Verification.ReqText = txttmp
            Catch ex As Exception
                MsgBox("Error Req Telegram Many Cancelation" & vbCrLf & Err.Description, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub
    'Functions&Sub Routine END
    'Button&Control Event Handler START
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' The query has three forms. "From List Customer" filters by Customer_List.Kode_C, with
        ' quotes doubled. When Editing is True it returns every POS invoice in the range.
        ' Otherwise it keeps only invoices whose first two NoFaktur characters equal Terminal_ID.
        If Sales_List_State = "From List Customer" Then
            strSQLJualHead = "Select * From Jual_Head WHERE TglFaktur BETWEEN '" & dtDari.Text & "' AND '" & dtSampai.Text & "' And Customer='" & Replace(Customer_List.Kode_C, "'", "''") & "' Order By NoFaktur DESC"
        Else
            If Editing = True Then
                strSQLJualHead = "Select * From Jual_Head WHERE SalesType='POS' AND TglFaktur BETWEEN '" & Me.dtDari.Text & "' AND '" & Me.dtSampai.Text & "' Order By NoFaktur DESC"
            Else
                ' A LimitSalesList of 0 means no limit. A value of 50 produces "Select TOP 50 *",
                ' which, with the DESC order, keeps the 50 highest numbers.
                If My.Settings.LimitSalesList = 0 Then
                    strSQLJualHead = "Select * From Jual_Head WHERE SalesType='POS' AND Left(NoFaktur,2)='" & My.Settings.Terminal_ID & "' AND TglFaktur BETWEEN '" & Me.dtDari.Text & "' AND '" & Me.dtSampai.Text & "' Order By NoFaktur DESC"
                Else
                    strSQLJualHead = "Select TOP " & My.Settings.LimitSalesList & " * From Jual_Head WHERE SalesType='POS' AND Left(NoFaktur,2)='" & My.Settings.Terminal_ID & "' AND TglFaktur BETWEEN '" & Me.dtDari.Text & "' AND '" & Me.dtSampai.Text & "' Order By NoFaktur DESC"
                End If
            End If
        End If
        ' The order is fixed: fetch, bind, then format. FORMAT_DGX looks columns up by name, so
        ' they must already exist.
        SELECT_JualHead()
        DGX_JualHead()
        FORMAT_DGX()
    End Sub
    ''' <summary>
    ''' Double-clicking any cell opens the current row for editing, the same as Enter.
    ''' </summary>
    Private Sub DGX_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        GET_CODE()
    End Sub
    Private Sub DGX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
        If DGX.RowCount <= 0 Then
            Exit Sub
        Else
            If e.KeyCode = Keys.Delete Then
                ' When Editing is True the invoice is deleted here after the lock check and a
                ' confirmation. When it is False the delete goes through Verification or
                ' Authorized_Cancel.
                If Editing = True Then
                    If DGX.RowCount > 0 Then
                        If CekLock(DGX.Item("TglFaktur", DGX.CurrentRow.Index).Value) = True Then
                            Exit Sub
                        Else
                            Msg = MsgBox("Apakah Anda Yakin Akan Menghapus Transaksi Penjualan Nomor " & DGX.Item(0, DGX.CurrentRow.Index).Value & "?", MsgBoxStyle.YesNo, "Confirm")
                            If Msg = vbYes Then
                                ' History and the stock return both read the invoice's detail
                                ' lines, so they must run before DEL_JualDetail removes them.
                                INS_MANY_History()
                                Update_Many()
                                ' When points are enabled and the customer has a Point row, the
                                ' globals are loaded and the non-point subtotal is computed before
                                ' points are recalculated and saved.
                                If My.Settings.Point_Enabled = True Then
                                    Try
                                        Dim cmd As New SqlCommand
                                        With cmd
                                            .CommandText = "SELECT * FROM Point WHERE Kode=@Kode"
                                            .Parameters.AddWithValue("@Kode", DGX.Item("Customer", DGX.CurrentRow.Index).Value)
                                        End With
                                        Reader = ExecuteReaderSafe(cmd)
                                        If Reader.Read Then
                                            LastPoint = Reader.Item("Point")
                                            Point_Conversion_Individual = Reader.Item("Conversion")
                                            Point_Kode_C = DGX.Item("Customer", DGX.CurrentRow.Index).Value
                                            OldPoint_Added = DGX.Item("Total", DGX.CurrentRow.Index).Value - DGX.Item("Discount", DGX.CurrentRow.Index).Value - DGX.Item("Disc_Akhir", DGX.CurrentRow.Index).Value - DGX.Item("Charge", DGX.CurrentRow.Index).Value
                                            SUM_Non_Pointed()
                                            Hitung_Point_Berkurang()
                                            Update_Point()
                                            Dim cmd3 As New SqlCommand
                                            With cmd3
                                                ' If the invoice contains the Perpanjang_Member
                                                ' item, the customer's Point row gets today's date
                                                ' as Expired.
                                                .CommandText = "SELECT * FROM JualDetail WHERE NoFak=@NoFak AND KodeBrg=@KodeBrg"
                                                .Parameters.AddWithValue("@NoFak", DGX.Item("NoFaktur", DGX.CurrentRow.Index).Value)
                                                .Parameters.AddWithValue("@KodeBrg", Perpanjang_Member)
                                            End With
                                            Dim Reader3 As SqlDataReader = ExecuteReaderSafe(cmd3)
                                            If Reader3.Read Then
                                                Dim cmd4 As New SqlCommand
                                                With cmd4
                                                    Try
                                                        .CommandText = "UPDATE Point SET Expired='" & Date.Now.Today.Date & "' WHERE Kode=@Kode"
                                                        .Parameters.AddWithValue("@Kode", Point_Kode_C)
                                                        ExecuteNonQuerySafe(cmd4, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                                                    Catch ex As Exception
                                                        HandleError(ex, "N/A (Handled by Global)", "", True)
                                                    End Try
                                                End With
                                            End If
                                        End If
                                    Catch ex As Exception
                                        HandleError(ex, "N/A (Handled by Global)", "", True)
                                    End Try
                                End If
                                ' Detail goes first, then the header and the card rows. Every one
                                ' of these deletes reads the still-selected row.
                                DEL_JualDetail()
                                DEL_JualHead()
                                DEL_Card()
                                ' Journal entries are removed only when Jurnal_ID is not "Auto".
                                ' They are matched by column 9, so this must run before the
                                ' refresh reloads the grid.
                                If DGX.Item("Jurnal_ID", DGX.CurrentRow.Index).Value <> "Auto" Then
                                    DELETE_DETAIL_JURNAL()
                                    DELETE_HEAD_JURNAL()
                                End If
                                ' Rebuilding the query and rebinding removes the deleted invoice
                                ' from the list.
                                btnRefresh.PerformClick()
                            End If
                        End If
                    End If
                Else
                    ' Without authorization the request text is built first, and then Verification
                    ' opens as a modal dialog with Source "Sales List".
                    If Authorizhed = False Then
                        Req_Many()
                        Verification.Source = "Sales List"
                        Verification.ShowDialog()
                    Else
                        Authorized_Cancel()
                    End If
                End If
            ElseIf e.KeyCode = Keys.Enter Then
                GET_CODE()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs the same delete sequence as the Editing branch of DGX_KeyDown, but without the point
    ''' adjustment.
    ''' </summary>
    Sub Authorized_Cancel()
        Msg = MsgBox("Apakah Anda Yakin Akan Menghapus Transaksi Penjualan Nomor " & DGX.Item(0, DGX.CurrentRow.Index).Value & "?", MsgBoxStyle.YesNo, "Confirm")
        If Msg = vbYes Then
            INS_MANY_History()
            Update_Many()
            DEL_JualDetail()
            DEL_JualHead()
            DEL_Card()

            If DGX.Item("Jurnal_ID", DGX.CurrentRow.Index).Value <> "Auto" Then
                DELETE_DETAIL_JURNAL()
                DELETE_HEAD_JURNAL()
            End If
            btnRefresh.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Style values 0 to 9 each set a back colour, and the grid also uses it for alternating rows.
    ''' A Theme value not listed leaves the background image unchanged.
    ''' </summary>
    Private Sub Sales_List_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call AccessibilityHelper.ApplyAccessibility(Me)
        StyleManager.ManagerStyle = My.Settings.Style

        If My.Settings.Style = 0 Then
            Me.BackColor = Color.FromArgb(194, 217, 247)
        End If
        If My.Settings.Style = 1 Then
            Me.BackColor = Color.FromArgb(202, 205, 214)
        End If
        If My.Settings.Style = 2 Then
            Me.BackColor = Color.FromArgb(125, 125, 125)
        End If
        If My.Settings.Style = 3 Then
            Me.BackColor = Color.FromArgb(238, 243, 250)
        End If
        If My.Settings.Style = 4 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 5 Then
            Me.BackColor = Color.FromArgb(207, 221, 238)
        End If
        If My.Settings.Style = 6 Then
            Me.BackColor = Color.FromArgb(211, 211, 211)
        End If
        If My.Settings.Style = 7 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 8 Then
            Me.BackColor = Color.FromArgb(208, 215, 226)
        End If
        If My.Settings.Style = 9 Then
            Me.BackColor = Color.White
        End If

        If My.Settings.Theme = "Silver" Then
            Me.BackgroundImage = My.Resources.Silver
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            Me.BackgroundImage = My.Resources.Light_Blue
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            Me.BackgroundImage = My.Resources.Green_Doted
            Me.BackgroundImageLayout = ImageLayout.Tile
        ElseIf My.Settings.Theme = "Pink" Then
            Me.BackgroundImage = My.Resources.Pink
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Yellow" Then
            Me.BackgroundImage = My.Resources.Yellow
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Violet" Then
            Me.BackgroundImage = My.Resources.Violet
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "None" Then
            Me.BackgroundImage = Nothing
        End If

        ' The chosen item is inserted as the column name in the search LIKE clause, so these
        ' entries must match Jual_Head column names.
        With Me.cboCari
            .Items.Add("Nama")
            .Items.Add("NoFaktur")
            .Text = "NoFaktur"
        End With
        ' Both dates start at today, so the first refresh shows a single day.
        Me.dtDari.Value = Now.Today.Date
        Me.dtSampai.Value = Now.Today.Date
        Me.txtCari.Select()
    End Sub
    ''' <summary>
    ''' When opened from Sales, closing calls Sales.FIRST_LOAD. From the customer list, nothing else
    ''' happens.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        If Sales_List_State = "From List Customer" Then
        Else
            Sales.FIRST_LOAD()
        End If
    End Sub
    ''' <summary>
    ''' Enter moves focus to the grid when rows exist, so Enter and Delete then act on a row. With
    ''' no rows it runs a refresh.
    ''' </summary>
    Private Sub txtCariFaktur_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCari.KeyDown
        If e.KeyCode = Keys.Enter Then
            If DGX.RowCount > 0 Then
                DGX.Focus()
            Else
                btnRefresh.PerformClick()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The query is rebuilt and rerun on every keystroke. From the customer list the typed text is
    ''' ignored. Otherwise it filters by the selected column, so typing "01" with NoFaktur selected
    ''' gives NoFaktur Like '%01%'. This search has no terminal filter.
    ''' </summary>
    Private Sub txtCariFaktur_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCari.TextChanged
        If Not txtCari.Text = "" Then
            If Sales_List_State = "From List Customer" Then
                strSQLJualHead = "Select * From Jual_Head WHERE TglFaktur BETWEEN '" & dtDari.Text & "' AND '" & dtSampai.Text & "' And Customer='" & Replace(Customer_List.Kode_C, "'", "''") & "' Order By NoFaktur DESC"
            Else
                strSQLJualHead = "Select * From Jual_Head WHERE SalesType='POS' AND TglFaktur BETWEEN '" & Me.dtDari.Text & "' AND '" & Me.dtSampai.Text & "' AND " & Me.cboCari.Text & " Like '%" & Replace(Me.txtCari.Text, "'", "''") & "%' Order By NoFaktur DESC"
            End If
        Else
            ' When the box is cleared, the POS list returns to the terminal-filtered query without
            ' TOP, whatever LimitSalesList and Editing hold.
            If Sales_List_State = "From List Customer" Then
                strSQLJualHead = "Select * From Jual_Head WHERE TglFaktur BETWEEN '" & dtDari.Text & "' AND '" & dtSampai.Text & "' And Customer='" & Replace(Customer_List.Kode_C, "'", "''") & "' Order By NoFaktur DESC"
            Else
                strSQLJualHead = "Select * From Jual_Head WHERE SalesType='POS' AND Left(NoFaktur,2)='" & My.Settings.Terminal_ID & "' AND TglFaktur BETWEEN '" & Me.dtDari.Text & "' AND '" & Me.dtSampai.Text & "' Order By NoFaktur DESC"
            End If
        End If
        ' DoEvents lets pending UI messages run before the query blocks the thread.
        Application.DoEvents()
        SELECT_JualHead()
        DGX_JualHead()
        FORMAT_DGX()
    End Sub

    'Button&Control Event Handler END
End Class
