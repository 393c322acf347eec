''' <summary>
''' Lists sales order headers for a chosen date range, optionally narrowed by a search column and
''' text, and acts on the order in the selected grid row. A refresh builds the shared query string
''' strSQLJualHeadOrder, SELECT_JualHeadOrder runs it into dtJualHeadOrder, DGX_JualHeadOrder binds
''' that table to the grid, and FORMAT_DGX lays out the columns; that order matters because the
''' layout indexes columns that exist only after binding. From the current row the user can open the
''' order in Sales_Order for editing, load it into Sales_Faktur as an invoice, delete it with a
''' history copy and the related sale and journal rows, or move its dates. Nearly every action takes
''' its key from column 0 of DGX.CurrentRow, so it acts on whichever row has focus.
''' </summary>
Public Class Sales_List_Order
    Public Status_Form As String
    ''' <summary>
    ''' Set by CEK_Kirim from the head order's Terkirim value. The delete handler reads it to decide
    ''' whether the JualHead, JualDetail and journal rows go too; it keeps its last value between
    ''' calls.
    ''' </summary>
    Dim Status_Kirim As Boolean

    ''' <summary>
    ''' Runs whatever query strSQLJualHeadOrder holds at the time, so callers must build that string
    ''' first. An error goes to HandleError and leaves dtJualHeadOrder as DTCreate left it.
    ''' </summary>
    Sub SELECT_JualHeadOrder()
        Try
            Call DTCreate(strSQLJualHeadOrder, dtJualHeadOrder)
        Catch ex As Exception
            Call HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' The grid takes its column order from the Select * result, so every index used in this form
    ''' (0 number, 3 customer code, 9 journal number, 12 the flag that blocks changes, 13 salesman)
    ''' depends on that table layout.
    ''' </summary>
    Sub DGX_JualHeadOrder()
        With DGX
            .DataSource = dtJualHeadOrder

        End With
    End Sub
    ''' <summary>
    ''' Deletes the head order whose number is in column 0 of the current row. Both delete handlers
    ''' call DEL_JualDetailOrder first, so the detail rows go before their head.
    ''' </summary>
    Sub DEL_JualHeadOrder()
        Dim cmd = New SqlClient.SqlCommand
        With cmd
            .CommandText = "DELETE FROM JualHeadOrder WHERE NoFaktur=@NoFaktur"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFaktur", DGX.Item(0, DGX.CurrentRow.Index).Value)
        End With
        Try
            Call ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

        Catch ex As Exception
            Call HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the order's detail rows, matched on NoFak against the same column 0 value used for
    ''' the head order.
    ''' </summary>
    Sub DEL_JualDetailOrder()
        Dim cmd = New SqlClient.SqlCommand
        With cmd
            .CommandText = "DELETE FROM JualDetailOrder WHERE NoFak=@NoFak"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFak", DGX.Item(0, DGX.CurrentRow.Index).Value)
        End With
        Try
            Call ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

        Catch ex As Exception
            Call HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Only the full delete reaches this, and only when CEK_Kirim found the order's Terkirim value
    ''' False. The order number is reused as the sale's NoFaktur.
    ''' </summary>
    Sub DEL_JualHead()
        Dim cmd = New SqlClient.SqlCommand
        With cmd
            .CommandText = "DELETE FROM JualHead WHERE NoFaktur=@NoFaktur"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFaktur", DGX.Item(0, DGX.CurrentRow.Index).Value)
        End With
        Try
            Call ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

        Catch ex As Exception
            Call HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Companion of DEL_JualHead, which the delete handler calls just before it, removing the sale
    ''' detail rows with the same number.
    ''' </summary>
    Sub DEL_JualDetail()
        Dim cmd = New SqlClient.SqlCommand
        With cmd
            .CommandText = "DELETE FROM JualDetail WHERE NoFak=@NoFak"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFak", DGX.Item(0, DGX.CurrentRow.Index).Value)
        End With
        Try
            Call ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

        Catch ex As Exception
            Call HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Fills Sales_Order from the current row and puts it in edit mode. SELECT_Salesman runs before
    ''' cboSalesman.Text is set from column 13. Columns 5 to 8 pass through CDec and the ###,##0
    ''' format, so 1234567.6 shows as 1,234,568 and any fraction is rounded away; a DBNull in those
    ''' cells makes CDec throw.
    ''' </summary>
    Sub DGX_to_TEXT()
        With Sales_Order
            .Jenis_Sales = "Edit"
            Call .SELECT_Salesman()
            .txtNoFak.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
            .lblDate.Text = DGX.Item(1, DGX.CurrentRow.Index).Value
            .dtKirim.Value = DGX.Item(2, DGX.CurrentRow.Index).Value
            .txtKode_C.Text = DGX.Item(3, DGX.CurrentRow.Index).Value

            .txtTotal.Text = Format(CDec(DGX.Item(5, DGX.CurrentRow.Index).Value), "###,##0")
            .txtTotalDisc.Text = Format(CDec(DGX.Item(6, DGX.CurrentRow.Index).Value), "###,##0")
            .txtBayar.Text = Format(CDec(DGX.Item(7, DGX.CurrentRow.Index).Value), "###,##0")
            .txtSisa.Text = Format(CDec(DGX.Item(8, DGX.CurrentRow.Index).Value), "###,##0")
            .txtJurnal_ID.Text = DGX.Item(9, DGX.CurrentRow.Index).Value
            .cboSalesman.Text = DGX.Item(13, DGX.CurrentRow.Index).Value
        End With
    End Sub
    ''' <summary>
    ''' Same copy as DGX_to_TEXT, but into Sales_Faktur. The invoice date and due date are today
    ''' rather than the order's dates, the ship date is not copied, and txtJW and txtDiscAkhir start
    ''' at 0.
    ''' </summary>
    Sub DGX_to_TEXT_Sales()

        With Sales_Faktur
            .Jenis_Sales = "Edit"
            Call .SELECT_Salesman()
            .txtNoFak.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
            .lblDate.Text = Date.Today.Date
            .txtJT.Text = Date.Today.Date

            .txtJW.Text = 0
            .txtKode_C.Text = DGX.Item(3, DGX.CurrentRow.Index).Value

            .txtTotal.Text = Format(CDec(DGX.Item(5, DGX.CurrentRow.Index).Value), "###,##0")
            .txtTotalDisc.Text = Format(CDec(DGX.Item(6, DGX.CurrentRow.Index).Value), "###,##0")
            .txtDiscAkhir.Text = 0
            .txtBayar.Text = Format(CDec(DGX.Item(7, DGX.CurrentRow.Index).Value), "###,##0")
            .txtSisa.Text = Format(CDec(DGX.Item(8, DGX.CurrentRow.Index).Value), "###,##0")
            .txtJurnal_ID.Text = DGX.Item(9, DGX.CurrentRow.Index).Value
            .cboSalesman.Text = DGX.Item(13, DGX.CurrentRow.Index).Value
        End With
    End Sub
    ''' <summary>
    ''' Clears staging rows for this order number so that Detail_to_DetailTemp does not add them a
    ''' second time. An exception here is caught and ignored, so EDIT and KIRIM carry on either way.
    ''' </summary>
    Sub DEL_JualDetailTemp()
        cmdJualDetailTemp = New SqlClient.SqlCommand
        With cmdJualDetailTemp
            .CommandText = "DELETE FROM JualDetailTemp WHERE NoFak=@NoFak"
            .Parameters.AddWithValue("@NoFak", DGX.Item(0, DGX.CurrentRow.Index).Value)
            Try
                Call ExecuteNonQuerySafe(cmdJualDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
            End Try
        End With
    End Sub
    Sub Detail_to_DetailTemp()
        cmdJualDetailTemp = New SqlClient.SqlCommand

        With cmdJualDetailTemp
            .CommandText = "INSERT INTO JualDetailTemp(NoFak,Idx,TglFak,Jenis,KodeBrg,NamaBrg,HPP,Harga,Discount,Qty,Satuan,SubHPP,SubTotal,SubDiscount,UserID,Lokasi,BKP) " & _
                                  "SELECT DISTINCT NoFak,Idx,TglFak,Jenis,KodeBrg,Nama,HPP,Harga,Discount,Qty,Satuan,SubHPP,SubTotal,SubDiscount,UserID,Lokasi,BKP FROM Jual_DetailOrder " & _
                                  "WHERE NoFak=@NoFak"
            .Parameters.AddWithValue("@NoFak", DGX.Item(0, DGX.CurrentRow.Index).Value)

            Try
                Call ExecuteNonQuerySafe(cmdJualDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                ' Applies to every row in JualDetailTemp where both Satuan2 and Konversi are null,
                ' not only this order. Those rows get their own Satuan with a factor of 1. It is
                ' skipped when the insert above throws, because both calls share one Try.
                .CommandText = "Update JualDetailTemp SET Satuan2=Satuan,Konversi=1 WHERE satuan2 is null and konversi is null"
                Call ExecuteNonQuerySafe(cmdJualDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

            Catch ex As Exception
                Call HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Indexes columns 0 to 12 by position, plus Jurnal_ID and Salesman by name, so it throws if
    ''' the bound table has fewer columns or lacks those names. EditProgrammatically keeps users
    ''' from typing into cells. The ###,##0 format on columns 5 to 8 shows whole numbers with
    ''' thousands separators.
    ''' </summary>
    Sub FORMAT_DGX()
        With DGX
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .Columns.Item(0).Width = 85
            .Columns.Item(1).Width = 70
            .Columns.Item(2).Width = 70
            .Columns.Item(3).Visible = False
            .Columns.Item(4).Width = 150
            .Columns.Item(4).HeaderText = "Nama Customer"

            With .Columns.Item(5)
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns.Item(6)
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns.Item(7)
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns.Item(8)
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            .Columns.Item(9).Width = 70
            .Columns.Item(10).Visible = False
            .Columns.Item(11).Visible = False
            .Columns.Item(12).Width = 50
            .Columns.Item("Jurnal_ID").Visible = False

            .Columns.Item("Salesman").Width = 70

        End With
    End Sub

    ''' <summary>
    ''' Deletes the journal header whose No_Trx equals column 9 of the current row. The delete
    ''' handler calls DELETE_DETAIL_JURNAL before this one.
    ''' </summary>
    Sub DELETE_HEAD_JURNAL()
        cmdJurnal_Head = New SqlClient.SqlCommand
        With cmdJurnal_Head
            .CommandText = "Delete From Jurnal_Head Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", DGX.Item(9, DGX.CurrentRow.Index).Value)
            Try
                Call ExecuteNonQuerySafe(cmdJurnal_Head, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                Call HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Removes the journal lines for the same No_Trx. The delete handler skips both journal deletes
    ''' when column 9 holds "Auto".
    ''' </summary>
    Sub DELETE_DETAIL_JURNAL()
        cmdJurnal_Detail = New SqlClient.SqlCommand
        With cmdJurnal_Detail
            .CommandText = "Delete From Jurnal_Detail Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", DGX.Item(9, DGX.CurrentRow.Index).Value)
            Try
                Call ExecuteNonQuerySafe(cmdJurnal_Detail, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                Call HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' The staging table is cleared and refilled before Sales_Order is shown, so the temp rows are
    ''' in place when its INS_DGX and SUM_DB run. SUM_BRG and SUM_JASA run only when the Usaha_Jasa
    ''' setting is True. DGX_to_TEXT already sets Jenis_Sales; it is set again here before Show.
    ''' </summary>
    Sub EDIT()
        Call DEL_JualDetailTemp()
        Call DGX_to_TEXT()
        Call Detail_to_DetailTemp()


        With Sales_Order
            .Jenis_Sales = "Edit"
            .MdiParent = MDI_Parent
            .Show()
            Call .CEK_Customer()
            Call .INS_DGX()
            Call .SUM_DB()

            If My.Settings.Usaha_Jasa = True Then
                Call .SUM_BRG()
                Call .SUM_JASA()
            End If

            .BayarToolStripMenuItem.Enabled = True
        End With
    End Sub

    ''' <summary>
    ''' Follows the same sequence as EDIT, but against Sales_Faktur. It also sets Edited to False
    ''' and Kas_ID from My.Settings.Kas before the form is shown. Status_Sales is set to "SO" last,
    ''' after the form's loaders have run.
    ''' </summary>
    Sub KIRIM()
        Call DEL_JualDetailTemp()
        Call DGX_to_TEXT_Sales()
        Call Detail_to_DetailTemp()


        With Sales_Faktur
            .Jenis_Sales = "Edit"
            .Edited = False
            .Kas_ID = My.Settings.Kas
            .MdiParent = MDI_Parent
            .Show()
            Call .CEK_Customer()
            Call .INS_DGX()
            Call .SUM_DB()

            If My.Settings.Usaha_Jasa = True Then
                Call .SUM_BRG()
                Call .SUM_JASA()
            End If

            .BayarToolStripMenuItem.Enabled = True
            .Status_Sales = "SO"
        End With
    End Sub

    ''' <summary>
    ''' Reads the Terkirim value of the selected head order into Status_Kirim. Having no matching
    ''' row, or any exception, gives False. It must run before DEL_JualHeadOrder, because once the
    ''' row is gone the lookup would always return False.
    ''' </summary>
    Sub CEK_Kirim()
        Dim CMD As New SqlClient.SqlCommand
        With CMD
            .CommandText = "SELECT * FROM JualHeadOrder WHERE NoFaktur=@NoFaktur"
            .Parameters.AddWithValue("@NoFaktur", DGX.Item(0, DGX.CurrentRow.Index).Value)

        End With
        Try
            Reader = ExecuteReaderSafe(CMD)
            If Reader.Read Then
                Status_Kirim = Reader.Item("Terkirim")
            Else
                Status_Kirim = False
            End If
        Catch ex As Exception
            Status_Kirim = False
        End Try

    End Sub
    ''' <summary>
    ''' Copies every detail row of the selected order into History, one insert per row in Idx order.
    ''' The date comes from grid column 1 and the customer from column 4. The time is the current
    ''' long-time string and UserID is the logged-in User_ID. row.Item positions 0, 1, 3, 4, 6, 7
    ''' and 8 follow Jual_DetailOrder's column order.
    ''' </summary>
    Sub INS_MANY_History()
        Dim dtHistory As New DataTable
        Dim CMD As New SqlClient.SqlCommand
        Try
            ' Single quotes in the order number are doubled for the literal. Appending "" turns a
            ' Nothing cell value into an empty string.
            Dim sSQL = "Select * From Jual_DetailOrder Where NoFak='" & Replace(DGX.Item(0, DGX.CurrentRow.Index).Value & "", "'", "''") & "' Order By Idx"
            Call DTCreate(sSQL, dtHistory)
            Dim row As DataRow
            For Each row In dtHistory.Rows
                ' Lets the UI repaint between inserts while a long order is copied.
                Application.DoEvents()
                With CMD
                    ' The last value joins NoFak, Idx, TglFak and Jam as text; for example, order
                    ' A1 with Idx 2 starts with A12, followed by the date and time text. Because
                    ' Jam includes the current time, repeat deletes of a reused number give
                    ' different values.
                    .CommandText = "Insert INTO History Values(@NoFak,@Idx,@TglFak,@Jam,@Customer,@KodeBrg,@NamaBrg,@Harga,@Discount,@Qty,@UserID,(@NoFak + CAST(@Idx AS nVarchar(12))+ CAST(@TglFak AS nVarChar(20))+ CAST(@Jam AS nVarchar(20))))"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@NoFak", row.Item(0))
                    .Parameters.AddWithValue("@Idx", row.Item(1))
                    .Parameters.AddWithValue("@TglFak", DGX.Item(1, DGX.CurrentRow.Index).Value)
                    .Parameters.AddWithValue("@Jam", FormatDateTime(Now, DateFormat.LongTime))
                    .Parameters.AddWithValue("@Customer", DGX.Item(4, DGX.CurrentRow.Index).Value)
                    .Parameters.AddWithValue("@KodeBrg", row.Item(3))
                    .Parameters.AddWithValue("@NamaBrg", row.Item(4))
                    .Parameters.AddWithValue("@Harga", Convert.ToDecimal(row.Item(6)))
                    .Parameters.AddWithValue("@Discount", Convert.ToDecimal(row.Item(7)))
                    .Parameters.AddWithValue("@Qty", Convert.ToDecimal(row.Item(8)))
                    .Parameters.AddWithValue("@UserID", User_ID)
                    ' Each row has its own Try, so a failed insert is reported and the loop moves
                    ' on. Uploader_INS runs only after that row's insert returns.
                    Try
                        Call ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                        Call Uploader_INS("History", "NoFak", row.Item(0), "Insert", "", "")
                    Catch ex As Exception
                        Call HandleError(ex, "N/A (Handled by Global)", "", True)
                    End Try
                End With
            Next
        Catch ex As Exception
            ' Reached when loading the detail rows fails, not when a single insert fails.
            MsgBox("Program Error" & vbCrLf & Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' When chkTerkirim is unchecked, only rows with Terkirim=0 are listed. The dates are inserted
    ''' as the pickers' display text, so the database must accept that format.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If chkTerkirim.Checked = False Then
            strSQLJualHeadOrder = "Select * From Jual_HeadOrder Where SalesType='Faktur' " & _
                                  "AND TglOrder Between '" & dtDari.Text & "' AND '" & dtSampai.Text & "' AND Terkirim=0 Order By NoFaktur"
        Else : strSQLJualHeadOrder = "Select * From Jual_HeadOrder Where SalesType='Faktur' " & _
          "AND TglOrder Between '" & dtDari.Text & "' AND '" & dtSampai.Text & "' Order By NoFaktur"
        End If

        ' Lets the form repaint before the query runs; select, bind and format then run in the
        ' order FORMAT_DGX needs.
        System.Windows.Forms.Application.DoEvents()
        Call SELECT_JualHeadOrder()
        Call DGX_JualHeadOrder()
        Call FORMAT_DGX()
    End Sub

    ''' <summary>
    ''' The context menu opens only when the grid has rows, so its items never run against an empty
    ''' grid.
    ''' </summary>
    Private Sub DGX_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DGX.MouseDown
        If DGX.RowCount > 0 Then
            If e.Button = MouseButtons.Right Then
                ContextMenu.Show(DGX, e.Location)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The Delete key goes through the menu item's handler, so it gets the same row-count check,
    ''' the block on rows flagged in column 12, and the confirmation prompt.
    ''' </summary>
    Private Sub DGX_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
        If e.KeyCode = Keys.Delete Then
            HapusToolStripMenuItem.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Caps the height so the form fits under the parent's ribbon and status strip. For example, a
    ''' parent 900 high with a 150 ribbon and a 25 status strip gives 900-150-25-30 = 695.
    ''' </summary>
    Private Sub Sales_List_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        StyleManager.ManagerStyle = My.Settings.Style

        ' Each style number from 0 to 9 has its own background color; any other value leaves the
        ' current color.
        If My.Settings.Style = 0 Then Me.BackColor = Color.FromArgb(194, 217, 247)
        If My.Settings.Style = 1 Then Me.BackColor = Color.FromArgb(202, 205, 214)
        If My.Settings.Style = 2 Then Me.BackColor = Color.FromArgb(125, 125, 125)
        If My.Settings.Style = 3 Then Me.BackColor = Color.FromArgb(238, 243, 250)
        If My.Settings.Style = 4 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 5 Then Me.BackColor = Color.FromArgb(207, 221, 238)
        If My.Settings.Style = 6 Then Me.BackColor = Color.FromArgb(211, 211, 211)
        If My.Settings.Style = 7 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 8 Then Me.BackColor = Color.FromArgb(208, 215, 226)
        If My.Settings.Style = 9 Then Me.BackColor = Color.White

        ' A theme name that matches none of these branches leaves the background image as it is.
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

        ' These entries are column names: the search handler inserts the combo text directly into
        ' its WHERE clause.
        With cboCari
            .Items.Add("Nama")
            .Items.Add("NoFaktur")
            .Text = "Nama"
        End With

        dtDari.Value = Date.Today.Date
        dtSampai.Value = Date.Today.Date
        ' dtTanggal holds the target date for btnMultiUpdate.
        dtTanggal.Text = Date.Today.Date
        chkTerkirim.Checked = False
        txtCari.Select()

        ' Fills the grid with today's orders as soon as the form opens.
        Call btnRefresh.PerformClick()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens Sales_Order with no row copied in, for entering a new order.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        With Sales_Order
            .Jenis_Sales = "New"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub EditDataToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditDataToolStripMenuItem1.Click
        If DGX.RowCount > 0 Then
            ' When column 12 is True the order can no longer be edited.
            If DGX.Item(12, DGX.CurrentRow.Index).Value = True Then
                MsgBox("Order Sudah Terkirim, Perubahan Tidak Diizinkan.", MsgBoxStyle.Critical)
            Else
                Call EDIT()
            End If
        End If
    End Sub

    Private Sub KirimToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KirimToolStripMenuItem.Click
        If DGX.RowCount > 0 Then
            ' An order already flagged in column 12 cannot be loaded into an invoice again.
            If DGX.Item(12, DGX.CurrentRow.Index).Value = True Then
                MsgBox("Order Sudah Terkirim, Pengiriman Ulang Tidak Diizinkan.", MsgBoxStyle.Critical)
            Else
                Call KIRIM()
            End If
        End If
    End Sub

    Private Sub HapusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HapusToolStripMenuItem.Click
        If DGX.RowCount > 0 Then
            ' The full delete is refused for orders flagged in column 12; HapusOrderSaja has no
            ' such check.
            If DGX.Item(12, DGX.CurrentRow.Index).Value = True Then
                MsgBox("Order Sudah Terkirim, Penghapusan Tidak Diizinkan.", MsgBoxStyle.Critical)
            Else
                Msg = MsgBox("Apakah Anda Yakin Akan Menghapus Order Nomor " & DGX.Item(0, DGX.CurrentRow.Index).Value & "?", MsgBoxStyle.YesNo, "Confirm")
                If Msg = vbYes Then
                    ' Order of steps matters: history is written from the detail rows before they
                    ' are deleted, and CEK_Kirim reads Terkirim before the head order row is
                    ' removed. Columns 0 and 9 are read from the grid, which still shows the old
                    ' row until the refresh at the end rebinds it.
                    Call INS_MANY_History()
                    Call CEK_Kirim()
                    Call DEL_JualDetailOrder()
                    Call DEL_JualHeadOrder()
                    If Status_Kirim = False Then
                        Call DEL_JualHead()
                        Call DEL_JualDetail()
                        ' A journal number of "Auto" keeps the journal rows. Any other value
                        ' deletes them, lines first and then the header.
                        If DGX.Item(9, DGX.CurrentRow.Index).Value <> "Auto" Then
                            Call DELETE_DETAIL_JURNAL()
                            Call DELETE_HEAD_JURNAL()
                        End If
                    End If
                    Call btnRefresh.PerformClick()
                End If
            End If
        End If
    End Sub

    Private Sub AddToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToolStripMenuItem.Click
        btnNew.PerformClick()
    End Sub

    Private Sub txtCari_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCari.KeyDown
        If e.KeyCode = Keys.Enter Then
            If DGX.RowCount > 0 Then
                DGX.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Re-queries on every keystroke. The chosen search column goes into the SQL as is, while
    ''' quotes in the search text are doubled, so O'Neil is matched as O''Neil.
    ''' </summary>
    Private Sub txtCari_TextChanged(sender As Object, e As System.EventArgs) Handles txtCari.TextChanged
        If chkTerkirim.Checked = False Then
            strSQLJualHeadOrder = "Select * From Jual_HeadOrder Where SalesType='Faktur' " & _
                                  "AND TglOrder Between '" & dtDari.Text & "' AND '" & dtSampai.Text & "' AND " & cboCari.Text & " Like '%" & txtCari.Text.Replace("'", "''") & "%' " & _
                                  " AND Terkirim=0 Order By NoFaktur"
        Else : strSQLJualHeadOrder = "Select * From Jual_HeadOrder Where SalesType='Faktur' " & _
          "AND TglOrder Between '" & dtDari.Text & "' AND '" & dtSampai.Text & "' AND " & cboCari.Text & " Like '%" & txtCari.Text.Replace("'", "''") & "%' " & _
                                  " Order By NoFaktur"
        End If

        System.Windows.Forms.Application.DoEvents()
        Call SELECT_JualHeadOrder()
        Call DGX_JualHeadOrder()
        Call FORMAT_DGX()
    End Sub

    ''' <summary>
    ''' Sends focus back to the search box after a new search column is picked.
    ''' </summary>
    Private Sub cboCari_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboCari.SelectedIndexChanged
        txtCari.Select()
    End Sub

    ''' <summary>
    ''' Removes only the order's detail and head rows; sale, journal and history rows are left
    ''' untouched.
    ''' </summary>
    Private Sub HapusOrderSajaToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles HapusOrderSajaToolStripMenuItem.Click
        If DGX.RowCount > 0 Then
            Msg = MsgBox("Apakah Anda Yakin Akan Menghapus Order Nomor " & DGX.Item(0, DGX.CurrentRow.Index).Value & "?", MsgBoxStyle.YesNo, "Confirm")
            If Msg = vbYes Then
                Call CEK_Kirim()
                Call DEL_JualDetailOrder()
                Call DEL_JualHeadOrder()
                Call btnRefresh.PerformClick()
            End If
        End If
    End Sub

    Private Sub UbahTanggalOrderDanTanggalKirimPerHariIniToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles UbahTanggalOrderDanTanggalKirimPerHariIniToolStripMenuItem.Click
        Try
            Dim cmd = New SqlClient.SqlCommand

            With cmd
                .CommandText = "UPDATE JualHeadOrder SET TglOrder='" & Date.Today.Date & "',TglKirim='" & Date.Today.Date & "' WHERE NoFaktur=@NoFaktur"
                .Parameters.AddWithValue("@NoFaktur", DGX.Item(0, DGX.CurrentRow.Index).Value)
                Call ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                .CommandText = "UPDATE JualDetailOrder SET TglFak='" & Date.Today.Date & "' WHERE NoFak=@NoFaktur"
                Call ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With

            ' Shown once both updates have returned without throwing.
            MsgBox("Update Sukses", MsgBoxStyle.Information)
        Catch ex As Exception
            Call HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

    End Sub

    ''' <summary>
    ''' Overwrites the shared query with unsent orders in the date range, whatever the checkbox
    ''' says. It then moves every listed order, detail rows first and head second, to the dtTanggal
    ''' date.
    ''' </summary>
    Private Sub btnMultiUpdate_Click(sender As Object, e As System.EventArgs) Handles btnMultiUpdate.Click
        strSQLJualHeadOrder = "Select * From Jual_HeadOrder Where SalesType='Faktur' " & _
                              "AND TglOrder Between '" & dtDari.Text & "' AND '" & dtSampai.Text & "' AND Terkirim=0 Order By NoFaktur"
        Call SELECT_JualHeadOrder()

        ' With no rows it exits before the wait cursor is set, so the cursor needs no reset.
        If dtJualHeadOrder.Rows.Count <= 0 Then
            MsgBox("Tidak Ada Data Data", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        Dim NoFak As String
        Dim row As DataRow
        For Each row In dtJualHeadOrder.Rows
            Application.DoEvents()
            NoFak = row.Item(0)

            ' A fresh command per order keeps just one @NoFak parameter bound. Setting the
            ' parameter before the command text is fine because the text is only read when the
            ' command executes.
            Dim cmd As New SqlClient.SqlCommand

            With cmd
                .Parameters.AddWithValue("@NoFak", NoFak)
                .CommandText = "UPDATE JualDetailOrder SET TglFak='" & dtTanggal.Text & "' WHERE NoFak=@NoFak"
                Call ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                .CommandText = "UPDATE JualHeadOrder SET TglOrder='" & dtTanggal.Text & "',TglKirim='" & dtTanggal.Text & "' WHERE NoFaktur=@NoFak"
                Call ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
        Next

        ' Rebuilds the list using the checkbox and date range, so moved orders drop out when their
        ' new date falls outside that range.
        Call btnRefresh.PerformClick()

        Cursor = Cursors.Default
        MsgBox("Perubahan Sukses Sukses.", MsgBoxStyle.Information)
        Call btnRefresh.PerformClick()

    End Sub
End Class
