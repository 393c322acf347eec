' Handles keyboard and click input on the purchase entry form. One line item moves from item code
' through name, quantity, unit, cost and three discount boxes, and is then written to the
' temporary detail table, after which the grid, totals and tax are refreshed. Editing, deleting,
' cancelling and saving share form-level state such as Jenis_Purchase, Updating, EditedPurchase
' and DGX_DEL, which the called routines read to decide what to insert or delete. Saving writes
' the head and detail rows and then empties the temporary rows. Closing the form with unsaved rows
' asks before discarding them.
Partial Public Class Purchase
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Copies the Beli_Detail rows of the current invoice number into BeliDetailTemp so an existing
    ''' purchase can be edited there. The source column Nama lands in NamaBrg, and DISTINCT drops
    ''' rows that are identical in every selected column.
    ''' </summary>
    Public Sub Detail_to_DetailTemp()
        ' The shared command field is replaced on every call, so parameters from an earlier use
        ' never carry over.
        cmdBeliDetailTemp = New SqlClient.SqlCommand
        With cmdBeliDetailTemp
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .CommandText = "INSERT INTO BeliDetailTemp(NoFak,Idx,TglFak,KodeBrg,NamaBrg,HPP,Discount,Qty,Satuan,SubTotal,SubDiscount,UserID,Lokasi) " & _
                            "SELECT DISTINCT NoFak,Idx,TglFak,KodeBrg,Nama,HPP,Discount,Qty,Satuan,SubTotal,SubDiscount,UserID,Lokasi " & _
                            "FROM Beli_Detail WHERE NoFak=@NoFak"
            Try
                ' Failures are not rethrown from here; Fungsi.HandleError reports them, and the
                ' caller continues.
                SQL_Safe.ExecuteNonQuerySafe(cmdBeliDetailTemp, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Enter on an empty code opens the item search, and Enter with a code goes to CEK_Multi_Harga.
    ''' F5 opens the search whatever the box holds.
    ''' </summary>
    Private Sub txtKodeBarang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodeBarang.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKodeBarang.Text = "" Then
                Cari_Barang()
            Else
                CEK_Multi_Harga()
            End If
        End If

        If e.KeyCode = Keys.F5 Then
            Cari_Barang()
        End If
    End Sub

    Private Sub txtNamaBarang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNamaBarang.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' A rename is offered only when the text differs from Old_Nama and an item code is
            ' present. Old_Nama is updated only after the UPDATE succeeds, so after a failure the
            ' next Enter asks again. Answering No leaves focus in the name box.
            If (txtNamaBarang.Text <> Old_Nama And txtKodeBarang.Text <> "") Then
                Msg = MsgBox("Ubah Nama Barang??", vbQuestion + vbYesNo)
                If Msg = vbYes Then
                    Dim cmdNama As New SqlClient.SqlCommand
                    With cmdNama
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Nama", txtNamaBarang.Text)
                        .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
                        ' This changes the master Barang row, so the new name applies to the item
                        ' everywhere, not just to this purchase.
                        .CommandText = "UPDATE Barang SET Nama=@Nama WHERE Kode=@Kode"
                        Try
                            SQL_Safe.ExecuteNonQuerySafe(cmdNama, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
                            Old_Nama = txtNamaBarang.Text
                        Catch ex As Exception
                            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
                        End Try
                    End With
                End If
            Else
                ' With multi-location on, the next stop is the location. Otherwise it is quantity,
                ' prefilled with 1 of the selected unit when empty.
                If My.Settings.MultiLocation = True Then
                    cboLocation.Select()
                Else
                    If txtQty.Text = "" Then
                        txtQty.Text = 1
                    End If
                    txtQty.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub txtQty_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Keeps digits, the dot and backspace (code 8). Any other character is replaced with
        ' ChrW(0), which the text box discards. The check looks at one character at a time.
        If (InStr("0123456789.", e.KeyChar, CompareMethod.Binary) = 0) And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        ' KeyData includes modifier keys, so these cases match only exact combinations.
        ' Shift+Enter, for example, matches neither case.
        Select Case e.KeyData
            Case Keys.Control Or Keys.M
                btnSatGrosir.PerformClick()
            Case Keys.Enter
                GoTo_Satuan()
        End Select
    End Sub

    ''' <summary>
    ''' When more than one unit exists, the unit list drops open so a unit is picked. With one unit
    ''' or none, the unit step is skipped and focus goes straight to txtHPP.
    ''' </summary>
    Private Sub GoTo_Satuan()
        If cboSatuan.Items.Count > 1 Then
            cboSatuan.DroppedDown = True
            cboSatuan.Select()
        Else
            txtHPP.Select()
        End If
    End Sub

    Private Sub txtDisc_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDisc.KeyPress
        If (InStr("0123456789.", e.KeyChar, CompareMethod.Binary) = 0) And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtDisc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDisc.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty first discount becomes 0 before HITUNG runs, so the calculation never sees
            ' an empty field.
            If txtDisc.Text = "" Then
                txtDisc.Text = 0
            End If
            HITUNG()
            ' The second discount is reset to 0 each time the first is confirmed, so anything
            ' typed there before is discarded. The third is reset the same way by the second's
            ' Enter.
            txtDisc2.Text = 0
            txtDisc2.Select()
        End If
    End Sub

    Private Sub txtDisc2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDisc2.KeyDown
        If e.KeyCode = Keys.Enter Then
            HITUNG2()
            txtDisc3.Text = 0
            txtDisc3.Select()
        End If
    End Sub

    Private Sub txtDisc2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDisc2.KeyPress
        If (InStr("0123456789.", e.KeyChar, CompareMethod.Binary) = 0) And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtDisc3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDisc3.KeyDown
        ' The lock check runs on every key before Enter is tested. For a locked date, no key in
        ' this box adds the line.
        If Fungsi.CekLock(dtTanggal.Value.Date) = True Then
            Exit Sub
        End If

        If e.KeyCode = Keys.Enter Then
            ' The supplier update runs first, before the line values are finalized.
            If chkUpdateSupplier.Checked Then
                UPDATE_Supplier()
            End If
            ' The steps run in this order: finish the third discount, write the line to the
            ' temporary table, reload the grid, recompute the totals, compute the tax, then clear
            ' the inputs. Totals and tax are refreshed only after the line has been written.
            HITUNG3()
            INSERT_DETAIL_TEMP()
            INS_DGX()
            SUM_DB()
            HITUNG_PPN()
            CLEAR_TEXT()
            ' Once a line is added, payment becomes reachable and btnHPP is disabled. The edit
            ' state is reset (Updating False, EditedPurchase 0) and the tax-mode combo is disabled
            ' here.
            BayarToolStripMenuItem.Enabled = True
            btnHPP.Enabled = False
            Updating = False
            EditedPurchase = 0
            cboPPN.Enabled = False
        End If
    End Sub

    Private Sub txtDisc3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDisc3.KeyPress
        If (InStr("0123456789.", e.KeyChar, CompareMethod.Binary) = 0) And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub Purchase_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Mirrors the 1 that Purchase_Load sets, so the flag is 1 only while the form is open.
        Purchase_Form_Status = 0
    End Sub

    Private Sub Purchase_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' With an empty grid, the temporary rows and the head row are deleted without asking.
        ' Otherwise CEK_Detail sets Status_Trx. "OK" closes without cleanup, and any other value
        ' asks first; Cancel sets e.Cancel and keeps the form open.
        If DGX.RowCount <= 0 Then
            DEL_BeliDetailTemp()
            DELETE_BeliHead()
        Else
            CEK_Detail()
            If Status_Trx = "OK" Then
            Else
                Msg = MsgBox("Transaksi Pembelian Nomor " & txtNoFak.Text & " Belum Disimpan, Apakah Akan Dibatalkan..?", vbOKCancel)
                If Msg = vbOK Then
                    DEL_BeliDetailTemp()
                    DELETE_BeliHead()
                Else
                    e.Cancel = True
                End If
            End If
        End If
        ' The purchase list is refreshed even when the close was cancelled.
        Purchase_List.btnRefresh.PerformClick()
    End Sub

    Private Sub Purchase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The limit is the parent height minus the ribbon, the status strip and a 30-pixel margin.
        ' With a parent 900 high, a ribbon of 150 and a strip of 22, the limit is 698, so a form
        ' 750 high becomes 698 high and 200 narrower than the parent. The width is reset even
        ' though only the height was tested.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(MDI_Parent.Width - 200, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        StyleManager.ManagerStyle = My.Settings.Style
        ' Each style number from 0 to 9 gets a fixed back color, with 4 and 7 sharing WhiteSmoke.
        ' Any other value leaves the designer's color.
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

        ' "Green Doted" is tiled and the other images are stretched. "None" removes the image, and
        ' an unlisted theme leaves the designer's image in place.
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

        ' Kode serves as both display and value. The saved location is then applied as the
        ' starting text.
        With cboLocation
            .DataSource = dtLokasi
            .DisplayMember = "Kode"
            .ValueMember = "Kode"
            .Text = My.Settings.Location
        End With

        With cboPPN
            .Items.Clear()
            .Items.Add("Non PPN")
            .Items.Add("PPN Included")
            .Items.Add("PPN Excluded")
            ' In Edit mode the text is not forced to Non PPN, so the existing tax mode is not
            ' overwritten here.
            If Jenis_Purchase <> "Edit" Then
                .Text = "Non PPN"
            End If
        End With
        If My.Settings.PPN = False Then
            cboPPN.Enabled = False
        Else
            cboPPN.Enabled = True
        End If

        ' First_Load runs after both combos are filled, so it can rely on their items.
        First_Load()

        lblUserID.Text = User_ID
        lblUserName.Text = User_Name

        Purchase_Form_Status = 1
        ' Disabled when multi-location is off, which matches the name box's Enter skipping the
        ' location step.
        If My.Settings.MultiLocation = False Then
            cboLocation.Enabled = False
        End If

        chkUpdateSupplier.Checked = True

        ' The button's visibility is the inverse of the PPN setting that enables cboPPN above.
        If My.Settings.PPN = True Then
            btnPPN_Calc.Visible = False
        Else
            btnPPN_Calc.Visible = True
        End If

        lblPPN.Text = "PPN " & My.Settings.PPN_Val & "%"
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub BayarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BayarToolStripMenuItem.Click
        txtBayar.Focus()
    End Sub

    Private Sub SimpanToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpanToolStripMenuItem.Click
        Dim Hutang As Decimal
        Dim Batas As Decimal
        If Hutang > Batas And txtKode_S.Text = "000" Then
            MsgBox("Pembelian dengan hutang tidak diizinkan untuk supplier Reserved", vbExclamation)
            Exit Sub
        Else
            ' A new purchase gets its number from INS_NUM before the head is updated. For an edit,
            ' the saved Beli_Detail rows are deleted and reinserted from the current lines, so the
            ' old lines are replaced rather than merged. Afterwards every temporary row is removed
            ' and the form resets to a new purchase.
            Me.Cursor = Cursors.WaitCursor
            If Jenis_Purchase = "New" Then
                INS_NUM()
            End If
            UPDATE_Head()
            If Jenis_Purchase = "New" Then
                INS_Detail()
            Else
                DEL_BeliDetail()
                INS_Detail()
            End If
            DEL_All_BeliDetailTemp()
            INS_DGX()
            CLEAR_ALL_TEXT()
            Jenis_Purchase = "New"
            First_Load()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub BatalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BatalToolStripMenuItem.Click
        btnCancel.PerformClick()
    End Sub

    Private Sub DGX_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        ' Loads the clicked row into the inputs for re-entry. Updating becomes True, and
        ' EditedPurchase keeps the original quantity for btnHPP to pass on.
        strIDx = DGX("Idx", DGX.CurrentRow.Index).Value
        txtKodeBarang.Text = DGX("KodeBrg", DGX.CurrentRow.Index).Value
        txtNamaBarang.Text = DGX("NamaBrg", DGX.CurrentRow.Index).Value
        cboLocation.Text = DGX("Lokasi", DGX.CurrentRow.Index).Value
        txtQty.Text = DGX("Qty", DGX.CurrentRow.Index).Value
        txtSatuanStandard.Text = DGX("Satuan", DGX.CurrentRow.Index).Value
        Populate_cboSatuan()
        ' After Populate_cboSatuan refills the list, the unit is reset to the entry whose value is
        ' 1.
        cboSatuan.SelectedValue = 1
        txtHPPSatuan.Text = DGX("HPP", DGX.CurrentRow.Index).Value
        ' The stored discount is an amount and is turned back into a percentage: 5000 on a cost of
        ' 50000 gives 10. The step is skipped when the cost is 0, which avoids dividing by zero.
        If Convert.ToDecimal(txtHPPSatuan.Text) > 0 Then
            txtDisc.Text = ((Convert.ToDecimal(DGX("Discount", DGX.CurrentRow.Index).Value) / Convert.ToDecimal(txtHPPSatuan.Text)) * 100)
        End If
        EditedPurchase = Convert.ToDecimal(txtQty.Text)
        txtKodeBarang.Select()
        Updating = True
    End Sub

    Private Sub DGX_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGX.CellMouseClick
        ' A click in the column at index 13 opens a barcode form for this row's item and quantity.
        ' With either Xprinter paper setting, Barcode_Xprinter is made an MDI child and filled
        ' before it is shown. Otherwise Barcode is shown first, then filled, and focus goes to its
        ' quantity box.
        If e.ColumnIndex = 13 Then
            If My.Settings.Kertas_Sticker = "Xprinter 30X15" Or My.Settings.Kertas_Sticker = "Xprinter 30X15 2 Lines" Then
                With Barcode_Xprinter
                    .MdiParent = MDI_Parent
                    .txtKodeBrg.Text = DGX("KodeBrg", DGX.CurrentRow.Index).Value
                    .CEK_Barang()
                    .txtJumlah.Text = DGX("Qty", DGX.CurrentRow.Index).Value
                    .Show()
                    .Focus()
                End With
            Else
                With Barcode
                    .Show()
                    .Focus()
                    .txtKodeBrg.Text = DGX("KodeBrg", DGX.CurrentRow.Index).Value
                    .CEK_Barang()
                    .txtJumlah.Text = DGX("Qty", DGX.CurrentRow.Index).Value
                    .txtJumlah.Select()
                End With
            End If
        End If
    End Sub

    Private Sub DGX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
        If e.KeyCode = Keys.Delete Then
            Msg = MsgBox("Yakin Akan Dihapus?", vbYesNo, "Konfirmasi")
            If Msg = vbYes Then
                ' With more than one row, only DGX_DEL = "Del_One" is set before
                ' DEL_BeliDetailTemp, and the totals, tax and grid are refreshed. With one row or
                ' none, the inputs are cleared, the head row is deleted and the form reloads
                ' through First_Load.
                If DGX.RowCount > 1 Then
                    DGX_DEL = "Del_One"
                    DEL_BeliDetailTemp()
                    SUM_DB()
                    HITUNG_PPN()
                    INS_DGX()
                    txtKodeBarang.Select()
                Else
                    CLEAR_ALL_TEXT()
                    DELETE_BeliHead()
                    INS_DGX()
                    First_Load()
                End If
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            btnCancel.PerformClick()
        End If
    End Sub

    Private Sub txtBayar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBayar.KeyDown
        ' Copies the total, the discount and the payment from their text boxes into shared fields,
        ' which VB converts implicitly, and then computes the remainder.
        If e.KeyCode = Keys.Enter And txtBayar.Text <> "" Then
            Total = txtTotal.Text
            TotalDisc = txtTotalDisc.Text
            Bayar = txtBayar.Text
            HITUNG_SISA()
        End If
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' This runs the same calculation as Enter in txtBayar, but inside Try. A failed conversion
        ' is reported, and the save still goes ahead.
        Try
            Total = txtTotal.Text
            TotalDisc = txtTotalDisc.Text
            Bayar = txtBayar.Text
            HITUNG_SISA()
        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        SimpanToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Follows the same Enter and F5 pattern as the item code box.
    ''' </summary>
    Private Sub txtKode_S_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKode_S.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKode_S.Text = "" Then
                Cari_Supplier()
            Else
                CEK_Supplier()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            Cari_Supplier()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' After confirmation, a new purchase loses both its temporary rows and its head row. An
        ' edited purchase loses only the temporary rows, so the saved version stays. Source2 and
        ' DGX_DEL are set before the delete routines run.
        Msg = MsgBox("Yakin Akan Membatalkan Pembelian Nomor " & txtNoFak.Text & "..??", vbYesNo, "Konfirmasi")
        If Msg = vbYes Then
            Source2 = "Batal"
            DGX_DEL = "Del_All"
            CLEAR_ALL_TEXT()
            If Jenis_Purchase = "New" Then
                DEL_BeliDetailTemp()
                DELETE_BeliHead()
            Else
                DEL_BeliDetailTemp()
            End If
            INS_DGX()
            Jenis_Purchase = "New"
            First_Load()
        End If
    End Sub

    Private Sub btnHPP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHPP.Click
        With LR_By_HPP
            ' Passes the edited quantity only when Editing is True; otherwise it passes 0. The
            ' form is shown before CEK_Barang and CEK_Stock run.
            If Editing = True Then
                .EditedPurchase = EditedPurchase
            Else
                .EditedPurchase = 0
            End If
            .MdiParent = MDI_Parent
            .Status_LR_HPP = "Purchase"
            .txtKodeBarang.Text = txtKodeBarang.Text
            .Show()
            .CEK_Barang()
            .CEK_Stock()
        End With
    End Sub

    Private Sub dtTanggal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtTanggal.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtKode_S.Select()
        End If
    End Sub

    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        ' Opens the supplier search with Status "Purchase" set before it is shown.
        With Find_Supplier
            .MdiParent = MDI_Parent
            .Status = "Purchase"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub txtJW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJW.KeyDown
        ' The due date is the purchase date plus the number of days in txtJW, so 30 gives a date
        ' 30 days after the purchase date. Saving is enabled only here, after a due date has been
        ' computed, and focus then moves to cboAkun.
        If txtJW.Text <> "" Then
            If e.KeyCode = Keys.Enter Then
                Dim Jwb As Double
                Dim Tgl As Date
                Jwb = txtJW.Text
                Tgl = dtTanggal.Value.Date
                txtJT.Text = DateAdd(DateInterval.Day, Jwb, Tgl)
                btnSimpan.Enabled = True
                SimpanToolStripMenuItem.Enabled = True
                cboAkun.Focus()
            End If
        End If
    End Sub

    Private Sub txtJW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJW.KeyPress
        ' Uses the same digit, dot and backspace filter as the quantity and discount boxes.
        If (InStr("0123456789.", e.KeyChar, CompareMethod.Binary) = 0) And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ChrW(0)
        End If
    End Sub
End Class
