''' <summary>
''' Lists purchase-order headers for a date range in the DGX grid and hands a chosen order to the PO
''' form for editing, removes it, or opens PO for a new order. The refresh handler builds the shared
''' query text strSQLPOHead, then SELECT_POHead fills the shared table dtPOHead from it, DGX_POHead
''' binds that table and FORMAT_DGX styles the columns, always in that order. The delete and edit
''' paths take their invoice key from column 0 of the grid's current row, so they must run while
''' that row is still selected. Loading the form sets both dates to today and runs one refresh.
''' </summary>
Public Class PO_List
    ''' <summary>
    ''' Only the value "From List Supplier" changes behaviour: the refresh is then narrowed to the
    ''' supplier code in Supplier_List.Kode_S, and any other value lists orders of every supplier.
    ''' </summary>
    Public PO_State As String

    Public Sub SELECT_POHead()
        Try
            ' strSQLPOHead must already hold the query text; the refresh handler sets it just
            ' before calling here.
            DTCreate(strSQLPOHead, dtPOHead)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Public Sub DGX_POHead()
        With DGX
            .DataBindings.Clear()
            .DataSource = dtPOHead
        End With
    End Sub

    Public Sub DEL_POHead()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .CommandText = "DELETE FROM POHead WHERE NoFaktur=@NoFaktur"
            .Parameters.Clear()
            ' Needs a current row; the KeyDown handler checks for one before calling this and
            ' DEL_PODetail.
            .Parameters.AddWithValue("@NoFaktur", DGX.Item(0, DGX.CurrentRow.Index).Value)
        End With
        Try
            ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Public Sub DEL_PODetail()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .CommandText = "DELETE FROM PODetail WHERE NoFak=@NoFak"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFak", DGX.Item(0, DGX.CurrentRow.Index).Value)
        End With
        Try
            ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Public Sub DGX_to_TEXT()
        With PO
            ' Tells PO it is editing a stored order, the counterpart of "New" set in btnNew_Click.
            .Jenis_PO = "Edit"
            ' Indices follow the column order of the join query in the refresh handler: 0
            ' NoFaktur, 1 TglFaktur, 2 JTempo, 3 Supplier, 5 Total, 6 Discount, 7 Disc_Akhir, 8
            ' Bayar, 9 Sisa; index 4, the supplier name, is not copied.
            .txtNoFak.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
            .dtTanggal.Text = DGX.Item(1, DGX.CurrentRow.Index).Value
            .txtJT.Text = DGX.Item(2, DGX.CurrentRow.Index).Value
            ' Whole days from invoice date to due date: a due date 30 days after the invoice date
            ' gives 30, and one before it gives a negative count.
            .txtJW.Text = DateDiff(DateInterval.Day, DGX.Item(1, DGX.CurrentRow.Index).Value, DGX.Item(2, DGX.CurrentRow.Index).Value)
            .txtKode_S.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
            ' Each amount column must hold a number for CDec; the format groups thousands and
            ' keeps two decimals, so 1234.5 shows as 1,234.50.
            .txtTotal.Text = Format(CDec(DGX.Item(5, DGX.CurrentRow.Index).Value), "###,##0.#0")
            .txtTotalDisc.Text = Format(CDec(DGX.Item(6, DGX.CurrentRow.Index).Value), "###,##0.#0")
            .txtDiscAkhir.Text = Format(CDec(DGX.Item(7, DGX.CurrentRow.Index).Value), "###,##0.#0")
            .txtBayar.Text = Format(CDec(DGX.Item(8, DGX.CurrentRow.Index).Value), "###,##0.#0")
            .txtSisa.Text = Format(CDec(DGX.Item(9, DGX.CurrentRow.Index).Value), "###,##0.#0")
            ' Subtracts only column 6 (Discount) from column 5 (Total): a Total of 1000 and a
            ' Discount of 100 show 900.00.
            .txtGrandTotal.Text = Format(CDec(DGX.Item(5, DGX.CurrentRow.Index).Value - DGX.Item(6, DGX.CurrentRow.Index).Value), "###,##0.#0")
            ' PPN is looked up by column name rather than by index.
            .cboPPN.Text = DGX.Item("PPN", DGX.CurrentRow.Index).Value
        End With
    End Sub

    Public Sub Detail_to_DetailTemp()
        ' A new command each call, so parameters added on an earlier call are not carried over on
        ' the shared cmdPODetailTemp.
        cmdPODetailTemp = New SqlClient.SqlCommand
        With cmdPODetailTemp
            ' Copies the selected invoice's detail lines from PO_Detail into PODetailTemp, putting
            ' Nama into NamaBrg; DISTINCT drops rows that repeat exactly in the source.
            .CommandText = "INSERT INTO PODetailTemp(NoFak,Idx,TglFak,KodeBrg,NamaBrg,HPP,Discount,Qty,Satuan,SubTotal,SubDiscount,UserID,Lokasi,Keterangan) SELECT DISTINCT NoFak,Idx,TglFak,KodeBrg,Nama,HPP,Discount,Qty,Satuan,SubTotal,SubDiscount,UserID,Lokasi,Keterangan FROM PO_Detail WHERE NoFak=@NoFak"
            .Parameters.AddWithValue("@NoFak", DGX.Item(0, DGX.CurrentRow.Index).Value)
            Try
                ExecuteNonQuerySafe(cmdPODetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    Public Sub FORMAT_DGX()
        With DGX
            ' Cells change only from code, so the user cannot type into the list.
            .EditMode = DataGridViewEditMode.EditProgrammatically
            ' Alternating rows take the form's back color, which Load sets from the style setting.
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            ' Columns are found by name, so the bound query must return every one named here; if
            ' one is absent, Columns returns Nothing and the following member access throws.
            .Columns("NoFaktur").Width = 90
            .Columns("TglFaktur").Width = 70
            .Columns("JTempo").Width = 70
            .Columns("Supplier").Visible = False
            .Columns("Nama").Width = 200
            .Columns("Nama").HeaderText = "Supplier"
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
            .Columns("PPN").Width = 70
        End With
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If PO_State = "From List Supplier" Then
            ' Both dates come from the pickers' text, and quotes in the supplier code are doubled
            ' so the value stays inside its SQL literal.
            strSQLPOHead = "Select * From PO_Head Where TglFaktur BETWEEN '" & dtDari.Text & "' AND '" & dtSampai.Text & "' AND Supplier='" & Replace(Supplier_List.Kode_S, "'", "''") & "' Order By NoFaktur"
        Else
            ' The join adds the supplier name as Nama, which FORMAT_DGX shows under the header
            ' "Supplier" while hiding the code column.
            strSQLPOHead = "SELECT     dbo.POHead.NoFaktur, dbo.POHead.TglFaktur, dbo.POHead.JTempo, dbo.POHead.Supplier, dbo.Supplier.Nama AS Nama, dbo.POHead.Total, dbo.POHead.Discount, dbo.POHead.Disc_Akhir, dbo.POHead.Bayar, dbo.POHead.Sisa, dbo.POHead.PPN, dbo.POHead.Kas_ID " & _
            "FROM         dbo.POHead INNER JOIN " & _
                                  "dbo.Supplier ON dbo.POHead.Supplier = dbo.Supplier.Kode " & _
            "Where TglFaktur BETWEEN '" & dtDari.Text & "' AND '" & dtSampai.Text & "' Order By NoFaktur"
        End If
        ' Query, bind, then format: FORMAT_DGX needs the columns that only exist once dtPOHead is
        ' bound.
        Call SELECT_POHead()
        Call DGX_POHead()
        Call FORMAT_DGX()
    End Sub

    Private Sub DGX_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        ' Without a current row there is no invoice to open.
        If DGX.CurrentRow Is Nothing Then Exit Sub
        PO.btnSimpan.Enabled = True
        Call DGX_to_TEXT()
        ' The header fields and the temp detail copy are filled before PO is shown and before
        ' INS_DGX and SUM_DB are called on it.
        Call Detail_to_DetailTemp()
        PO.MdiParent = MDI_Parent
        PO.Show()
        PO.INS_DGX()
        PO.SUM_DB()
    End Sub

    Private Sub DGX_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' Editing is a shared flag; without it the Delete key only shows a warning.
            If Editing Then
                If DGX.CurrentRow Is Nothing Then Exit Sub
                Msg = MsgBox("Apakah Anda Yakin Akan Menghapus Transaksi PemPOan Nomor " & DGX.Item(0, DGX.CurrentRow.Index).Value & "?", MsgBoxStyle.YesNo, "Confirm")
                If Msg = vbYes Then
                    ' Detail rows are removed first, then the header, both keyed by the
                    ' still-selected row; the refresh comes last because it rebinds the grid and
                    ' the selection changes.
                    Call DEL_PODetail()
                    Call DEL_POHead()
                    btnRefresh.PerformClick()
                End If
            Else
                MsgBox("Anda Tidak Memiliki Hak Untuk Melakukan Penghapusan Data.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub

    Private Sub PO_List_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Keeps the form inside the parent's client space: a parent 800 high with a 150 ribbon and
        ' a 22 status strip caps the form at 598.
        If Me.Size.Height > (My.Forms.MDI_Parent.Height - My.Forms.MDI_Parent.ribbonControl.Height - My.Forms.MDI_Parent.StatusStrip.Height - 30) Then
            Me.Size = New Size(Me.Width, (My.Forms.MDI_Parent.Height - My.Forms.MDI_Parent.ribbonControl.Height - My.Forms.MDI_Parent.StatusStrip.Height - 30))
        End If

        ' Style values 0 to 9 pick a back color; any other value leaves the color unchanged.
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
        ' A theme name not listed here leaves the current background image in place.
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

        ' Both pickers start at today, so the first refresh lists only today's orders.
        dtDari.Text = Date.Today.Date
        dtSampai.Text = Date.Today

        btnRefresh.PerformClick()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        PO.Jenis_PO = "New"
        ' A new order starts with supplier code "000".
        PO.txtKode_S.Text = "000"
        ' Joined to MDI_Parent before it is shown: joined in its Load, Mono makes its window anew
        ' and keeps painting the old one after the form is closed.
        PO.MdiParent = MDI_Parent
        PO.Show()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub Menu_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles Menu.ItemClicked
        ' Any item clicked in Menu acts as the New button.
        btnNew.PerformClick()
    End Sub
End Class
