' Runs the sales invoice form: loading it, editing invoice lines in the grid, and closing or
' cancelling the invoice. Sales_Load applies look-and-feel and option settings, binds the location
' and account combos, and prepares a blank invoice when Jenis_Sales is "New". Grid edits form a
' pair of steps. CellBeginEdit records the row's old quantity in Qty_Lama, and DGX_Edited later
' compares the new quantity with Stock + Qty_Lama, writes the line to JualDetailTemp, reloads the
' grid and recalculates totals. Close, cancel and row delete all use the same rollback steps in a
' fixed order, ending with deletion of the temporary detail rows.
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports tik4net
Imports tik4net.Objects
Imports tik4net.Objects.Ip.Hotspot
Imports tik4net.Objects.Ip.Dhcp


Partial Public Class Sales_Faktur
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Runs on every load, so every setting change below takes effect the next time the form opens.
    ''' </summary>
    Private Sub Sales_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Keeps the form inside the parent's free area, with a 30-pixel margin. For example, a
        ' parent height of 900, a ribbon of 150 and a status strip of 25 give a limit of 695, so
        ' an 800-high form shrinks to 695 and keeps its width.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 _
            Then Me.Size = New System.Drawing.Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)

        ' Each style index from 0 to 9 has its own back color, and any other value leaves the
        ' current color in place.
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

        ' This comes after the style chain, so it copies the final form color.
        txtSatuanStandard.BackColor = Me.BackColor

        ' Theme names must match exactly. An unknown name leaves the background image as it is,
        ' and only "None" removes it.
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

        ' Any value other than "Rupiah" selects percent discount.
        If My.Settings.Standard_Disc = "Rupiah" Then
            rdoRP.Checked = True
        Else
            rdoPercent.Checked = True
        End If

        lblNaper.Text = Naper

        If My.Settings.Usaha_Jasa Then
            grpInfo.Visible = True
        Else
            grpInfo.Visible = False
        End If

        If My.Settings.HPP Then
            txtHPP.Visible = True
        Else
            txtHPP.Visible = False

        End If

        chkHistory.Checked = My.Settings.HistoryHarga

        ' Kode is both the display and the value column. Text is set after binding, so the default
        ' location is chosen from the bound rows.
        With cboLocation
            .DataSource = dtLokasi
            .DisplayMember = "Kode"
            .ValueMember = "Kode"
            .Text = My.Settings.Location
        End With

        ' Clearing first stops repeated loads from duplicating entries. DGX_Edited checks for the
        ' exact text "Standard".
        With cboHarga
            .Items.Clear()
            .Items.Add("Standard")
            .Items.Add("Grosir")
            .Items.Add("Grosir Special")
            .Items.Add("Grosir DO")
            .Items.Add("Internal")

        End With

        ' A new sale resets Kas_ID, so no previous invoice's account carries over.
        If Jenis_Sales = "New" Then
            SELECT_Salesman()
            Kas_ID = Nothing
        End If


        With cboAkun
            .DataSource = dtAkun
            .DisplayMember = "NamaAkun"
            .ValueMember = "KodeAkun"

            ' An existing sale reuses Kas_ID. If that value is not in the list (SelectedIndex -1),
            ' or the assignment throws, the account falls back to MDI_Parent.Kas.
            If Jenis_Sales = "New" Then
                .SelectedValue = MDI_Parent.Kas
            Else
                Try
                    .SelectedValue = Kas_ID
                    If .SelectedIndex = -1 Then .SelectedValue = MDI_Parent.Kas
                Catch ex As Exception
                    .SelectedValue = MDI_Parent.Kas
                End Try
            End If
        End With


        ' FIRST_LOAD runs only for new sales, and only after the account combo is bound.
        If Jenis_Sales = "New" Then
            FIRST_LOAD()
        End If

        lblUserID.Text = User_ID
        lblUserName.Text = User_Name
        Sales_Form_Status2 = 1

        If Not My.Settings.MultiLocation Then
            cboLocation.Enabled = False
        End If

        If My.Settings.PopulateCombo Then
            ' DoEvents lets the form finish painting before Populate_Combo runs.
            Application.DoEvents()
            Populate_Combo()
        End If

        ' The price box is read-only only when Auto_Price is on and ManualPrice is false. Every
        ' other combination allows typing.
        If My.Settings.Auto_Price Then

            If Not ManualPrice Then
                txtHarga.ReadOnly = True
            Else
                txtHarga.ReadOnly = False
            End If
        Else
            txtHarga.ReadOnly = False
        End If

    End Sub

    ''' <summary>
    ''' Status_Trx is read right after CEK_DETAIL, so that call must come first. A saved invoice
    ''' closes only when the grand total and payment texts are identical strings, so "100,000" and
    ''' "100000" do not match.
    ''' </summary>
    Protected Overridable Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click

        CEK_DETAIL()

        If Status_Trx = "OK" Then
            If txtGrandTotal.Text = txtBayar.Text Then
                DEL_JualDetailTemp()
                Me.Close()
            Else
                MsgBox("Tidak Bisa Dilanjutkan. Transaksi belum tersimpan.", MsgBoxStyle.Critical, Nothing)
            End If
        Else

            ' An unsaved invoice is rolled back in this order: history, Update_Many, temporary
            ' detail rows, then the head row. An empty grid skips the confirmation, and a Msg of 1
            ' is the OK button.
            If DGX.RowCount > 0 Then
                Msg = MsgBox("Transaksi Penjualan Nomor " & txtNoFak.Text & " Belum Disimpan, Apakah Akan Dibatalkan..?", MsgBoxStyle.OkCancel, Nothing)

                If Msg = 1 Then
                    Application.DoEvents()
                    INS_MANY_History()
                    Update_Many()
                    DEL_JualDetailTemp()
                    DELETE_JualHead()
                    Me.Close()

                End If
            Else
                Application.DoEvents()
                INS_MANY_History()
                Update_Many()
                DEL_JualDetailTemp()
                DELETE_JualHead()
                Me.Close()

            End If
        End If

    End Sub

    Private Sub BayarToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BayarToolStripMenuItem.Click

        txtBayar.Select()

    End Sub

    ''' <summary>
    ''' DGX_DEL is set before each DEL_JualDetailTemp call in this form: "Del_All" here and in
    ''' cancel, "Del_One" for a single-row delete. After the delete, the grid is reloaded and the
    ''' form is reset for the next invoice.
    ''' </summary>
    Private Sub Simpan_Click(sender As System.Object, e As System.EventArgs) Handles SimpanToolStripMenuItem.Click

        Application.DoEvents()
        DGX_DEL = "Del_All"
        DEL_JualDetailTemp()
        DEL_JualDetailTemp()
        INS_DGX()
        CLEAR_ALL_TEXT()
        FIRST_LOAD()

    End Sub

    Private Sub BatalToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BatalToolStripMenuItem.Click

        btnCancel.PerformClick()

    End Sub

    ''' <summary>
    ''' Captures the pre-edit quantity and item code before the user changes the cell. The stock
    ''' check runs only for the "Jangan Izinkan" and "Peringati" settings. Errors, such as having no
    ''' current row, are ignored.
    ''' </summary>
    Private Sub DGX_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGX.CellBeginEdit

        If DGX.RowCount > 0 Then
            Try

                Stock_Changed = DGX.Item("Qty", DGX.CurrentRow.Index).Value
                Qty_Lama = DGX.Item("Qty", DGX.CurrentRow.Index).Value
                EditedKode = DGX.Item("KodeBrg", DGX.CurrentRow.Index).Value

                If My.Settings.Sale_Empty_Stock = "Jangan Izinkan" Or
                    My.Settings.Sale_Empty_Stock = "Peringati" Then

                    CEK_Stock(EditedKode, DGX.Item("Lokasi", DGX.CurrentRow.Index).Value, 1)

                End If

            Catch ex As Exception

            End Try

        End If

    End Sub


