' Runs the button, menu and key handlers of the sales order form, which hold order lines in the
' JualDetailTemp table and show them in the DGX grid. Most edits follow one cycle: write to the
' table, reload the grid with INS_DGX, then recompute totals with SUM_DB. Several routines share
' state such as Status_Trx, Jenis_Sales, DGX_DEL and the GlobalVariable fields, so the order of
' calls matters. Saving writes the head and detail records, can print the order through either the
' direct-print form or a Crystal report, and then resets the form through the Simpan menu item.
Imports System.Data.SqlClient
Imports System
Imports System.Net.Mail
Imports MessagingToolkit.QRCode.Codec
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Sales_Order
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        'Ada item, Ada di Database (Belum disimpan)
        CEK_DETAIL()
        If Status_Trx = "OK" Then            'Tidak ada yang di-input, Transaksi sudah tersimpan
            ' This compares the two boxes as text, so the form closes only when the paid text
            ' matches the grand total text exactly.
            If txtGrandTotal.Text = txtBayar.Text Then
                'Telah tersimpan di Database
                DEL_JualDetailTemp()
                Me.Close()
            Else
                MsgBox("Tidak Bisa Dilanjutkan. Transaksi belum tersimpan.", MsgBoxStyle.Critical)
            End If
        Else            'Masih ada item yang di-input namun belum disimpan sama sekali
            ' Unsaved work means either grid rows or a half-typed item code. Discarding it removes
            ' the temp lines and both head records before closing.
            If DGX.RowCount > 0 Or txtKodeBarang.Text <> "" Then
                GlobalVariable.Msg = MsgBox("Transaksi Penjualan Nomor " & txtNoFak.Text & " Belum Disimpan, Apakah Akan Dibatalkan..?", MsgBoxStyle.OkCancel)
                ' A return value of 1 is the OK button.
                If GlobalVariable.Msg = 1 Then
                    Application.DoEvents()
                    DEL_JualDetailTemp()                    'Menghapus Isi dari Temp
                    DELETE_JualHeadOrder()                    'Menghapus Data Masuk pada Form
                    DELETE_JualHead()
                    Me.Close()
                End If
            Else            'Tidak ada yang di-input, Tidak ada di Database
                Application.DoEvents()
                DEL_JualDetailTemp()
                DELETE_JualHeadOrder()
                DELETE_JualHead()
                Me.Close()
            End If
        End If
    End Sub

    Private Sub BayarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BayarToolStripMenuItem.Click
        txtBayar.Select()
    End Sub

    Private Sub Simpan_Click(sender As Object, e As EventArgs) Handles SimpanToolStripMenuItem.Click
        Application.DoEvents()
        ' DGX_DEL is set before DEL_JualDetailTemp runs. In the Delete-key handler the same
        ' routine follows "Del_One", so this flag is what separates the two uses.
        DGX_DEL = "Del_All"
        DEL_JualDetailTemp()
        DEL_JualDetailTemp()
        ' After the temp rows are gone, INS_DGX reloads the grid before the boxes are cleared and
        ' the form is set up for a new order.
        INS_DGX()
        CLEAR_ALL_TEXT()
        FIRST_LOAD()
    End Sub

    Private Sub BatalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BatalToolStripMenuItem.Click
        btnCancel.PerformClick()
    End Sub

    Private Sub DGX_KeyDown(sender As Object, e As KeyEventArgs) Handles DGX.KeyDown
        If DGX.RowCount < 1 Then Exit Sub
        If e.KeyCode = Keys.Delete Then
            GlobalVariable.Msg = MsgBox("Yakin Akan Dihapus?", MsgBoxStyle.YesNo, "Konfirmasi")
            ' A return value of 6 is Yes.
            If GlobalVariable.Msg = 6 Then
                ' The last remaining row can't be deleted here, so an order always keeps at least
                ' one line. Removing that line means cancelling the whole order.
                If DGX.RowCount > 1 Then        'hanya ada saat jumlah DGX lebih dari 1
                    DGX_DEL = "Del_One"
                    ' The history entry is written before the deletion, while the row still
                    ' exists. The totals and the grid are then rebuilt from the table.
                    INS_ONE_History()
                    DEL_JualDetailTemp()
                    SUM_DB()
                    INS_DGX()
                    txtKodeBarang.Select()
                Else
                    MsgBox("Transaksi ini tidak terhapus. Untuk menghapus transaksi ini, " &
                           "tekan tombol Batal atau 'Delete' pada Daftar Sales Order.", MsgBoxStyle.Exclamation)
                End If
            End If
        ElseIf e.KeyCode = Keys.F12 Then
            txtBayar.Select()
        End If
    End Sub

    ''' <summary>
    ''' Writes the edited row back to JualDetailTemp. Columns 0 and 1 are the key, 6 is the unit
    ''' cost, 7 the price, 8 the discount per unit and 9 the quantity.
    ''' </summary>
    Private Sub DGX_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGX.CellEndEdit
        GlobalVariable.cmdJualDetailTemp = New SqlCommand
        With GlobalVariable.cmdJualDetailTemp
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFak", DGX.Item(0, DGX.CurrentRow.Index).Value)
            .Parameters.AddWithValue("@Idx", DGX.Item(1, DGX.CurrentRow.Index).Value)
            .Parameters.AddWithValue("@Harga", Convert.ToDecimal(DGX.Item(7, DGX.CurrentRow.Index).Value))
            .Parameters.AddWithValue("@Discount", Convert.ToDecimal(DGX.Item(8, DGX.CurrentRow.Index).Value))
            .Parameters.AddWithValue("@Qty", Convert.ToDecimal((DGX.Item(9, DGX.CurrentRow.Index).Value)))
            ' Line amounts are unit values times quantity. For example, price 10,000, discount 500
            ' and quantity 3 give a Subtotal of 30,000 and a SubDiscount of 1,500.
            .Parameters.AddWithValue("@SubHPP", Convert.ToDecimal(DGX.Item(6, DGX.CurrentRow.Index).Value * DGX.Item(9, DGX.CurrentRow.Index).Value))
            .Parameters.AddWithValue("@Subtotal", Convert.ToDecimal(DGX.Item(7, DGX.CurrentRow.Index).Value * DGX.Item(9, DGX.CurrentRow.Index).Value))
            .Parameters.AddWithValue("@SubDiscount", Convert.ToDecimal(DGX.Item(8, DGX.CurrentRow.Index).Value * DGX.Item(9, DGX.CurrentRow.Index).Value))
            .CommandText = "UPDATE JualDetailTemp SET " &
                                    "Harga=@Harga," &
                                    "Discount=@Discount," &
                                    "Qty=@Qty," &
                                    "SubHPP=@SubHPP," &
                                    "Subtotal=@Subtotal," &
                                    "SubDiscount=@SubDiscount " &
                                    "WHERE NoFak=@NoFak AND Idx=@Idx"

            Try
                ' The update goes through SQL_Safe, with the method name passed along. The grid
                ' and totals are refreshed only when the call returns without throwing.
                SQL_Safe.ExecuteNonQuerySafe(GlobalVariable.cmdJualDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                INS_DGX()
                SUM_DB()
                ' In a single-line If, both calls after the colon belong to the condition, so
                ' goods and service subtotals are computed only in service-business mode.
                If My.Settings.Usaha_Jasa = True Then SUM_BRG() : SUM_JASA()

                With DGX
                    ' Columns 12 and 13 receive the same products as the Subtotal and SubDiscount
                    ' parameters, so the visible row agrees with what was stored.
                    .Item(12, DGX.CurrentRow.Index).Value = DGX.Item(7, DGX.CurrentRow.Index).Value * DGX.Item(9, DGX.CurrentRow.Index).Value
                    .Item(13, DGX.CurrentRow.Index).Value = DGX.Item(8, DGX.CurrentRow.Index).Value * DGX.Item(9, DGX.CurrentRow.Index).Value
                End With
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

        End With
    End Sub

    Private Sub TutupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TutupToolStripMenuItem.Click
        btnClose.PerformClick()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        GlobalVariable.Msg = MsgBox("Yakin Akan Membatalkan Penjualan Nomor " & txtNoFak.Text & "..??", MsgBoxStyle.YesNo, "Konfirmasi")
        If GlobalVariable.Msg = 6 Then
            Application.DoEvents()
            DGX_DEL = "Del_All"
            ' A new order also has head records in the database, which must be removed along with
            ' the history. An existing order only has its temp lines cleared.
            If Jenis_Sales = "New" Then
                INS_MANY_History()          'Catat History Penghapusan
                DEL_JualDetailTemp()                    'Hapus pada Temp
                DELETE_JualHeadOrder()                  'Hapus pada Form Head
                DELETE_JualHead()               'Hapus Pada Head
                INS_DGX()                               'Hapus Pada DGX
                CLEAR_ALL_TEXT()
                FIRST_LOAD()
            Else
                DEL_JualDetailTemp()                    'Hapus pada REAL
                CLEAR_ALL_TEXT()
                INS_DGX()
                FIRST_LOAD()
            End If
            ' After any cancel, the form is back in new-order mode and the location resets to the
            ' saved default.
            Jenis_Sales = "New"
            cboLocation.Text = My.Settings.Location
        End If
    End Sub

    ''' <summary>
    ''' Cancels the current order first. It then opens the order list modally and refreshes that
    ''' list once the dialog closes.
    ''' </summary>
    Private Sub btnBrowse_Click(sender As Object, e As EventArgs)
        btnCancel.PerformClick()
        CEK_DETAIL()
        ' When CEK_DETAIL reports "OK", only the form's temp detail rows are cleared. Otherwise
        ' the head-order record is removed instead.
        If Status_Trx = "OK" Then
            DELL_ALL_JualDetailTemp()                          'hapus data pada form
            Sales_List.Sales_List_State = "From Sales"
            Sales_List.ShowDialog()                         'Buka Daftar
        Else
            DELETE_JualHeadOrder()              'hapus data pada form
            Sales_List.Sales_List_State = "From Sales"
            Sales_List.ShowDialog()                         'Buka Daftar
        End If
        Sales_List.btnRefresh.PerformClick()
    End Sub

    Private Sub txtKode_C_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKode_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            CEK_Customer()
        End If
        If e.KeyCode = Keys.F5 Then btnCariMember.PerformClick()
    End Sub

    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        ' The "hh" format shows a 12-hour clock, so 14:05 appears as 02:05:xx.
        lblTime.Text = Format(Now, "hh:mm:ss")
    End Sub

    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCariMember.Click
        ' Status tells the search form which caller to return its selection to. The form opens as
        ' a non-modal MDI child, so this form stays usable.
        With Find_Customer
            .Status = "Sales_Order"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub txtBayar_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBayar.KeyDown
        If e.KeyCode = Keys.Enter Then
            GrandTotal = txtGrandTotal.Text
            ' An empty box counts as zero, so the CDec below doesn't fail.
            If txtBayar.Text = "" Then txtBayar.Text = 0

            txtBayar.Text = Format(CDec(txtBayar.Text), "###,##0")
            Bayar = txtBayar.Text

            ' Overpayment is clamped to the total. For example, a total of 150,000 with 200,000
            ' entered becomes 150,000 and Sisa is 0, while 100,000 entered leaves Sisa at 50,000.
            If Bayar > GrandTotal Then
                MsgBox("Pembayaran lebih besar dari Total Penjualan. Pembayaran akan disesuaikan.")
                txtBayar.Text = Format(CDec(GrandTotal), "###,##0")
                Bayar = txtBayar.Text
            End If

            Sisa = GrandTotal - Bayar
            txtSisa.Text = Format(CDec(Sisa), "###,##0")

            ' Focus moves on to the date field, then the delivery date, then the save button,
            ' which the handlers further down carry out in that order.
            lblDate.Select()
        End If
    End Sub

    Private Sub txtBayar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBayar.KeyPress
        ' Only digits, the decimal point and Backspace (code 8) get through. Any other character
        ' is overwritten.
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then e.KeyChar = ""
    End Sub

    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click
        Sisa = txtSisa.Text
        SisaLimit = txtSisaLimit.Text
        ' A customer with a credit limit can't leave more unpaid than the remaining limit. For
        ' example, a limit of 40,000 against an unpaid 50,000 is rejected.
        If Limited = True And SisaLimit < Sisa Then
            MsgBox("Sisa Limit Tidak Mencukupi. Transaksi Tidak Dapat Dilanjutkan.", MsgBoxStyle.Critical)
        Else
            UPDATE_HEAD()               'JualHead
            If GlobalVariable.Status_Sales = "New" Then
                INS_DETAIL()            'JualDetail
            Else
                ' An edited order has its stored detail lines removed before they are inserted
                ' again, so saving replaces lines instead of adding a second copy.
                DEL_JualDetailOrder()           'Hapus Semua
                INS_DETAIL()
            End If

            ' Yes (6) prints and then resets, No (7) resets without printing, and Cancel leaves
            ' the form as it is. In every case the mode returns to "New".
            GlobalVariable.Msg = MsgBox("Cetak Sales Order?", MsgBoxStyle.YesNoCancel)
            If GlobalVariable.Msg = 6 Then
                GlobalVariable.ReportType = My.Settings.Ukuran_Faktur
                Try 'Proses Select Report
                    Select Case GlobalVariable.ReportType
                        Case "Medium"

                            ' Direct printing hands the temp detail table and the total to the
                            ' print form. The weight is shown only when it is not zero.
                            If My.Settings.DirectPrint2 = True Then
                                With DP_SO_Medium
                                    .dtPrintTemp = dtJualDetailTempO
                                    .Grandtotal = txtGrandTotal.Text
                                    If Berat <> 0 Then
                                        .Berat = Format(Berat, "###,###.##") & " Kg"
                                    Else
                                        .Berat = ""
                                    End If
                                    .Print_To_Printer()
                                End With
                            Else
                                ' The previous report is closed before loading, and the record
                                ' filter limits the output to this invoice number. One copy is
                                ' printed.
                                GlobalVariable.cryRpt.Close()
                                GlobalVariable.cryRpt.Load(Application.StartupPath & "\Report\rptOrder_Medium.rpt")
                                GlobalVariable.cryRpt.RecordSelectionFormula = "{JualDetailTemp.NoFak}='" & txtNoFak.Text & "'"
                                GET_Parameter()
                                CrDBLogin()
                                CR.ReportSource = GlobalVariable.cryRpt
                                ' "No Printer" means the report's own printer setting is kept.
                                If My.Settings.Printer_Faktur <> "No Printer" Then GlobalVariable.cryRpt.PrintOptions.PrinterName = My.Settings.Printer_Faktur
                                GlobalVariable.cryRpt.PrintToPrinter(1, False, 1, 0)
                            End If

                        Case "Medium Small"
                            GlobalVariable.cryRpt.Close()
                            GlobalVariable.cryRpt.Load(Application.StartupPath & "\Report\rptOrder_Medium_Small.rpt")
                            GlobalVariable.cryRpt.RecordSelectionFormula = "{JualDetailTemp.NoFak}='" & txtNoFak.Text & "'"
                            GET_Parameter()
                            CrDBLogin()
                            CR.ReportSource = GlobalVariable.cryRpt
                            If My.Settings.Printer_Faktur <> "No Printer" Then GlobalVariable.cryRpt.PrintOptions.PrinterName = My.Settings.Printer_Faktur
                            GlobalVariable.cryRpt.PrintToPrinter(1, False, 1, 0)

                    End Select
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                ' A ToolStripItem's PerformClick does nothing while the item is disabled, so it is
                ' enabled first.
                SimpanToolStripMenuItem.Enabled = True
                SimpanToolStripMenuItem.PerformClick()
            ElseIf GlobalVariable.Msg = 7 Then
                SimpanToolStripMenuItem.Enabled = True
                SimpanToolStripMenuItem.PerformClick()
            End If
            Jenis_Sales = "New"
        End If
    End Sub

    Private Sub cboAkun_SelectionChangeCommitted(sender As Object, e As EventArgs)
        btnSimpan.Enabled = True
        btnSimpan.Focus()
    End Sub

    Private Sub cboAkun_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            btnSimpan.Enabled = True
            btnSimpan.Focus()
        End If
    End Sub

    Private Sub btnCariBarang_Click(sender As Object, e As EventArgs) Handles btnCariBarang.Click
        With Find_Barang
            .Lokasi = cboLocation.Text
            .Status = "Sales_Order"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub lblCari_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblCari.LinkClicked
        btnCariBarang.PerformClick()
    End Sub

    Private Sub lblBayar_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblBayar.LinkClicked
        BayarToolStripMenuItem.PerformClick()
    End Sub

    Private Sub lblClose_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblClose.LinkClicked
        btnClose.PerformClick()
    End Sub

    Private Sub cboLocation_KeyDown(sender As Object, e As KeyEventArgs) Handles cboLocation.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' CEK_Lokasi places its result in GlobalVariable.StatusLokasi, which is copied here
            ' before it is tested.
            CEK_Lokasi(cboLocation.Text)
            StatusLokasi = GlobalVariable.StatusLokasi
            If StatusLokasi = True Then
                ' Quantity defaults to 1. With the checkbox ticked, the item is entered
                ' immediately instead of waiting for a quantity.
                txtQty.Text = 1
                If chkQty.CheckState = CheckState.Checked Then
                    Qty_Entered()
                Else
                    txtQty.Focus()
                End If
            Else
                MsgBox("Lokasi Tidak Tersedia", MsgBoxStyle.Critical)
            End If
        End If
    End Sub

    Private Sub dtKirim_KeyDown(sender As Object, e As KeyEventArgs) Handles dtKirim.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The save button is enabled only here or when an account is chosen, so saving comes
            ' at the end of the entry sequence.
            btnSimpan.Enabled = True
            btnSimpan.Focus()
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        btnCariMember.PerformClick()
    End Sub

    Private Sub mnuCariMember_Click(sender As Object, e As EventArgs) Handles mnuCariMember.Click
        btnCariMember.PerformClick()
    End Sub

    Private Sub mnuCariBarang_Click(sender As Object, e As EventArgs) Handles mnuCariBarang.Click
        btnCariBarang.PerformClick()
    End Sub

    Private Sub lblDate_KeyDown(sender As Object, e As KeyEventArgs) Handles lblDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtKirim.Select()
        End If
    End Sub
End Class
