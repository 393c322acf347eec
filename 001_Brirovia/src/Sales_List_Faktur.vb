' Lists sales invoice headers from Jual_Head in a grid and lets the user edit, reprint or delete
' them, or, in picker modes, hand a chosen invoice back to Piutang_Faktur, Sales_Return or Komisi.
' Status_Form picks the mode, and the mode decides the query, what a double-click or Enter does,
' and whether the context menu appears. Every refresh follows the same chain: a handler builds
' strSQLJualHead, SELECT_JualHead fills the shared Ds, DGX_JualHead binds it, and FORMAT_DGX lays
' out the columns. Every action reads its keys from the current grid row, so a row must be
' selected. Deletion runs in a fixed order: history, stock restore, details, heads, order tables
' and then journal.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports DevComponents
Imports System.ComponentModel

Public Class Sales_List_Faktur
    ''' <summary>
    ''' Holds "Sales", "From Piutang", "From Sales_Return" or "Komisi". It must be set before the
    ''' form loads, because Load ends by clicking btnRefresh, which builds its query from this
    ''' value.
    ''' </summary>
    Public Status_Form As String

    ''' <summary>
    ''' Stock, Stock_New and Kode_Stock carry one item at a time from Update_Many into Update_Stock,
    ''' which takes no parameters.
    ''' </summary>
    Dim Stock As Double
    Dim Stock_New As Double
    Dim Kode_Stock As String
    Dim Stock_Changed As Double
    ''' <summary>
    ''' Sisa_Faktur and Lunas hold the grid's columns 12 and 11 as they were when editing began, so
    ''' DGX_CellEndEdit can skip the database write when neither changed.
    ''' </summary>
    Dim Sisa_Faktur As Double
    Dim Lunas As Boolean

    ''' <summary>
    ''' Runs whatever strSQLJualHead currently holds and stores the result in Ds as table
    ''' "JualHead", so callers must build the query first. On failure Ds is not reassigned and keeps
    ''' its previous contents.
    ''' </summary>
    Public Sub SELECT_JualHead()
        Try
            Ds = DataTableFromAdapter(strSQLJualHead, "JualHead")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' The DataMember must match the table name "JualHead" given in SELECT_JualHead, or the grid
    ''' binds to nothing.
    ''' </summary>
    Public Sub DGX_JualHead()
        With DGX
            .DataSource = Ds.DefaultViewManager
            .DataMember = "JualHead"
        End With
    End Sub

    ''' <summary>
    ''' Removes the header whose NoFaktur is in column 0 of the current row, then passes the same
    ''' key to Uploader_INS as a "Delete" entry.
    ''' </summary>
    Public Sub DEL_JualHead()
        Try
            Dim tmp As New SqlCommand
            With tmp
                .CommandText = "DELETE FROM JualHead WHERE NoFaktur=@NoFaktur"
                .Parameters.Clear()
                .Parameters.AddWithValue("@NoFaktur", DGX.Item(0, DGX.CurrentRow.Index).Value)
                ExecuteNonQuerySafe(tmp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With

            Uploader_INS("JualHead", "NoFaktur", DGX.Item(0, DGX.CurrentRow.Index).Value, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Detail rows are keyed by NoFak instead of NoFaktur. HAPUS calls this before DEL_JualHead,
    ''' while the grid row is still in place.
    ''' </summary>
    Public Sub DEL_JualDetail()
        Try
            Dim tmp As New SqlCommand
            With tmp
                .CommandText = "DELETE FROM JualDetail WHERE NoFak=@NoFak"
                .Parameters.Clear()
                .Parameters.AddWithValue("@NoFak", DGX.Item(0, DGX.CurrentRow.Index).Value)
            End With
            ExecuteNonQuerySafe(tmp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Uploader_INS("JualDetail", "NoFak", DGX.Item(0, DGX.CurrentRow.Index).Value, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the sales-order header that shares the invoice number, and logs it through
    ''' Uploader_INS the same way as the invoice tables.
    ''' </summary>
    Public Sub DEL_JualHeadOrder()
        Try
            Dim tmp As New SqlCommand
            With tmp
                .CommandText = "DELETE FROM JualHeadOrder WHERE NoFaktur=@NoFaktur"
                .Parameters.Clear()
                .Parameters.AddWithValue("@NoFaktur", DGX.Item(0, DGX.CurrentRow.Index).Value)
            End With
            ExecuteNonQuerySafe(tmp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Uploader_INS("JualHeadOrder", "NoFaktur", DGX.Item(0, DGX.CurrentRow.Index).Value, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' The command here is built outside the Try, so an exception from reading the current row
    ''' reaches the caller instead of HandleError.
    ''' </summary>
    Public Sub DEL_JualDetailOrder()
        Dim tmp As New SqlCommand
        With tmp
            .CommandText = "DELETE FROM JualDetailOrder WHERE NoFak=@NoFak"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFak", DGX.Item(0, DGX.CurrentRow.Index).Value)
        End With
        Try
            ExecuteNonQuerySafe(tmp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Uploader_INS("JualDetailOrder", "NoFak", DGX.Item(0, DGX.CurrentRow.Index).Value, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the current row into Sales_Faktur for editing. SELECT_Salesman runs before
    ''' cboSalesman.Text is set, so the salesman list is loaded before the value is placed.
    ''' </summary>
    Public Sub DGX_to_TEXT()
        With Sales_Faktur
            .Jenis_Sales = "Edit"
            .Edited = True
            .SELECT_Salesman()
            .txtNoFak.Text = DGX.Item("NoFaktur", DGX.CurrentRow.Index).Value
            .lblDate.Text = DGX.Item("TglFaktur", DGX.CurrentRow.Index).Value
            .txtJT.Text = DGX.Item("JTempo", DGX.CurrentRow.Index).Value
            ' The term in days comes from the two dates. For example, TglFaktur 1 March and JTempo
            ' 31 March give 30.
            .txtJW.Text = DateDiff(DateInterval.Day, DGX.Item("TglFaktur", DGX.CurrentRow.Index).Value, DGX.Item("JTempo", DGX.CurrentRow.Index).Value)
            .txtKode_C.Text = DGX.Item("Customer", DGX.CurrentRow.Index).Value
            ' Amounts are shown rounded to whole units with group separators. For example,
            ' 1234567.6 becomes "1,234,568" under a culture that uses commas.
            .txtTotal.Text = Format(CDec(DGX.Item("Total", DGX.CurrentRow.Index).Value), "###,##0")
            .txtTotalDisc.Text = Format(CDec(DGX.Item("Discount", DGX.CurrentRow.Index).Value), "###,##0")
            .txtBayar.Text = Format(CDec(DGX.Item("Bayar", DGX.CurrentRow.Index).Value), "###,##0")
            .txtSisa.Text = Format(CDec(DGX.Item("Sisa", DGX.CurrentRow.Index).Value), "###,##0")
            .txtJurnal_ID.Text = DGX.Item("Jurnal_ID", DGX.CurrentRow.Index).Value
            .cboSalesman.Text = DGX.Item("Salesman", DGX.CurrentRow.Index).Value
            .txtDiscAkhir.Text = Format(CDec(DGX.Item("Disc_Akhir", DGX.CurrentRow.Index).Value), "###,##0")
            ' Only SalesType "Faktur" maps to "PPN Included". Every other value, including
            ' "NonPPN", maps to "Non PPN".
            If DGX.Item("SalesType", DGX.CurrentRow.Index).Value = "Faktur" Then
                .cboPPN.Text = "PPN Included"
            Else
                .cboPPN.Text = "Non PPN"
            End If
            ' Any failure while reading or assigning Kas_ID is swallowed, and the form keeps
            ' whatever Kas_ID it already had.
            Try
                .Kas_ID = DGX.Item("Kas_ID", DGX.CurrentRow.Index).Value
            Catch ex As Exception
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Does the same field mapping as DGX_to_TEXT, but for Sales_Faktur_ReadOnly. It does not set
    ''' Edited, the salesman or Kas_ID.
    ''' </summary>
    Public Sub DGX_to_TEXT_REPRINT()
        With Sales_Faktur_ReadOnly
            .Jenis_Sales = "Edit"
            .txtNoFak.Text = DGX.Item("NoFaktur", DGX.CurrentRow.Index).Value
            .lblDate.Text = DGX.Item("TglFaktur", DGX.CurrentRow.Index).Value
            .txtJT.Text = DGX.Item("JTempo", DGX.CurrentRow.Index).Value
            .txtJW.Text = DateDiff(DateInterval.Day, DGX.Item("TglFaktur", DGX.CurrentRow.Index).Value, DGX.Item("JTempo", DGX.CurrentRow.Index).Value)
            .txtKode_C.Text = DGX.Item("Customer", DGX.CurrentRow.Index).Value
            .txtTotal.Text = Format(CDec(DGX.Item("Total", DGX.CurrentRow.Index).Value), "###,##0")
            .txtTotalDisc.Text = Format(CDec(DGX.Item("Discount", DGX.CurrentRow.Index).Value), "###,##0")
            .txtBayar.Text = Format(CDec(DGX.Item("Bayar", DGX.CurrentRow.Index).Value), "###,##0")
            .txtSisa.Text = Format(CDec(DGX.Item("Sisa", DGX.CurrentRow.Index).Value), "###,##0")
            .txtJurnal_ID.Text = DGX.Item("Jurnal_ID", DGX.CurrentRow.Index).Value
            .txtDiscAkhir.Text = Format(CDec(DGX.Item("Disc_Akhir", DGX.CurrentRow.Index).Value), "###,##0")
            If DGX.Item("SalesType", DGX.CurrentRow.Index).Value = "Faktur" Then
                .cboPPN.Text = "PPN Included"
            Else
                .cboPPN.Text = "Non PPN"
            End If
        End With
    End Sub

    ''' <summary>
    ''' Clears earlier temp rows for this invoice so the copy in Detail_to_DetailTemp does not sit
    ''' beside stale lines. Errors are ignored here without any message.
    ''' </summary>
    Public Sub DEL_JualDetailTemp()
        cmdJualDetailTemp = New SqlClient.SqlCommand
        With cmdJualDetailTemp
            .CommandText = "DELETE FROM JualDetailTemp WHERE NoFak=@NoFak"
            .Parameters.AddWithValue("@NoFak", DGX.Item(0, DGX.CurrentRow.Index).Value)
            Try
                ExecuteNonQuerySafe(cmdJualDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
            End Try
        End With

    End Sub

    ''' <summary>
    ''' Copies the invoice's Jual_Detail lines into JualDetailTemp, with Jual_Detail's Nama going
    ''' into NamaBrg. EDIT and RePrint open their forms only after this copy has run.
    ''' </summary>
    Public Sub Detail_to_DetailTemp()
        cmdJualDetailTemp = New SqlClient.SqlCommand
        With cmdJualDetailTemp
            Try
                .CommandText = "INSERT INTO JualDetailTemp(NoFak,Idx,TglFak,Jenis,KodeBrg,NamaBrg,HPP,Harga,Discount,Qty,Satuan,SubHPP,SubTotal,SubDiscount,UserID,Lokasi,BKP,Point_Enabled,Satuan2,Konversi)" & _
                    " SELECT DISTINCT NoFak,Idx,TglFak,Jenis,KodeBrg,Nama,HPP,Harga,Discount,Qty,Satuan,SubHPP,SubTotal,SubDiscount,UserID,Lokasi,BKP,Point_Enabled,Satuan2,Konversi FROM Jual_Detail WHERE NoFak=@NoFak"
                .Parameters.AddWithValue("@NoFak", DGX.Item(0, DGX.CurrentRow.Index).Value)
                ExecuteNonQuerySafe(cmdJualDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Looks up columns by name, so the query must return all of these columns or an exception is
    ''' thrown. DisplayIndex changes only the visible order, not the positional indexes that other
    ''' handlers use.
    ''' </summary>
    Public Sub FORMAT_DGX()
        With DGX
            ' Together with the editable Lunas and Sisa_Faktur columns, typing starts an edit,
            ' which drives DGX_CellBeginEdit and DGX_CellEndEdit.
            .EditMode = DataGridViewEditMode.EditOnKeystroke
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            With .Columns("NoFaktur")
                .Width = 85
                .ReadOnly = True
            End With
            With .Columns("TglFaktur")
                .Width = 70
                .ReadOnly = True
            End With
            With .Columns("JTempo")
                .Width = 70
                .ReadOnly = True
            End With
            With .Columns("Customer")
                .Visible = False
                .ReadOnly = True
            End With
            With .Columns("Nama")
                .Width = 150
                .ReadOnly = True
                .HeaderText = "Nama Customer"
            End With
            With .Columns("Total")
                .ReadOnly = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Discount")
                .ReadOnly = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Bayar")
                .ReadOnly = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            ' Disc_Akhir and Charge do not set ReadOnly, so they keep the grid's default
            ' editability.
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
            With .Columns("Sisa")
                .ReadOnly = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            .Columns("Jurnal_ID").Visible = False
            .Columns("SalesType").Visible = False
            With .Columns("Lunas")
                .ReadOnly = False
                .Width = 50
            End With
            With .Columns("Sisa_Faktur")
                .ReadOnly = False
                .DisplayIndex = 12
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Salesman")
                .ReadOnly = True
                .Width = 60
            End With
            With .Columns("Piutang")
                .ReadOnly = True
                .DisplayIndex = 11
                .HeaderText = "Piutang+Retur"
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Kas_ID")
                .ReadOnly = True
                .Visible = False
            End With
            ' The Dokter column stays visible only when the Apotek setting is on.
            If My.Settings.Apotek = False Then
                .Columns("Dokter").Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Deletes the journal header keyed by the row's Jurnal_ID. HAPUS calls it only when Jurnal_ID
    ''' is not "Auto", and only after the journal detail lines are removed.
    ''' </summary>
    Public Sub DELETE_HEAD_JURNAL()
        cmdJurnal_Head = New SqlClient.SqlCommand
        With cmdJurnal_Head
            .CommandText = "Delete From Jurnal_Head Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", DGX.Item("Jurnal_ID", DGX.CurrentRow.Index).Value)
            Try
                ExecuteNonQuerySafe(cmdJurnal_Head, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Deletes the journal lines for the row's Jurnal_ID. It must run before DELETE_HEAD_JURNAL,
    ''' which uses the same key.
    ''' </summary>
    Public Sub DELETE_DETAIL_JURNAL()
        cmdJurnal_Detail = New SqlClient.SqlCommand
        With cmdJurnal_Detail
            .CommandText = "Delete From Jurnal_Detail Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", DGX.Item("Jurnal_ID", DGX.CurrentRow.Index).Value)
            Try
                ExecuteNonQuerySafe(cmdJurnal_Detail, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Sets the shared Posted flag from Jurnal_Head. A Jurnal_ID of "Auto" returns at once, and so
    ''' does a missing match, both leaving Posted unchanged. If several rows match, the last one
    ''' read wins.
    ''' </summary>
    Public Sub CEK_Posted()
        If DGX.Item("Jurnal_ID", DGX.CurrentRow.Index).Value = "Auto" Then Exit Sub
        cmdJurnal_Head = New SqlClient.SqlCommand
        With cmdJurnal_Head
            .CommandText = "Select (Posted) From Jurnal_Head Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", DGX.Item("Jurnal_ID", DGX.CurrentRow.Index).Value)
            Try
                Reader = ExecuteReaderSafe(cmdJurnal_Head)
                Do While Reader.Read()
                    Posted = Reader.GetBoolean(0)
                Loop
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' The order matters: clear temp rows, fill the read-only form, copy the details, show the
    ''' form, and only then run its summing methods. SUM_BRG and SUM_JASA run only when Usaha_Jasa
    ''' is set.
    ''' </summary>
    Public Sub RePrint()
        DEL_JualDetailTemp()
        DGX_to_TEXT_REPRINT()
        Detail_to_DetailTemp()
        With Sales_Faktur_ReadOnly
            .MdiParent = MDI_Parent
            .Show()
            .CEK_Customer()
            .INS_DGX()
            .SUM_DB()
            If My.Settings.Usaha_Jasa = True Then
                .SUM_BRG()
                .SUM_JASA()
            End If
            .SUM_NonBKP()
        End With
    End Sub

    ''' <summary>
    ''' CekLock on the invoice date can stop the edit before anything is touched. Otherwise it
    ''' follows RePrint's sequence against Sales_Faktur and also enables the Bayar menu item.
    ''' </summary>
    Public Sub EDIT()
        If CekLock(DGX.Item("TglFaktur", DGX.CurrentRow.Index).Value) Then Exit Sub
        DEL_JualDetailTemp()
        DGX_to_TEXT()
        Detail_to_DetailTemp()
        With Sales_Faktur
            .Jenis_Sales = "Edit"
            .MdiParent = MDI_Parent
            .Show()
            .CEK_Customer()
            .INS_DGX()
            .SUM_DB()
            If My.Settings.Usaha_Jasa = True Then
                .SUM_BRG()
                .SUM_JASA()
            End If
            .SUM_NonBKP()
            .BayarToolStripMenuItem.Enabled = True
        End With
    End Sub

    ''' <summary>
    ''' Asks for Yes/No confirmation naming the invoice number in column 0. INS_MANY_History and
    ''' Update_Many read Jual_Detail, so they must run before DEL_JualDetail removes those lines.
    ''' Jurnal_ID is still read from the grid because the data is reloaded only by the final
    ''' refresh.
    ''' </summary>
    Public Sub HAPUS()
        If DGX.RowCount > 0 Then
            If CekLock(DGX.Item("TglFaktur", DGX.CurrentRow.Index).Value) Then Exit Sub
            Msg = MsgBox("Apakah Anda Yakin Akan Menghapus Transaksi Penjualan dan Sales Order Nomor " & DGX.Item(0, DGX.CurrentRow.Index).Value & "?", MsgBoxStyle.YesNo, "Confirm")
            If Msg = vbYes Then
                INS_MANY_History()
                Update_Many()
                DEL_JualDetail()
                DEL_JualHead()
                DEL_JualDetailOrder()
                DEL_JualHeadOrder()
                If DGX.Item("Jurnal_ID", DGX.CurrentRow.Index).Value <> "Auto" Then
                    DELETE_DETAIL_JURNAL()
                    DELETE_HEAD_JURNAL()
                End If
                btnRefresh.PerformClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes one History row for each Jual_Detail line of the current invoice, in Idx order. The
    ''' same command is reused, which is why its parameters are cleared on every pass.
    ''' </summary>
    Public Sub INS_MANY_History()
        Dim dt As New DataTable
        Dim cmd As New SqlClient.SqlCommand
        Dim SQL As String
        Dim r As DataRow
        Try
            ' The invoice number is embedded as a literal, with single quotes doubled.
            SQL = "Select * From Jual_Detail Where NoFak='" & DGX.Item(0, DGX.CurrentRow.Index).Value.ToString().Replace("'", "''") & "' Order By Idx"
            DTCreate(SQL, dt)
            For Each r In dt.Rows
                ' DoEvents keeps the window responsive while the lines are processed.
                Application.DoEvents()
                With cmd
                    ' The last value is a text key made by joining NoFak, Idx, TglFak and Jam. For
                    ' example, NoFak "F001" with Idx 2 gives a key that starts "F0012", followed
                    ' by the date text and then the time text.
                    .CommandText = "Insert INTO History Values(@NoFak,@Idx,@TglFak,@Jam,@Customer,@KodeBrg,@NamaBrg,@Harga,@Discount,@Qty,@UserID,(@NoFak + CAST(@Idx AS nVarchar(12))+ CAST(@TglFak AS nVarChar(20))+ CAST(@Jam AS nVarchar(20))))"
                    .Parameters.Clear()
                    ' r.Item(0), 1, 3, 4, 6, 7 and 8 are positional, so they depend on the column
                    ' order of Jual_Detail. The date and customer come from columns 1 and 4 of the
                    ' grid.
                    .Parameters.AddWithValue("@NoFak", r.Item(0))
                    .Parameters.AddWithValue("@Idx", r.Item(1))
                    .Parameters.AddWithValue("@TglFak", DGX.Item(1, DGX.CurrentRow.Index).Value)
                    ' Jam is the current time as a long-time string, so rows written a second
                    ' apart get different keys.
                    .Parameters.AddWithValue("@Jam", FormatDateTime(Now, DateFormat.LongTime))
                    .Parameters.AddWithValue("@Customer", DGX.Item(4, DGX.CurrentRow.Index).Value)
                    .Parameters.AddWithValue("@KodeBrg", r.Item(3))
                    .Parameters.AddWithValue("@NamaBrg", r.Item(4))
                    .Parameters.AddWithValue("@Harga", Convert.ToDecimal(r.Item(6)))
                    .Parameters.AddWithValue("@Discount", Convert.ToDecimal(r.Item(7)))
                    .Parameters.AddWithValue("@Qty", Convert.ToDecimal(r.Item(8)))
                    .Parameters.AddWithValue("@UserID", User_ID)
                    ' A failure on one line goes to HandleError and the loop moves on to the next
                    ' line.
                    Try
                        ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    Catch ex As Exception
                        HandleError(ex, "N/A (Handled by Global)", "", True)
                    End Try

                End With
            Next
        Catch ex As Exception
            MsgBox("Program Error" & vbCrLf & Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Adds each sold quantity back to the item's stock. For example, Stock 10 with a line Qty of 3
    ''' gives Stock_New 13, which is then written by Update_Stock.
    ''' </summary>
    Public Sub Update_Many()
        Dim dt As New DataTable
        Dim cmd As New SqlClient.SqlCommand
        Dim SQL As String
        Dim r As DataRow
        Try
            SQL = "Select * From Jual_Detail Where NoFak='" & DGX.Item(0, DGX.CurrentRow.Index).Value.ToString().Replace("'", "''") & "' Order By Idx"
            DTCreate(SQL, dt)
            For Each r In dt.Rows
                Application.DoEvents()
                Kode_Stock = r.Item(3)
                Dim Found As Boolean = False
                Dim cmd2 As New SqlClient.SqlCommand
                With cmd2
                    ' Only items with Stocked=1 are found. Unstocked or unknown codes leave Found
                    ' False, and those lines are skipped.
                    .CommandText = "SELECT Stock FROM Barangs WHERE Kode=@Kode AND Stocked=1"
                    .Parameters.AddWithValue("@Kode", Kode_Stock)
                    Try
                        Reader = ExecuteReaderSafe(cmd2)
                        Do While Reader.Read()
                            ' If several rows come back, the last Stock value read is the one
                            ' kept.
                            Stock = Reader.Item("Stock")
                            Found = True
                        Loop
                    Catch ex As Exception
                        ' A reader failure leaves the whole method at once, so the remaining lines
                        ' are not restored.
                        Exit Sub
                    End Try
                End With
                If Found Then
                    Stock_New = Stock + r.Item(8)
                    Update_Stock()
                End If
            Next
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Writes Stock_New for Kode_Stock into table Stock. It relies on Update_Many having set both
    ''' fields just before.
    ''' </summary>
    Public Sub Update_Stock()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .CommandText = "Update Stock SET Stock=@Stock WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Stock", Stock_New)
            .Parameters.AddWithValue("@Kode", Kode_Stock)
            Try
                ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Builds the list query for the current mode. An unrecognised Status_Form keeps the previous
    ''' strSQLJualHead, and that query is rerun.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If Status_Form = "Sales" Then
            ' AND binds tighter than OR, so each SalesType branch carries its own date range.
            ' Dates are embedded as the pickers' display text, which the server must be able to
            ' parse.
            strSQLJualHead = "Select * From Jual_Head Where SalesType='Faktur' AND TglFaktur Between '" & dtDari.Text & "' AND '" & dtSampai.Text & "' Or SalesType='NonPPN' AND TglFaktur Between '" & dtDari.Text & "' AND '" & dtSampai.Text & "'Order By NoFaktur"
        ElseIf Status_Form = "From Piutang" Then
            ' Piutang mode ignores the dates and lists every row with Lunas=0 for the customer
            ' code currently shown on Piutang_Faktur.
            strSQLJualHead = "Select * From Jual_Head Where Lunas=0  AND Customer='" & Piutang_Faktur.txtKode_C.Text.Replace("'", "''") & "' Order By NoFaktur"
        ElseIf Status_Form = "From Sales_Return" Then
            strSQLJualHead = "Select * From Jual_Head Where Customer='" & Sales_Return.txtKode_C.Text.Replace("'", "''") & "' AND TglFaktur Between '" & dtDari.Text & "' AND '" & dtSampai.Text & "' Order By NoFaktur"
        ElseIf Status_Form = "Komisi" Then
            ' Komisi mode leaves out invoices already present in Komisi.NoTrx, and filters by
            ' customer only when a member code has been entered.
            If Komisi.txtMember.Text = "" Then
                strSQLJualHead = "Select * From Jual_Head Where NoFaktur NOT IN (SELECT NoTrx FROM Komisi) AND TglFaktur Between '" & dtDari.Text & "' AND '" & dtSampai.Text & "' Order By NoFaktur"
            Else
                strSQLJualHead = "Select * From Jual_Head Where NoFaktur NOT IN (SELECT NoTrx FROM Komisi) AND Customer='" & Komisi.txtMember.Text.Replace("'", "''") & "' AND TglFaktur Between '" & dtDari.Text & "' AND '" & dtSampai.Text & "' Order By NoFaktur"
            End If
        End If
        Application.DoEvents()
        SELECT_JualHead()
        DGX_JualHead()
        FORMAT_DGX()
    End Sub

    ''' <summary>
    ''' Hands the chosen invoice back and closes the form. Indexes 0, 12 and 13 follow the query's
    ''' column order, not FORMAT_DGX's DisplayIndex. In Sales mode a double-click does nothing.
    ''' </summary>
    Private Sub DGX_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        If Status_Form = "From Piutang" Then
            With Piutang_Faktur
                .txtNoFakJual.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
                .txtNominal.Text = Format(CDec(DGX.Item(12, DGX.CurrentRow.Index).Value), "###,##0")
                .Sisa_Awal = DGX.Item(12, DGX.CurrentRow.Index).Value
                .txtSalesman.Text = DGX.Item(13, DGX.CurrentRow.Index).Value
                .txtNominal.Select()
            End With
            Me.Close()
        ElseIf Status_Form = "From Sales_Return" Then
            With Sales_Return
                .txtNoFakJual.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
                .Sisa_Faktur = DGX.Item(12, DGX.CurrentRow.Index).Value
                .txtSalesman.Text = DGX.Item(13, DGX.CurrentRow.Index).Value
                .txtKodeBarang.Select()
            End With
            Me.Close()
        ElseIf Status_Form = "Komisi" Then
            With Komisi
                .txtNoTrx.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
                .CEK_Sales()
            End With
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Records columns 11 and 12 before any cell edit so the end-of-edit check has a baseline.
    ''' </summary>
    Private Sub DGX_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGX.CellBeginEdit
        Lunas = DGX.Item(11, DGX.CurrentRow.Index).Value
        Sisa_Faktur = DGX.Item(12, DGX.CurrentRow.Index).Value
    End Sub

    ''' <summary>
    ''' An edit to any other column leaves 11 and 12 as they were, so it returns here without
    ''' writing anything.
    ''' </summary>
    Private Sub DGX_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellEndEdit
        If DGX.Item(11, DGX.CurrentRow.Index).Value = Lunas And DGX.Item(12, DGX.CurrentRow.Index).Value = Sisa_Faktur Then
            Exit Sub
        End If
        Dim cmd As New SqlClient.SqlCommand
        Try
            With cmd
                ' A checked column 11 is written as Lunas '1', anything else as '0'. Column 12 is
                ' stored as Sisa_Faktur either way.
                If DGX.Item(11, DGX.CurrentRow.Index).Value = True Then
                    .CommandText = "UPDATE JualHead SET Sisa_Faktur=@Sisa_Faktur,Lunas='1' WHERE NoFaktur=@NoFaktur"
                Else
                    .CommandText = "UPDATE JualHead SET Sisa_Faktur=@Sisa_Faktur,Lunas='0' WHERE NoFaktur=@NoFaktur"
                End If
                .Parameters.AddWithValue("@Sisa_Faktur", DGX.Item(12, DGX.CurrentRow.Index).Value)
                .Parameters.AddWithValue("@NoFaktur", DGX.Item(0, DGX.CurrentRow.Index).Value)
                ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' The Delete key needs Editing rights to reach HAPUS. In Komisi mode, Enter does the same as a
    ''' double-click.
    ''' </summary>
    Private Sub DGX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
        If e.KeyCode = Keys.Delete Then
            If Editing = True Then
                HAPUS()
            Else
                MsgBox("Anda Tidak Memiliki Hak Untuk Melakukan Penghapusan Data.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If Status_Form = "Komisi" Then
                With Komisi
                    .txtNoTrx.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
                    .CEK_Sales()
                End With
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Limits the height to the parent minus ribbon, status strip and 30 pixels. For example, 900 −
    ''' 150 − 22 − 30 allows at most 698.
    ''' </summary>
    Private Sub Sales_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New System.Drawing.Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
        ' The style index chooses BackColor, which FORMAT_DGX then copies into the alternating
        ' grid rows.
        StyleManager.ManagerStyle = My.Settings.Style
        If My.Settings.Style = 0 Then BackColor = Color.FromArgb(194, 217, 247)
        If My.Settings.Style = 1 Then BackColor = Color.FromArgb(202, 205, 214)
        If My.Settings.Style = 2 Then BackColor = Color.FromArgb(125, 125, 125)
        If My.Settings.Style = 3 Then BackColor = Color.FromArgb(238, 243, 250)
        If My.Settings.Style = 4 Then BackColor = Color.WhiteSmoke
        If My.Settings.Style = 5 Then BackColor = Color.FromArgb(207, 221, 238)
        If My.Settings.Style = 6 Then BackColor = Color.FromArgb(211, 211, 211)
        If My.Settings.Style = 7 Then BackColor = Color.WhiteSmoke
        If My.Settings.Style = 8 Then BackColor = Color.FromArgb(208, 215, 226)
        If My.Settings.Style = 9 Then BackColor = Color.White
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
        With cboCari
            .Items.Add("Nama")
            .Items.Add("NoFaktur")
            .Text = "Nama"
        End With
        ' Both pickers start at today. Piutang and Sales_Return modes move the start back to the
        ' first day of the month.
        dtDari.Value = System.DateTime.Today.Date
        dtSampai.Value = System.DateTime.Today.Date
        If Status_Form = "From Piutang" Then
            dtDari.Value = GetFirstDayOfMonth(Date.Today.Date)
        ElseIf Status_Form = "From Sales_Return" Then
            dtDari.Value = GetFirstDayOfMonth(Date.Today.Date)
        End If
        txtCari.Select()
        ' Loads the first list; this relies on Status_Form already being set.
        btnRefresh.PerformClick()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens Sales_Faktur blank, with Jenis_Sales "New" and Status_Sales "Sales".
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        With Sales_Faktur
            .Jenis_Sales = "New"
            .Status_Sales = "Sales"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' The right-click menu appears only in Sales mode and only when there are rows.
    ''' </summary>
    Private Sub DGX_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGX.MouseDown
        If DGX.RowCount > 0 Then
            If Status_Form = "Sales" Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    ContextMenu.Show(DGX, e.Location)
                End If
            End If
        End If
    End Sub

    Private Sub EditDataToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditDataToolStripMenuItem1.Click
        If Editing = True Then
            EDIT()
        Else
            MsgBox("Anda Tidak Memiliki Hak Untuk Melakukan Edit Data.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub HapusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HapusToolStripMenuItem.Click
        If Editing = True Then
            HAPUS()
        Else
            MsgBox("Anda Tidak Memiliki Hak Untuk Melakukan Penghapusan Data.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus to the grid, where DGX_KeyDown handles Enter and Delete.
    ''' </summary>
    Private Sub txtCari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCari.KeyDown
        If e.KeyCode = Keys.Enter And DGX.RowCount > 0 Then
            DGX.Focus()
        End If
    End Sub

    Private Sub AddToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToolStripMenuItem.Click
        btnNew.PerformClick()
    End Sub

    ''' <summary>
    ''' Requeries on every keystroke. cboCari.Text ("Nama" or "NoFaktur") is placed into the SQL as
    ''' the column to search.
    ''' </summary>
    Private Sub txtCari_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCari.TextChanged
        If txtCari.Text <> "" Then
            If Status_Form = "Sales" Then
                ' Searching in Sales mode matches only SalesType 'Faktur', while btnRefresh also
                ' includes 'NonPPN'.
                strSQLJualHead = "Select * From Jual_Head Where SalesType='Faktur' AND TglFaktur Between '" & dtDari.Text & "' AND '" & dtSampai.Text & "' AND " & cboCari.Text & " Like '%" & txtCari.Text.Replace("'", "''") & "%' Order By NoFaktur"
            ElseIf Status_Form = "From Piutang" Then
                strSQLJualHead = "Select * From Jual_Head Where NoFaktur Like '%" & txtCari.Text.Replace("'", "''") & "%' AND Lunas=0 AND Customer='" & Piutang_Faktur.txtKode_C.Text.Replace("'", "''") & "'  Order By NoFaktur"
            ElseIf Status_Form = "From Sales_Return" Then
                strSQLJualHead = "Select * From Jual_Head Where TglFaktur Between '" & dtDari.Text & "' AND '" & dtSampai.Text & "' AND " & cboCari.Text & " Like '%" & txtCari.Text.Replace("'", "''") & "%' Order By NoFaktur"
            End If
        Else
            If Status_Form = "Sales" Then
                strSQLJualHead = "Select * From Jual_Head Where SalesType='Faktur' AND TglFaktur Between '" & dtDari.Text & "' AND '" & dtSampai.Text & "' Order By NoFaktur"
            ElseIf Status_Form = "From Piutang" Then
                strSQLJualHead = "Select * From Jual_Head Where NoFaktur Like '%" & txtCari.Text.Replace("'", "''") & "%' AND Lunas=0 AND Customer='" & Piutang_Faktur.txtKode_C.Text.Replace("'", "''") & "'  Order By NoFaktur"
            End If
        End If
        Application.DoEvents()
        SELECT_JualHead()
        DGX_JualHead()
        FORMAT_DGX()
    End Sub

    ''' <summary>
    ''' Sends focus back to the search box after the search column is changed.
    ''' </summary>
    Private Sub cboCari_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCari.SelectedIndexChanged
        txtCari.Select()
    End Sub

    ''' <summary>
    ''' Opens the current invoice read-only through RePrint.
    ''' </summary>
    Private Sub PrintUlangToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintUlangToolStripMenuItem.Click
        RePrint()
    End Sub
End Class
