' Lists purchase invoice headers in a grid and lets the user open, delete or pick one, with
' Purchase_State deciding both the query and what a double-click does. btnRefresh_Click builds
' strSQLBeliHead, then SELECT_BeliHead fills the shared Ds, DGX_BeliHead binds it, and FORMAT_DGX
' styles the named columns, so the three must run in that order. Other code reads the current row
' by column position: 0 is the invoice number, 1 the invoice date, 11 the remaining balance and 13
' the paid flag. Editing copies the header onto the Purchase form and its details into
' BeliDetailTemp before that form is shown.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Public Class Purchase_List
    ''' <summary>
    ''' Set by the caller before the form loads. "From List Supplier", "From Hutang" and "From
    ''' Purchase_Return" each select a filter, and the last two also turn a double-click into
    ''' picking an invoice; any other value, Nothing included, gives the plain date-range list.
    ''' </summary>
    Public Purchase_State As String
    Public Sub SELECT_BeliHead()
        Try
            ' Runs whatever query btnRefresh_Click last put in strSQLBeliHead, storing the result
            ' under the table name "BeliHead" that DGX_BeliHead binds through DataMember.
            Ds = DataTableFromAdapter(strSQLBeliHead, "BeliHead")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Public Sub DGX_BeliHead()
        With DGX
            .DataBindings.Clear()
            ' Unbound first: under Mono a grid showing rows that is handed a new source reads them
            ' through the old binding and fails.
            .DataSource = Nothing
            .DataSource = Ds.DefaultViewManager
            .DataMember = "BeliHead"
        End With
    End Sub
    Public Sub DEL_BeliHead()
        Dim cmdh As New SqlCommand
        With cmdh
            .CommandText = "DELETE FROM BeliHead WHERE NoFaktur=@NoFaktur"
            .Parameters.Clear()
            ' Column 0 of the current row is the invoice number, the header key here.
            .Parameters.AddWithValue("@NoFaktur", DGX(0, DGX.CurrentRow.Index).Value)
        End With
        Try
            ExecuteNonQuerySafe(cmdh, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            ' Logged only after the delete call returns, passing the table, key column, key value
            ' and the action "Delete".
            Uploader_INS("BeliHead", "NoFaktur", DGX(0, DGX.CurrentRow.Index).Value, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Public Sub DEL_BeliDetail()
        Dim cmdd As New SqlCommand
        With cmdd
            ' The detail table keys on NoFak, not NoFaktur, but the value is still column 0 of the
            ' current header row.
            .CommandText = "DELETE FROM BeliDetail WHERE NoFak=@NoFak"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFak", DGX(0, DGX.CurrentRow.Index).Value)
        End With
        Try
            ExecuteNonQuerySafe(cmdd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Uploader_INS("BeliDetail", "NoFak", DGX(0, DGX.CurrentRow.Index).Value, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Public Sub DGX_to_TEXT()
        Dim f As Purchase = My.Forms.Purchase
        With f
            .Jenis_Purchase = "Edit"
            .Fill_cboAkun()
            ' Fill_cboAkun runs first so cboAkun already holds its items when SelectedValue is set
            ' at the end.
            .txtNoFak.Text = DGX(0, DGX.CurrentRow.Index).Value
            .dtTanggal.Text = DGX(1, DGX.CurrentRow.Index).Value
            .txtJT.Text = DGX(2, DGX.CurrentRow.Index).Value
            ' The term in days is the due date minus the invoice date, for example 1 March to 31
            ' March gives 30.
            .txtJW.Text = DateDiff(DateInterval.Day, DGX(1, DGX.CurrentRow.Index).Value, DGX(2, DGX.CurrentRow.Index).Value)
            .txtKode_S.Text = DGX(3, DGX.CurrentRow.Index).Value
            .txtTotal.Text = Format(CDec(DGX(5, DGX.CurrentRow.Index).Value), "###,##0.#0")
            .txtTotalDisc.Text = Format(CDec(DGX(6, DGX.CurrentRow.Index).Value), "###,##0.#0")
            .txtDiscAkhir.Text = Format(CDec(DGX(7, DGX.CurrentRow.Index).Value), "###,##0.#0")
            .txtBayar.Text = Format(CDec(DGX(8, DGX.CurrentRow.Index).Value), "###,##0.#0")
            .txtSisa.Text = Format(CDec(DGX(9, DGX.CurrentRow.Index).Value), "###,##0.#0")
            ' The grand total is Total (column 5) minus Discount (column 6), so 1,000,000 and
            ' 50,000 give 950,000; the final discount in column 7 is not subtracted here.
            .txtGrandTotal.Text = Format(CDec(DGX(5, DGX.CurrentRow.Index).Value - DGX(6, DGX.CurrentRow.Index).Value), "###,##0.#0")
            .txtJurnal_ID.Text = DGX(12, DGX.CurrentRow.Index).Value
            .cboPPN.Text = DGX(14, DGX.CurrentRow.Index).Value
            .cboAkun.SelectedValue = DGX(15, DGX.CurrentRow.Index).Value
        End With
    End Sub
    Public Sub Detail_to_DetailTemp()
        cmdBeliDetailTemp = New SqlCommand
        With cmdBeliDetailTemp
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFak", DGX(0, DGX.CurrentRow.Index).Value)
            ' Earlier temp rows for this invoice are cleared first so that the copy below does not
            ' add a second set.
            .CommandText = "DELETE FROM BeliDetailTemp WHERE NoFak=@NoFak"
            ExecuteNonQuerySafe(cmdBeliDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFak", DGX(0, DGX.CurrentRow.Index).Value)
            ' DISTINCT drops exact duplicate rows from Beli_Detail, and its Nama column lands in
            ' NamaBrg.
            .CommandText = "INSERT INTO BeliDetailTemp(NoFak,Idx,TglFak,KodeBrg,NamaBrg,HPP,Discount,Qty,Satuan,SubTotal,SubDiscount,UserID,Lokasi) SELECT DISTINCT NoFak,Idx,TglFak,KodeBrg,Nama,HPP,Discount,Qty,Satuan,SubTotal,SubDiscount,UserID,Lokasi FROM Beli_Detail WHERE NoFak=@NoFak"
            Try
                ExecuteNonQuerySafe(cmdBeliDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    Public Sub FORMAT_DGX()
        With DGX
            ' Alternating rows take the form's back colour, which Purchase_List_Load sets from the
            ' style before its first refresh.
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            ' Columns are looked up by name, so this only works after DGX_BeliHead has bound a
            ' result with these columns.
            .Columns("NoFaktur").Width = 90
            .Columns("TglFaktur").Width = 70
            .Columns("JTempo").Width = 70
            .Columns("Supplier").Visible = False
            .Columns("Nama").Width = 100
            .Columns("Nama").HeaderText = "Supplier"
            .EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            With .Columns("Total")
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns("Discount")
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns("Disc_Akhir")
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns("Bayar")
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns("Sisa")
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            .Columns("Jurnal_ID").Visible = False
            With .Columns("Lunas")
                .Width = 50
                ' Moves the paid flag to display slot 14 without changing its column index, which
                ' the code elsewhere reads as 13.
                .DisplayIndex = 14
                .ReadOnly = False
            End With
            With .Columns("Hutang")
                .HeaderText = "Hutang+Retur"
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns("Sisa_Faktur")
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
                .ReadOnly = False
            End With
            .Columns("PPN").Width = 70
        End With
    End Sub
    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        If Purchase_State = "From List Supplier" Then
            ' Single quotes in the supplier code are doubled so that it stays inside the SQL
            ' literal: A'B is written as A''B.
            strSQLBeliHead = "Select * From Beli_Head Where TglFaktur BETWEEN '" & dtDari.Text & "' AND '" & dtSampai.Text & "' AND Supplier='" & Replace(Supplier_List.Kode_S, "'", "''") & "' Order By NoFaktur"
        ElseIf Purchase_State = "From Hutang" Then
            ' Debt mode ignores the date range and lists only this supplier's invoices that are
            ' not yet paid.
            strSQLBeliHead = "Select * From Beli_Head Where Supplier='" & Replace(Hutang_Faktur.txtKode_S.Text, "'", "''") & "' AND Lunas=0 Order By NoFaktur"
        ElseIf Purchase_State = "From Purchase_Return" Then
            strSQLBeliHead = "Select * From Beli_Head Where TglFaktur BETWEEN '" & dtDari.Text & "' AND '" & dtSampai.Text & "' AND Supplier='" & Replace(Purchase_Return.txtKode_S.Text, "'", "''") & "' Order By NoFaktur"
        Else
            strSQLBeliHead = "Select * From Beli_Head Where TglFaktur BETWEEN '" & dtDari.Text & "' AND '" & dtSampai.Text & "' Order By NoFaktur"
        End If
        ' Query, bind and format must run in this order, because formatting looks up the columns
        ' by name.
        SELECT_BeliHead()
        DGX_BeliHead()
        FORMAT_DGX()
    End Sub
    Private Sub DGX_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        ' An empty list has no current row to pick, whatever the mode.
        If DGX.CurrentRow Is Nothing Then Exit Sub
        ' In debt mode the invoice number and its remaining balance from column 11 go back to
        ' Hutang_Faktur, which also keeps that balance in Sisa_Awal. Focus moves to the amount box
        ' and this list closes.
        If Purchase_State = "From Hutang" Then
            With Hutang_Faktur
                .txtNoFakBeli.Text = DGX(0, DGX.CurrentRow.Index).Value
                .txtNominal.Text = DGX(11, DGX.CurrentRow.Index).Value
                .Sisa_Awal = CDbl(DGX(11, DGX.CurrentRow.Index).Value)
                .txtNominal.Select()
            End With
            Me.Close()
        ElseIf Purchase_State = "From Purchase_Return" Then
            ' In return mode the chosen invoice and its remaining balance go to Purchase_Return,
            ' and focus moves to the item code.
            With Purchase_Return
                .txtNoFakBeli.Text = DGX(0, DGX.CurrentRow.Index).Value
                .Sisa_Faktur = CDbl(DGX(11, DGX.CurrentRow.Index).Value)
                .txtKodeBrg.Select()
            End With
            Me.Close()
        Else
            ' CekLock is given the invoice date, and a True result stops the edit.
            If CekLock(DGX("TglFaktur", DGX.CurrentRow.Index).Value) Then Exit Sub
            ' When Purchase_Form_Status is 1, the Purchase form is only shown and brought to the
            ' front, without loading this invoice into it.
            If Purchase_Form_Status = 1 Then
                Purchase.Show()
                Purchase.BringToFront()
            Else
                If Editing Then
                    Purchase.btnSimpan.Enabled = True
                    ' The header is filled and the details are copied to the temp table before the
                    ' form is shown. INS_DGX and SUM_DB run after Show, so they work from the rows
                    ' that were just copied.
                    DGX_to_TEXT()
                    Detail_to_DetailTemp()
                    Purchase.MdiParent = MDI_Parent
                    Purchase.Show()
                    Purchase.INS_DGX()
                    Purchase.SUM_DB()
                Else
                    MsgBox("Anda Tidak Memiliki Hak Untuk Melakukan Perubahan Data.", MsgBoxStyle.Exclamation)
                End If
            End If
        End If
    End Sub
    Private Sub DGX_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellEndEdit
        Try
            Dim CmdEndEdit As New SqlCommand
            With CmdEndEdit
                .Parameters.Clear()
                ' Reads from the current row rather than from e, and writes back both the
                ' remaining balance (column 11) and the paid flag (column 13) whichever cell was
                ' edited.
                .Parameters.AddWithValue("@NoFaktur", DGX(0, DGX.CurrentRow.Index).Value)
                .Parameters.AddWithValue("@Sisa_Faktur", DGX(11, DGX.CurrentRow.Index).Value)
                .Parameters.AddWithValue("@Lunas", DGX(13, DGX.CurrentRow.Index).Value)
                .CommandText = "UPDATE BeliHead SET Sisa_Faktur=@Sisa_Faktur,Lunas=@Lunas WHERE NoFaktur=@NoFaktur"
                ExecuteNonQuerySafe(CmdEndEdit, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Private Sub DGX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' OrElse skips the TglFaktur read when the grid has no current row, and CekLock can
            ' block the delete just as it blocks an edit.
            If DGX.CurrentRow Is Nothing OrElse CekLock(DGX("TglFaktur", DGX.CurrentRow.Index).Value) Then Exit Sub
            If Editing Then
                Msg = MsgBox("Apakah Anda Yakin Akan Menghapus Transaksi Pembelian Nomor " & DGX(0, DGX.CurrentRow.Index).Value & "?", MsgBoxStyle.YesNo, "Confirm")
                If Msg = MsgBoxResult.Yes Then
                    ' Details go before the header, and both use the current row's invoice number;
                    ' the refresh then re-runs the query for the same state.
                    DEL_BeliDetail()
                    DEL_BeliHead()
                    btnRefresh.PerformClick()
                End If
            Else
                MsgBox("Anda Tidak Memiliki Hak Untuk Melakukan Penghapusan Data.", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub
    Private Sub Purchase_List_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Caps the height to the parent's height minus the ribbon, the status strip and 30. With a
        ' parent of 800, a ribbon of 150 and a strip of 25, a 700-high form shrinks to 595.
        If Me.Size.Height > (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30) Then Me.Size = New System.Drawing.Size(Me.Width, (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30))
        StyleManager.ManagerStyle = My.Settings.Style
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

        ' A theme name that matches none of these leaves the background image as it was.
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
        ' Both ends start at today, so the first refresh lists only today's invoices, and it runs
        ' last so FORMAT_DGX sees the back colour set above.
        dtDari.Text = Date.Today.Date
        dtSampai.Text = Date.Today
        btnRefresh.PerformClick()

    End Sub

    Private Sub btnNew_Click(sender As System.Object, e As System.EventArgs) Handles btnNew.Click
        ' "New" marks a fresh invoice, and supplier code "000" is put in as its starting value.
        Purchase.Jenis_Purchase = "New"
        Purchase.txtKode_S.Text = "000"
        Purchase.Fill_cboAkun()
        ' Joined to MDI_Parent before it is shown: joined in its Load, Mono makes its window anew
        ' and keeps painting the old one after the form is closed.
        Purchase.MdiParent = MDI_Parent
        Purchase.Show()
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub Menu_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles Menu.ItemClicked
        ' Any item in this menu does the same as the New button.
        btnNew.PerformClick()
    End Sub
End Class
