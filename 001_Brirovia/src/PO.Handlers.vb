' Event handlers for a purchase order entry form, split out as part of the partial class PO. A
' keyboard chain moves the user from quantity through price, three discounts and a note, and Enter
' on the note commits the line into a temporary detail table, refreshes the grid and recomputes
' totals. Double-clicking a grid row loads it back into the entry fields, and the Updating and
' EditedPO flags stay set until the next commit clears them. The Jenis_PO value ("New" or an edit)
' decides how save and cancel treat the header and detail rows. Save, cancel, close and delete all
' end by rebuilding the grid and, where the PO is reset, calling FIRST_LOAD.
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar
Imports System.Drawing.Font
Imports System.Data.SqlClient

Partial Public Class PO
    Inherits Office2007Form

    Private Sub txtQty_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        ' InStr returns 0 when the typed character is not a digit or dot, so any other key except
        ' Backspace (Chr(8)) is replaced rather than typed; the same filter is repeated on every
        ' numeric box below.
        If InStr("0123456789.", e.KeyChar) = 0 And e.KeyChar <> Chr(8) Then e.KeyChar = ""
    End Sub

    Private Sub txtQty_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtHPP.Select()
        End If
    End Sub

    Private Sub txtDisc_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDisc.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And e.KeyChar <> Chr(8) Then e.KeyChar = ""
    End Sub

    Private Sub txtDisc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDisc.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' HITUNG runs before txtDisc2 is reset to 0, so it works with the first discount while
            ' the second is still cleared for fresh input.
            HITUNG()
            txtDisc2.Text = 0
            txtDisc2.Select()
        End If
    End Sub

    Private Sub txtDisc2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDisc2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Same order as the first discount: HITUNG2 runs before txtDisc3 is zeroed and
            ' focused.
            HITUNG2()
            txtDisc3.Text = 0
            txtDisc3.Select()
        End If
    End Sub

    Private Sub txtDisc2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDisc2.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And e.KeyChar <> Chr(8) Then e.KeyChar = ""
    End Sub

    Private Sub txtDisc3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDisc3.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtKeterangan.Select()
            txtKeterangan.SelectAll()
        End If
    End Sub

    Private Sub txtDisc3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDisc3.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And e.KeyChar <> Chr(8) Then e.KeyChar = ""
    End Sub

    Private Sub txtKeterangan_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKeterangan.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The supplier update is optional and runs before the line is written, only while the
            ' checkbox is ticked; PO_Load ticks it by default.
            If chkUpdateSupplier.Checked Then
                UPDATE_Supplier()
            End If
            ' Commit order matters: the line is computed, inserted into the temp detail, the grid
            ' reloaded, totals summed, then tax applied to those totals before the entry fields
            ' are cleared.
            HITUNG3()
            INSERT_DETAIL_TEMP()
            INS_DGX()
            SUM_DB()
            HITUNG_PPN()
            CLEAR_TEXT()
            BayarToolStripMenuItem.Enabled = True
            ' Clearing these ends any edit started by a grid double-click, so the next Enter is
            ' treated as a new line.
            Updating = False
            EditedPO = 0
        End If
    End Sub

    Private Sub PO_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clamps the form to the parent's usable height (parent height minus ribbon, status strip
        ' and a 30 pixel margin); for example a 900 high parent with a 150 ribbon and 22 status
        ' strip gives a 698 limit, and the width becomes the parent width minus 200.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(MDI_Parent.Width - 200, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
        StyleManager.ManagerStyle = My.Settings.Style
        ' Back colour follows the style index 0 to 9; any other index leaves the designer colour
        ' in place.
        If My.Settings.Style = 0 Then
            Me.BackColor = (Color.FromArgb(194, 217, 247))
        End If
        If My.Settings.Style = 1 Then
            Me.BackColor = (Color.FromArgb(202, 205, 214))
        End If
        If My.Settings.Style = 2 Then
            Me.BackColor = (Color.FromArgb(125, 125, 125))
        End If
        If My.Settings.Style = 3 Then
            Me.BackColor = (Color.FromArgb(238, 243, 250))
        End If
        If My.Settings.Style = 4 Then
            Me.BackColor = (Color.WhiteSmoke)
        End If
        If My.Settings.Style = 5 Then
            Me.BackColor = (Color.FromArgb(207, 221, 238))
        End If
        If My.Settings.Style = 6 Then
            Me.BackColor = (Color.FromArgb(211, 211, 211))
        End If
        If My.Settings.Style = 7 Then
            Me.BackColor = (Color.WhiteSmoke)
        End If
        If My.Settings.Style = 8 Then
            Me.BackColor = (Color.FromArgb(208, 215, 226))
        End If
        If My.Settings.Style = 9 Then
            Me.BackColor = (Color.White)
        End If

        ' Only the listed theme names change the background; an unmatched name keeps whatever
        ' image the form already has.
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
            ' For an edit the PPN combo text is left untouched; only a new PO defaults to "Non
            ' PPN".
            If Jenis_PO = "Edit" Then
            Else
                .Text = "Non PPN"
            End If
        End With

        If Not My.Settings.PPN Then
            cboPPN.Enabled = False
        Else
            cboPPN.Enabled = True
        End If

        ' Binding the data source and preselecting the Kas account also raises
        ' cboAkun_SelectedIndexChanged, which fills txtNokun during load.
        With cboAkun
            .DataSource = GlobalVariable.dtAkun
            .DisplayMember = "NamaAkun"
            .ValueMember = "KodeAkun"
            .SelectedValue = MDI_Parent.Kas
        End With

        ' FIRST_LOAD runs after the combos are bound.
        FIRST_LOAD()

        lblUserID.Text = User_ID
        lblUserName.Text = User_Name

        If Not My.Settings.MultiLocation Then
            cboLocation.Enabled = False
        End If

        If My.Settings.PopulateCombo Then
            ' DoEvents lets pending window messages, such as painting, run before the optional
            ' combo population.
            Application.DoEvents()
            Populate_Combo()
        End If

        chkUpdateSupplier.Checked = True

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' An empty grid means nothing to keep, so the temp detail and header are deleted without
        ' asking.
        If DGX.RowCount <= 0 Then
            DEL_PODetailTemp()
            DELETE_POHead()
            Me.Close()
        Else
            ' CEK_Detail sets Status_Trx; only "OK" closes without a prompt, otherwise the user
            ' must confirm discarding the unsaved PO.
            CEK_Detail()
            If Status_Trx = "OK" Then
                Me.Close()
            Else
                Msg = MsgBox("Transaksi PemPOan Nomor " & txtNoFak.Text & " Belum Disimpan, Apakah Akan Dibatalkan..?", MsgBoxStyle.OkCancel)
                If Msg = MsgBoxResult.Ok Then
                    DEL_PODetailTemp()
                    DELETE_POHead()
                    Me.Close()
                End If


            End If
            ' The list form is refreshed on every non-empty close path, including when the user
            ' cancels the prompt and the form stays open.
            PO_List.btnRefresh.PerformClick()
        End If


    End Sub

    Private Sub BayarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BayarToolStripMenuItem.Click
        txtBayar.Focus()
    End Sub

    Private Sub SimpanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpanToolStripMenuItem.Click
        ' A new PO gets its number before the header is updated; an edit keeps its number.
        If Jenis_PO = "New" Then
            INS_NUM()
        End If

        UPDATE_Head()

        If Jenis_PO = "New" Then
            INS_Detail()
        Else
            ' An edit replaces its saved detail wholesale: existing detail rows are deleted, then
            ' all lines are inserted again.
            DEL_PODetail()
            INS_Detail()
        End If

        ' Only Yes prints; No and Cancel both skip printing but still clear and reset the form
        ' below.
        Msg = MsgBox("Cetak Purchase Order?", MsgBoxStyle.YesNoCancel)
        If Msg = MsgBoxResult.Yes Then
            cryRpt.Close()
            cryRpt.Load(Application.StartupPath & "\Report\rptPO_Medium.rpt")
            ' The report filters the temp detail by this PO number, so it must print before
            ' DEL_All_PODetailTemp removes those rows.
            cryRpt.RecordSelectionFormula = "{PODetailTemp.NoFak}='" & txtNoFak.Text & "'"
            GET_Parameter()
            CrDBLogin()
            CR.ReportSource = cryRpt
            ' The printer is overridden only when a specific one is configured; otherwise the
            ' report's own printer is used.
            If My.Settings.Printer_Faktur <> "No Printer" Then
                cryRpt.PrintOptions.PrinterName = My.Settings.Printer_Faktur
            End If
            cryRpt.PrintToPrinter(1, False, 1, 0)
        End If
        DEL_All_PODetailTemp()
        INS_DGX()
        CLEAR_ALL_TEXT()
        Jenis_PO = "New"
        FIRST_LOAD()

    End Sub

    Private Sub BatalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatalToolStripMenuItem.Click
        btnCancel.PerformClick()
    End Sub


    ''' <summary>
    ''' Column 13 acts as a button that opens the Barcode form for the clicked row; the item code is
    ''' set before CEK_Barang runs, and the quantity is filled after it.
    ''' </summary>
    Private Sub DGX_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellClick
        If e.ColumnIndex = 13 Then
            With Barcode
                .Show()
                .Focus()
                .txtKodeBrg.Text = DGX.Item("KodeBrg", DGX.CurrentRow.Index).Value
                Call .CEK_Barang()
                .txtJumlah.Text = DGX.Item("Qty", DGX.CurrentRow.Index).Value
                .txtJumlah.Select()
            End With
        End If
    End Sub

    Private Sub DGX_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        strIDx = DGX.Item("Idx", DGX.CurrentRow.Index).Value
        txtKodeBarang.Text = DGX.Item("KodeBrg", DGX.CurrentRow.Index).Value
        txtNamaBarang.Text = DGX.Item("NamaBrg", DGX.CurrentRow.Index).Value
        cboLocation.Text = DGX.Item("Lokasi", DGX.CurrentRow.Index).Value
        txtQty.Text = DGX.Item("Qty", DGX.CurrentRow.Index).Value
        txtSatuan.Text = DGX.Item("Satuan", DGX.CurrentRow.Index).Value
        txtHPP.Text = DGX.Item("HPP", DGX.CurrentRow.Index).Value
        ' The grid stores the discount as an amount, converted back to a percent of HPP; HPP
        ' 20,000 with Discount 2,000 gives 10, and HPP 0 gives 0 instead of dividing by zero.
        txtDisc.Text = If(Convert.ToDecimal(txtHPP.Text) = 0, 0D, Convert.ToDecimal(DGX.Item("Discount", DGX.CurrentRow.Index).Value) / Convert.ToDecimal(txtHPP.Text) * 100)

        ' Keeps the row's original quantity while Updating is set; both are reset when the edited
        ' line is committed.
        EditedPO = Convert.ToDecimal(txtQty.Text)
        txtKodeBarang.Select()
        Updating = True
    End Sub

    Private Sub DGX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
        If e.KeyCode = Keys.Delete Then
            Msg = MsgBox("Yakin Akan Dihapus?", MsgBoxStyle.YesNo, "Konfirmasi")
            ' 6 is MsgBoxResult.Yes.
            If Msg = 6 Then
                If DGX.RowCount > 1 Then
                    ' The flag is set before DEL_PODetailTemp is called, so that call removes just
                    ' the current row.
                    DGX_DEL = "Del_One"
                    DEL_PODetailTemp()
                    SUM_DB()
                    HITUNG_PPN()
                    INS_DGX()
                    txtKodeBarang.Select()
                Else
                    ' Deleting the last row clears the whole PO, header included, and restarts the
                    ' form.
                    DEL_All_PODetailTemp()
                    CLEAR_ALL_TEXT()
                    DELETE_POHead()
                    INS_DGX()
                    FIRST_LOAD()
                End If
            End If
        End If
    End Sub

    Private Sub txtBayar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBayar.KeyDown
        ' Enter on an empty box does nothing; otherwise the three text values are converted
        ' implicitly into the shared totals that HITUNG_SISA reads.
        If e.KeyCode = Keys.Enter And txtBayar.Text <> "" Then
            Total = txtTotal.Text
            TotalDisc = txtTotalDisc.Text
            Bayar = txtBayar.Text
            HITUNG_SISA()
        End If
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' The cash drawer opens only when a POS printer is configured and the drawer setting is
        ' on.
        If My.Settings.Printer_POS <> "No Printer" And My.Settings.Drawer Then
            Open_Drawer.CommandDrawer()
        End If
        Try
            Total = txtTotal.Text
            TotalDisc = txtTotalDisc.Text
            Bayar = txtBayar.Text
            HITUNG_SISA()
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        SimpanToolStripMenuItem.PerformClick()
    End Sub

    Private Sub txtKode_S_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKode_S.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty code opens the search; a typed code is checked directly; F5 always
            ' opens the search.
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
        Msg = MsgBox("Yakin Akan Membatalkan PemPOan Nomor " & txtNoFak.Text & "..??", MsgBoxStyle.YesNo, "Konfirmasi")
        If Msg = 6 Then
            ' The Del_All flag is set before the temp detail is deleted.
            DGX_DEL = "Del_All"
            CLEAR_ALL_TEXT()
            ' A new PO also loses its header; an edited PO keeps its saved header and only its
            ' temp detail is dropped.
            If Jenis_PO = "New" Then
                DEL_PODetailTemp()
                DELETE_POHead()
            Else
                DEL_PODetailTemp()
            End If
            INS_DGX()
            Jenis_PO = "New"
            FIRST_LOAD()
        End If
    End Sub

    Private Sub dtTanggal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtTanggal.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtKode_S.Select()
        End If
    End Sub

    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click

        With Find_Supplier
            .MdiParent = MDI_Parent
            .Status = "PO"
            .Show()
            .Focus()

        End With
    End Sub

    Private Sub txtJW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJW.KeyDown
        ' The text check comes first, so no key does anything while the box is empty.
        If txtJW.Text <> "" Then
            If e.KeyCode = Keys.Enter Then
                Dim VJW As Double, VTGL As Date
                VJW = txtJW.Text : VTGL = dtTanggal.Value.Date
                ' Due date is the transaction date plus the typed number of days, for example 30
                ' gives the date 30 days after dtTanggal; saving is enabled only once this is
                ' computed.
                txtJT.Text = DateAdd(DateInterval.Day, VJW, VTGL)
                btnSimpan.Enabled = True
                SimpanToolStripMenuItem.Enabled = True
                cboAkun.Focus()
            End If
        End If
    End Sub

    Private Sub txtJW_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJW.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And e.KeyChar <> Chr(8) Then e.KeyChar = ""
    End Sub

    Private Sub cboAkun_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAkun.SelectedIndexChanged
        Dim cmdFind As New SqlCommand
        With cmdFind
            'Panggil Nomor Akun Berdasarkan Nama Akun
            .CommandText = "Select * From Akun_Daftar WHERE NamaAkun=@NamaAkun"
            .Parameters.AddWithValue("@NamaAkun", cboAkun.Text)
        End With
        Try
            Reader = ExecuteReaderSafe(cmdFind)
            ' The fourth column (index 3) goes into txtNokun; with several matches the last one
            ' wins, and with none the box keeps its old value.
            While Reader.Read
                txtNokun.Text = Reader.GetValue(3)
            End While
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Private Sub cboAkun_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAkun.SelectionChangeCommitted
        btnSimpan.Enabled = True
        btnSimpan.Focus()
    End Sub

    Private Sub cboAkun_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboAkun.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnSimpan.Enabled = True
            btnSimpan.Focus()
        End If
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        With Barang
            ' Form_Status tells the item form it was opened from a PO.
            .Form_Status = "From PO"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnCariBarang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCariBarang.Click
        With Find_Barang
            ' The search uses the location from settings, not the one chosen in cboLocation.
            .Lokasi = My.Settings.Location
            .MdiParent = MDI_Parent
            .Status = "PO"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub lblCari_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCari.LinkClicked
        btnCariBarang.PerformClick()
    End Sub

    Private Sub lblBayar_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblBayar.LinkClicked
        BayarToolStripMenuItem.PerformClick()
    End Sub

    Private Sub lblClose_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblClose.LinkClicked
        btnClose.PerformClick()
    End Sub

    Private Sub cboLocation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboLocation.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' CEK_Lokasi reports its result through GlobalVariable.StatusLokasi, copied here; a
            ' valid location defaults the quantity to 1.
            Call CEK_Lokasi(cboLocation.Text)
            StatusLokasi = GlobalVariable.StatusLokasi
            If StatusLokasi = True Then
                txtQty.Text = 1
                txtQty.Focus()
            Else
                MsgBox("Lokasi Tidak Tersedia", MsgBoxStyle.Critical)
            End If
        End If
    End Sub

    Private Sub cboPPN_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPPN.SelectedIndexChanged
        txtKodeBarang.Select()
    End Sub

    Private Sub DiscAkhirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiscAkhirToolStripMenuItem.Click
        txtDiscAkhir.Select()
    End Sub

    Private Sub txtDiscAkhir_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDiscAkhir.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty box is treated as 0 so the CDec conversion below can succeed.
            If txtDiscAkhir.Text = "" Then
                txtDiscAkhir.Text = 0
            End If
            ' Shows two decimals with group separators in the current culture, for example
            ' 1234.567 becomes 1,234.57; setting the text also raises TextChanged, so HITUNG_PPN
            ' can run twice here.
            txtDiscAkhir.Text = Format(CDec(txtDiscAkhir.Text), "###,##0.#0")
            HITUNG_PPN()
            txtBayar.Select()
        End If
    End Sub

    Private Sub txtNoFak_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNoFak.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty number keeps focus; only a filled number moves on to the supplier code.
            If txtNoFak.Text = "" Then
            Else
                txtKode_S.Select()
            End If

        End If
    End Sub

    Private Sub txtDiscAkhir_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDiscAkhir.TextChanged
        ' Tax is recalculated on each change only once txtPPN has a value.
        If txtPPN.Text = "" Then
        Else
            HITUNG_PPN()
        End If

    End Sub

    Private Sub txtHPP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHPP.KeyDown
        If e.KeyCode = Keys.Enter And txtHPP.Text <> "" Then
            ' The price is formatted like the final discount, then the first discount is reset to
            ' 0 before focus moves to it.
            txtHPP.Text = Format(CDec(txtHPP.Text), "###,##0.#0")
            txtDisc.Text = 0
            txtDisc.Select()
        End If
    End Sub

    Private Sub txtHPP_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHPP.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And e.KeyChar <> Chr(8) Then e.KeyChar = ""
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim dlgResult As DialogResult
        Dim DsExcel As New DataSet
        dlgResult = ExportFolder.ShowDialog()
        If (dlgResult <> DialogResult.OK) Then
            Exit Sub
        End If
        ' A copy is added because a DataTable can belong to only one DataSet; the export is
        ' written as PO.xls in the chosen folder, and cancelling the dialog exits without writing.
        DsExcel.Tables.Add(dtPODetailTemp.Copy())
        ExcelPath = ExportFolder.SelectedPath + "\PO.xls"
        WriteXLSFile(ExcelPath, DsExcel, "PO")
    End Sub

End Class