#Region "Krusial"
    ''' <summary>
    ''' Loads the clicked row into the entry boxes in converted units. For example, Harga 1,000,
    ''' Konversi 12 and Qty 24 show as a price of 12,000 and a quantity of 2. Column 1 holds Idx,
    ''' and the code box is locked so only that line is changed.
    ''' </summary>
    Private Sub DGX_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellDoubleClick

        If DGX.RowCount > 0 Then
            EditDG = True
            Idx = DGX.Item(1, DGX.CurrentRow.Index).Value
            txtKodeBarang.Text = DGX.Item("KodeBrg", DGX.CurrentRow.Index).Value
            txtNamaBarang.Text = DGX.Item("NamaBrg", DGX.CurrentRow.Index).Value
            txtHarga.Text = Format(CDec(DGX.Item("Harga", DGX.CurrentRow.Index).Value * DGX.Item("Konversi", DGX.CurrentRow.Index).Value), "###,##0")
            cboLocation.Text = DGX.Item("Lokasi", DGX.CurrentRow.Index).Value
            txtQty.Text = Format(CDec(DGX.Item("Qty", DGX.CurrentRow.Index).Value / DGX.Item("Konversi", DGX.CurrentRow.Index).Value), "###,##0")
            txtKodeBarang.Enabled = False

            CEK_BARANG(DGX.Item("Konversi", DGX.CurrentRow.Index).Value)

        End If

    End Sub

    Private Sub DGX_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellEndEdit

        DGX_Edited()

    End Sub

    ''' <summary>
    ''' Validates and saves the current grid row, then refreshes the grid and totals. It reads
    ''' whichever row is current, so it assumes the edited cell's row is still current.
    ''' </summary>
    Sub DGX_Edited()

        Try

            ' When selling under HPP is not allowed, a lower price is raised to HPP. For example,
            ' Harga 9,000 with HPP 10,000 shows the minimum and sets Harga to 10,000.
            If Not My.Settings.Sales_Under_HPP Then
                Dim A As Double = Convert.ToDecimal(DGX.Item("Harga", DGX.CurrentRow.Index).Value)
                Dim B As Double = Convert.ToDecimal(DGX.Item("HPP", DGX.CurrentRow.Index).Value)

                If A < B Then
                    MsgBox("Harga Jual Minimum yang diizinkan adalah " & Format(CDec(DGX.Item("HPP", DGX.CurrentRow.Index).Value), "###,##0") & "", MsgBoxStyle.Critical, Nothing)
                    DGX.Item("Harga", DGX.CurrentRow.Index).Value = DGX.Item("HPP", DGX.CurrentRow.Index).Value
                End If
            End If

            Qty = DGX.Item("Qty", DGX.CurrentRow.Index).Value

            ' The row's previous quantity is added back to the stock before comparing. For
            ' example, Stock 5, Qty_Lama 3 and a new Qty of 10 gives 10 > 8, so the check fires.
            If Qty > Stock + Qty_Lama Then

                ' "Jangan Izinkan" restores the old quantity and stops. With "Peringati",
                ' answering No also restores it, and Yes continues. Any other setting skips the
                ' check.
                If My.Settings.Sale_Empty_Stock = "Jangan Izinkan" Then

                    MsgBox("Stock Tidak Mencukupi. Jumlah Stock " & DGX.Item("NamaBrg", DGX.CurrentRow.Index).Value & " di " &
                           DGX.Item("Lokasi", DGX.CurrentRow.Index).Value & " Hanya " & Stock + Qty_Lama & "",
                               MsgBoxStyle.Critical, Nothing)

                    DGX.Item("Qty", DGX.CurrentRow.Index).Value = Qty_Lama
                    Exit Sub

                ElseIf My.Settings.Sale_Empty_Stock = "Peringati" Then

                    Msg = MsgBox("Stock Tidak Mencukupi. Jumlah Stock " & DGX.Item("NamaBrg", DGX.CurrentRow.Index).Value & " di " &
                           DGX.Item("Lokasi", DGX.CurrentRow.Index).Value & " Hanya " & Stock + Qty_Lama & " Lanjutkan Penjualan?",
                               MsgBoxStyle.YesNo + MsgBoxStyle.Question, Nothing)

                    If Msg = vbNo Then
                        DGX.Item("Qty", DGX.CurrentRow.Index).Value = Qty_Lama
                        Exit Sub

                    End If
                End If
            End If

            ' Only a quantity change in Standard price mode calls CEK_SATUAN_GROSIR. Otherwise H
            ' takes the grid's current price, and the next line writes H back either way.
            If Qty_Lama <> Qty And cboHarga.Text = "Standard" Then
                CEK_SATUAN_GROSIR()
            Else
                H = DGX.Item("Harga", DGX.CurrentRow.Index).Value

            End If

            DGX.Item("Harga", DGX.CurrentRow.Index).Value = H

            ' Updates the temporary row keyed by NoFak (column 0) and Idx (column 1). Columns 6, 7
            ' and 8 are read by position, so reordering the grid columns would save wrong values.
            ' Each Sub value is the unit value times Qty; for example, Harga 12,000 and Qty 3 give
            ' a Subtotal of 36,000.
            cmdJualDetailTemp = New SqlCommand
            With cmdJualDetailTemp
                .Parameters.Clear()
                .Parameters.AddWithValue("@NoFak", DGX.Item(0, DGX.CurrentRow.Index).Value)
                .Parameters.AddWithValue("@Idx", DGX.Item(1, DGX.CurrentRow.Index).Value)
                .Parameters.AddWithValue("@Harga", Convert.ToDecimal(DGX.Item(7, DGX.CurrentRow.Index).Value))
                .Parameters.AddWithValue("@Discount", Convert.ToDecimal(DGX.Item(8, DGX.CurrentRow.Index).Value))
                .Parameters.AddWithValue("@Qty", Convert.ToDecimal(DGX.Item("Qty", DGX.CurrentRow.Index).Value))
                .Parameters.AddWithValue("@SubHPP", Convert.ToDecimal(DGX.Item(6, DGX.CurrentRow.Index).Value * DGX.Item("Qty", DGX.CurrentRow.Index).Value))
                .Parameters.AddWithValue("@Subtotal", Convert.ToDecimal(DGX.Item(7, DGX.CurrentRow.Index).Value * DGX.Item("Qty", DGX.CurrentRow.Index).Value))
                .Parameters.AddWithValue("@SubDiscount", Convert.ToDecimal(DGX.Item(8, DGX.CurrentRow.Index).Value * DGX.Item("Qty", DGX.CurrentRow.Index).Value))
                .Parameters.AddWithValue("@Lokasi", DGX.Item("Lokasi", DGX.CurrentRow.Index).Value)
                .Parameters.AddWithValue("@Satuan2", DGX.Item("Satuan2", DGX.CurrentRow.Index).Value)
                .CommandText = "UPDATE JualDetailTemp SET Harga=@Harga,Discount=@Discount,Qty=@Qty,SubHPP=@SubHPP,Subtotal=@Subtotal," &
                    "SubDiscount=@SubDiscount,Lokasi=@Lokasi,Satuan2=@Satuan2" &
                    " WHERE NoFak=@NoFak AND Idx=@Idx"
                SQL_Safe.ExecuteNonQuerySafe(cmdJualDetailTemp, Reflection.MethodBase.GetCurrentMethod.Name, True, True)

            End With

            ' After the update, the grid is reloaded from the database and the totals are summed
            ' again. Item and service subtotals are summed only in Usaha_Jasa mode, the same mode
            ' that shows grpInfo on load.
            Update_Edited()
            INS_DGX()
            SUM_DB()

            If My.Settings.Usaha_Jasa Then
                SUM_BRG()
                SUM_JASA()
            End If

            SUM_NonBKP()

            ' Columns 12 and 13 are filled on the current row after the reload, using the same
            ' price × qty and discount × qty products that were sent to the database.
            With DGX
                .Item(12, DGX.CurrentRow.Index).Value = DGX.Item(7, DGX.CurrentRow.Index).Value * DGX.Item("Qty", DGX.CurrentRow.Index).Value
                .Item(13, DGX.CurrentRow.Index).Value = DGX.Item(8, DGX.CurrentRow.Index).Value * DGX.Item("Qty", DGX.CurrentRow.Index).Value
            End With

            LANJUT()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Nothing)
        End Try

    End Sub

    ''' <summary>
    ''' Delete asks for confirmation and keeps at least one row. The last row can only be removed
    ''' through the cancel button or the sales list. F12 jumps to the payment box.
    ''' </summary>
    Private Sub DGX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown

        If DGX.RowCount < 1 Then Exit Sub

        If e.KeyCode = Keys.Delete Then
            Msg = MsgBox("Yakin Akan Dihapus?", MsgBoxStyle.YesNo, "Konfirmasi")

            If Msg = vbYes Then

                ' Removes one row in this order: history, Update_One, the temporary row, new
                ' totals, then a grid reload.
                If DGX.RowCount > 1 Then
                    DGX_DEL = "Del_One"
                    INS_ONE_History()
                    Update_One()
                    DEL_JualDetailTemp()
                    SUM_DB()
                    INS_DGX()
                    txtKodeBarang.Select()
                Else
                    MsgBox("Transaksi ini tidak terhapus. Untuk menghapus transaksi ini, tekan tombol Batal atau Tombol 'Delete' pada List Penjualan.", vbExclamation)
                End If
            End If
        ElseIf e.KeyCode = Keys.F12 Then
            txtBayar.Select()
        End If

    End Sub

#End Region

    Private Sub TutupToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TutupToolStripMenuItem.Click
        btnClose.PerformClick()
    End Sub

    ''' <summary>
    ''' Cancelling a new sale rolls back history and Update_Many and deletes the head row. An
    ''' existing sale only drops its temporary detail rows. Both paths end with a blank form in
    ''' "New" mode at the default location.
    ''' </summary>
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click

        Msg = MsgBox("Yakin Akan Membatalkan Penjualan Nomor " & txtNoFak.Text & "..??", MsgBoxStyle.YesNo, "Konfirmasi")
        If Msg = vbYes Then

            Application.DoEvents()
            DGX_DEL = "Del_All"

            If Jenis_Sales = "New" Then
                INS_MANY_History()
                Update_Many()
                DEL_JualDetailTemp()
                DELETE_JualHead()
                INS_DGX()
                CLEAR_ALL_TEXT()
                FIRST_LOAD()
            Else
                DEL_JualDetailTemp()
                CLEAR_ALL_TEXT()
                INS_DGX()
                FIRST_LOAD()
            End If

            Jenis_Sales = "New"
            cboLocation.Text = My.Settings.Location
        End If

    End Sub

    ''' <summary>
    ''' Runs cancel first, which asks for its own confirmation, and then CEK_DETAIL. The sales list
    ''' opens modally in both branches and is refreshed after the dialog closes.
    ''' </summary>
    Private Sub btnBrowse_Click(sender As System.Object, e As System.EventArgs)

        btnCancel.PerformClick()
        CEK_DETAIL()

        If Status_Trx = "OK" Then
            DELL_ALL_JualDetailTemp()
            Sales_List.Sales_List_State = "From Sales"
            Sales_List.ShowDialog()
        Else
            DELETE_JualHead()
            Sales_List.Sales_List_State = "From Sales"
            Sales_List.ShowDialog()
        End If

        Sales_List.btnRefresh.PerformClick()

    End Sub

    ''' <summary>
    ''' Only Enter triggers the customer lookup, so each keystroke while typing does not.
    ''' </summary>
    Private Sub txtKode_C_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtKode_C.KeyDown

        If e.KeyCode = Keys.Enter Then
            CEK_Customer()
        End If

    End Sub

    ''' <summary>
    ''' The "hh" format is a 12-hour clock with no AM/PM marker, so 14:05:09 shows as 02:05:09.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick

        lblTime.Text = Format(Now, "hh:mm:ss")

    End Sub
End Class
