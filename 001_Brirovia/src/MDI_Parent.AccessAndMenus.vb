' Sets which ribbon buttons, bars and tabs the current user can see, from the Hak_Akses row for
' Level, and wires the menu items that open child windows or reports. Hak_Akses reads the rights
' through SQL_Safe.ExecuteReaderSafe into the Reader field. It copies each column into a button's
' Visible flag, then hides a bar or tab when every button in it is hidden. It also sets the
' Editing and ManualPrice flags. After the rights, My.Settings switches can hide further buttons.
' Report handlers store the chosen ReportType before showing the Reports form and clicking its
' preview button.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports DevComponents.DotNetBar
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class MDI_Parent
    Inherits Office2007Form

    ''' <summary>
    ''' Group visibility is derived from the button values assigned just before each test, so each
    ''' group test must stay below the buttons it checks. Tabs and bars are only ever set to False
    ''' here, never back to True, so a group hidden on one call stays hidden on a later call even if
    ''' the rights change.
    ''' </summary>
    Public Sub Hak_Akses()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "SELECT * FROM Hak_Akses WHERE Level = @Level"
            ' Level is passed as a parameter instead of being joined into the SQL text;
            ' AddWithValue infers the SQL type from the runtime value of Level.
            .Parameters.AddWithValue("@Level", Level)
        End With

        Try
            Reader = SQL_Safe.ExecuteReaderSafe(cmd)
            While Reader.Read
                ' Hak_Akses is read only for the user's Level. Every matching row overwrites the
                ' same buttons, so the last row wins. With no row, all buttons keep their designer
                ' state. An exception on any column stops the loop, and the Catch below then hides
                ' every button and tab set here.
                Editing = CBool(Reader("Editing"))

                'MASTER DATA
                btnBarang.Visible = CBool(Reader("Barang"))
                ' The promo button has no column of its own and follows the Barang right, so
                ' granting item master also grants promos.
                btnPromoX.Visible = CBool(Reader("Barang"))
                btnJenis.Visible = CBool(Reader("Jenis"))
                btnCustomer.Visible = CBool(Reader("Customer"))
                btnSupplier.Visible = CBool(Reader("Supplier"))
                btnSalesman.Visible = CBool(Reader("Salesman"))
                btnLokasi.Visible = CBool(Reader("Lokasi"))
                btnUser.Visible = CBool(Reader("Users"))
                btnHakAkses.Visible = CBool(Reader("HakAkses"))
                btnPerusahaan.Visible = CBool(Reader("Perusahaan"))

                ' For example, a row with all eight listed columns false hides TabMasterData; if
                ' any one is true, the tab keeps whatever state it already had.
                If btnBarang.Visible = False And btnJenis.Visible = False And btnCustomer.Visible = False And btnSupplier.Visible = False And _
                   btnLokasi.Visible = False And btnUser.Visible = False And btnHakAkses.Visible = False And btnPerusahaan.Visible = False Then
                    TabMasterData.Visible = False
                End If

                'TRANSAKSI PENJUALAN ========================================================================================================
                btnPenjualanPOS.Visible = CBool(Reader("PenjualanPOS"))
                btnPenjualanFaktur.Visible = CBool(Reader("PenjualanFaktur"))
                btnSalesOrder.Visible = CBool(Reader("SalesOrder"))
                ' barPenjualan is hidden only when all three sales buttons are off; one granted
                ' sales right keeps the bar.
                If btnPenjualanPOS.Visible = False And btnPenjualanFaktur.Visible = False And btnSalesOrder.Visible = False Then
                    barPenjualan.Visible = False
                End If

                'TRANSAKSI PEMBELIAN =========================================================================================================
                btnPembelian.Visible = CBool(Reader("Pembelian"))
                ' The purchase order button shares the Pembelian column with the purchase button.
                btnPO.Visible = CBool(Reader("Pembelian"))
                btnPecahStock.Visible = CBool(Reader("PecahStock"))
                btnTransfer.Visible = CBool(Reader("Transfer"))
                ' The stock transfer report button follows the same Transfer right as the transfer
                ' transaction button.
                btnLTransferStock.Visible = CBool(Reader("Transfer"))

                btnReturJual.Visible = CBool(Reader("ReturJual"))
                btnReturBeli.Visible = CBool(Reader("ReturBeli"))
                btnPiutang.Visible = CBool(Reader("Piutang"))
                btnHutang.Visible = CBool(Reader("Hutang"))
                btnPenggunaan.Visible = CBool(Reader("Penggunaan"))
                btnPenyesuaian.Visible = CBool(Reader("Penyesuaian"))
                ' barTransaksi covers the nine purchase, stock, return and debt buttons; btnPO and
                ' btnLTransferStock are not part of the test, but they share columns with
                ' btnPembelian and btnTransfer.
                If btnPembelian.Visible = False And btnPecahStock.Visible = False And btnTransfer.Visible = False And btnReturJual.Visible = False And _
                btnReturBeli.Visible = False And btnPiutang.Visible = False And btnHutang.Visible = False And btnPenggunaan.Visible = False And btnPenyesuaian.Visible = False Then
                    barTransaksi.Visible = False
                End If

                ' Supplier-related sales access reuses the Supplier master column.
                btnSalesSupplier.Visible = CBool(Reader("Supplier"))

                ' This is the union of the two bar tests above, so tabTransaksi survives if either
                ' bar has a button. Example: only PenjualanPOS true hides barTransaksi but keeps
                ' tabTransaksi.
                If btnPenjualanPOS.Visible = False And btnPenjualanFaktur.Visible = False And btnSalesOrder.Visible = False And _
                    btnPembelian.Visible = False And btnPecahStock.Visible = False And btnTransfer.Visible = False And btnReturJual.Visible = False And _
                btnReturBeli.Visible = False And btnPiutang.Visible = False And btnHutang.Visible = False And btnPenggunaan.Visible = False And btnPenyesuaian.Visible = False Then
                    tabTransaksi.Visible = False
                End If


                'TRANSAKSI AKUNTANSI========================================================================================================
                btnJum.Visible = CBool(Reader("JUM"))
                ' Project journal follows the JUM right, while journal processing is driven by the
                ' BKM column.
                btnJurnalProyek.Visible = CBool(Reader("JUM"))
                btnProsesJurnal.Visible = CBool(Reader("BKM"))
                If btnJum.Visible = False And btnProsesJurnal.Visible = False Then
                    tabTransaksiAkuntansi.Visible = False
                End If


                'LAPORAN ====================================================================================================================
                btnLKPenjualan.Visible = CBool(Reader("LKPenjualan"))
                btnLKKasHarian.Visible = CBool(Reader("LKKasHarian"))
                btnLKas.Visible = CBool(Reader("LKas"))
                btnLPenjualan.Visible = CBool(Reader("LPenjualan"))
                btnLPembelian.Visible = CBool(Reader("LPembelian"))
                btnLPiutang.Visible = CBool(Reader("LPiutang"))
                btnLHutang.Visible = CBool(Reader("LHutang"))
                btnLReturJual.Visible = CBool(Reader("LReturJual"))
                btnLReturBeli.Visible = CBool(Reader("LReturBeli"))
                btnLPenyesuaian.Visible = CBool(Reader("LPenyesuaian"))
                btnLLRByHPP.Visible = CBool(Reader("LLRByHPP"))
                btnLCustomer.Visible = CBool(Reader("LCustomer"))
                btnLSupplier.Visible = CBool(Reader("LSupplier"))
                btnLStock.Visible = CBool(Reader("LStock"))
                ' The product list report shares the LStock right.
                btnLDaftarProduk.Visible = CBool(Reader("LStock"))

                ' This one column read is wrapped on its own: if LStock_Periodic is missing or
                ' cannot be converted, the error is swallowed, btnStockPeriodic keeps its previous
                ' state and the loop carries on, instead of dropping into the outer Catch.
                Try
                    btnStockPeriodic.Visible = CBool(Reader("LStock_Periodic"))
                Catch ex As Exception
                End Try

                ' Consignment stock and the supplier stock report share LStockKonsinyasi; critical
                ' stock and dead stock share LStockKritis.
                btnLStockKonsinyasi.Visible = CBool(Reader("LStockKonsinyasi"))
                btnL_StockSupplier.Visible = CBool(Reader("LStockKonsinyasi"))
                btnLStockKritis.Visible = CBool(Reader("LStockKritis"))
                btnDeadStock.Visible = CBool(Reader("LStockKritis"))
                ' btnLStock acts as a parent item: if none of its sub items is visible after the
                ' assignments above, it is hidden even when LStock itself is granted. This forced
                ' value then feeds into the TabLaporan test below.
                If btnLStock.VisibleSubItems <= 0 Then
                    btnLStock.Visible = False
                End If
                ' TabLaporan is hidden only when all fourteen listed report buttons are off.
                If btnLKas.Visible = False And _
                    btnLPenjualan.Visible = False And _
                    btnLPembelian.Visible = False And _
                    btnLPiutang.Visible = False And _
                    btnLHutang.Visible = False And _
                    btnLReturBeli.Visible = False And _
                    btnLReturJual.Visible = False And _
                    btnLPenyesuaian.Visible = False And _
                    btnLLRByHPP.Visible = False And _
                    btnLCustomer.Visible = False And _
                    btnLSupplier.Visible = False And _
                    btnLStock.Visible = False And _
                    btnLStockKonsinyasi.Visible = False And _
                    btnLStockKritis.Visible = False Then
                    TabLaporan.Visible = False
                End If

                ' With the PPN setting off, the tax report group is hidden and its two child
                ' buttons are not read at all. With it on, the group is first shown, then hidden
                ' again when neither the output-tax (LPenjualan) nor the input-tax (Pembelian)
                ' child is granted.
                If My.Settings.PPN = False Then
                    btnLPPN.Visible = False
                Else
                    btnLPPN.Visible = True
                        btnLPPNKeluaran.Visible = CBool(Reader("LPenjualan"))
                        btnLPPNMasukan.Visible = CBool(Reader("Pembelian"))
                        If btnLPPNMasukan.Visible = False And btnLPPNKeluaran.Visible = False Then btnLPPN.Visible = False
                End If

                'LAPORAN AKUNTANSI =========================================================================================================
                btnLAKas.Visible = CBool(Reader("LAKas"))
                btnLAJUM.Visible = CBool(Reader("LAJUM"))
                btnLABB.Visible = CBool(Reader("LABB"))
                btnLAKeuangan.Visible = CBool(Reader("LAKeuangan"))
                ' Accounting reports tab is hidden when all four of its report buttons are off.
                If btnLAKas.Visible = False And btnLAJUM.Visible = False And btnLABB.Visible = False And btnLAKeuangan.Visible = False Then
                    TabLaporanAkuntansi.Visible = False
                End If

                '============================================================================================================================
                btnPencarian.Visible = CBool(Reader("Pencarian"))
                '===========================================================================================================================
                btnAccountList.Visible = CBool(Reader("AccountList"))
                ' Opening balance and auto journal each have their own column.
                btnSaldoAwal.Visible = CBool(Reader("SaldoAwal"))
                btnAutoJurnal.Visible = CBool(Reader("AutoJurnal"))

                ' Closing the books maps to TutupBuku and btnTOther to BatalTutupBuku.
                btnTAkuntansi.Visible = CBool(Reader("TutupBuku"))
                btnTOther.Visible = CBool(Reader("BatalTutupBuku"))

                btnSetting.Visible = CBool(Reader("Setting"))
                btnServerSetting.Visible = CBool(Reader("ServerSetting"))
                ' Maintenance, like Setting and ServerSetting, is a single per-level flag with no
                ' group test.
                btnMaintenance.Visible = CBool(Reader("Maintenance"))

                'PENJUALAN
                ManualPrice = CBool(Reader("Manual_Price"))

                ' The dashboard button is driven by the BKK column.
                btnDashboard.Visible = CBool(Reader("BKK"))
            End While
        Catch ex As Exception
            ' When the rights cannot be read, nothing is granted.
            Editing = False
            ManualPrice = False
            btnBarang.Visible = False
            btnPromoX.Visible = False
            btnJenis.Visible = False
            btnCustomer.Visible = False
            btnSupplier.Visible = False
            btnSalesman.Visible = False
            btnLokasi.Visible = False
            btnUser.Visible = False
            btnHakAkses.Visible = False
            btnPerusahaan.Visible = False
            ' Here bars and tabs are hidden directly, since the derived group tests in the loop
            ' may not have run before the failure.
            TabMasterData.Visible = False
            btnPenjualanPOS.Visible = False
            btnPenjualanFaktur.Visible = False
            btnSalesOrder.Visible = False
            barPenjualan.Visible = False
            btnPembelian.Visible = False
            btnPO.Visible = False
            btnPecahStock.Visible = False
            btnTransfer.Visible = False
            btnLTransferStock.Visible = False
            btnReturJual.Visible = False
            btnReturBeli.Visible = False
            btnPiutang.Visible = False
            btnHutang.Visible = False
            btnPenggunaan.Visible = False
            btnPenyesuaian.Visible = False
            barTransaksi.Visible = False
            btnSalesSupplier.Visible = False
            tabTransaksi.Visible = False
            btnJum.Visible = False
            btnJurnalProyek.Visible = False
            btnProsesJurnal.Visible = False
            tabTransaksiAkuntansi.Visible = False
            btnLKPenjualan.Visible = False
            btnLKKasHarian.Visible = False
            btnLKas.Visible = False
            btnLPenjualan.Visible = False
            btnLPembelian.Visible = False
            btnLPiutang.Visible = False
            btnLHutang.Visible = False
            btnLReturJual.Visible = False
            btnLReturBeli.Visible = False
            btnLPenyesuaian.Visible = False
            btnLLRByHPP.Visible = False
            btnLCustomer.Visible = False
            btnLSupplier.Visible = False
            btnLStock.Visible = False
            btnLDaftarProduk.Visible = False
            ' btnStockPeriodic is hidden here as well, even though its own read in the loop
            ' failing alone does not reach this block.
            btnStockPeriodic.Visible = False
            btnLStockKonsinyasi.Visible = False
            btnL_StockSupplier.Visible = False
            btnLStockKritis.Visible = False
            btnDeadStock.Visible = False
            TabLaporan.Visible = False
            btnLPPN.Visible = False
            btnLPPNKeluaran.Visible = False
            btnLPPNMasukan.Visible = False
            btnLAKas.Visible = False
            btnLAJUM.Visible = False
            btnLABB.Visible = False
            btnLAKeuangan.Visible = False
            TabLaporanAkuntansi.Visible = False
            btnPencarian.Visible = False
            btnAccountList.Visible = False
            btnSaldoAwal.Visible = False
            btnAutoJurnal.Visible = False
            btnTAkuntansi.Visible = False
            btnTOther.Visible = False
            btnSetting.Visible = False
            btnServerSetting.Visible = False
            btnMaintenance.Visible = False
            btnDashboard.Visible = False
        End Try

        ' These settings checks run after the Try, so they apply whether the rights were read,
        ' absent or failed. They only hide: turning a setting on does not show the button, which
        ' then keeps the state from the rights or the designer.
        If My.Settings.MultiLocation = False Then
            ' Without multi-location, location master and stock transfer are hidden even when the
            ' level grants them.
            btnLokasi.Visible = False
            btnTransfer.Visible = False
        End If

        If My.Settings.Point_Enabled = False Then
            ' btnPoint and btnKomisi are not covered by any Hak_Akses column, so these settings
            ' alone decide whether they are hidden.
            btnPoint.Visible = False
        End If

        If My.Settings.Komisi = False Then
            btnKomisi.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the form reached through Barang as an MDI child; MdiParent is set before Show so the
    ''' form appears inside this window.
    ''' </summary>
    Private Sub ShowNewForm(ByVal sender As Object, ByVal e As EventArgs) Handles mnuBarang.Click
        With Barang
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Closing the MDI parent also closes the child forms shown inside it. No Handles clause is
        ' attached, so this runs only if wired elsewhere.
        Me.Close()
    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StatusBarToolStripMenuItem.Click
        ' The status strip follows the menu item's Checked state after the click.
        StatusStrip.Visible = StatusBarToolStripMenuItem.Checked
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CascadeToolStripMenuItem.Click
        ' LayoutMdi rearranges only the MDI child windows currently open in this parent.
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub StretchVerticalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StretchVerticalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub StretchHorizontalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StretchHorizontalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ArrangeIconsToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub JenisBarangToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuJenis.Click
        ' Status is assigned before Show, so the Jenis form already holds the "Kelola Jenis" mode
        ' when it is displayed.
        Jenis.Status = "Kelola Jenis"
        Jenis.MdiParent = Me
        Jenis.Show()
        Jenis.Focus()
    End Sub

    Private Sub SupplierToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSupplier.Click
        Supplier_List.MdiParent = Me
        Supplier_List.Show()
        Supplier_List.Focus()
    End Sub

    Private Sub CustomersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCustomer.Click
        Customer_List.MdiParent = Me
        Customer_List.Show()
        Customer_List.Focus()
    End Sub

    Private Sub ToolBarMasterMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub PenjualanToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPOS.Click
        ' Sales gets no MdiParent, so it opens as its own top-level window rather than inside the
        ' parent; Jenis_Sales is set to "New" first.
        Sales.Jenis_Sales = "New"
        Sales.Show()
        Sales.Focus()
    End Sub

    Private Sub PembelianToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPembelian.Click
        With Purchase_List
            .MdiParent = Me
            ' Purchase_State is set to "Show All" before the list is shown.
            .Purchase_State = "Show All"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        ' Now is formatted with the current culture, so day and month names follow the machine's
        ' language.
        FooterDate.Text = Format(Now, "dddd, dd MMMM yyyy")
        ' "hh" is a 12-hour clock with no AM/PM marker, so 14:05:09 shows as 02:05:09.
        footerTime.Text = Format(Now, "hh:mm:ss")
    End Sub

    Private Sub ReturPenjualanToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuReturJual.Click
        With Sales_Return_List
            ' The sales return list and the purchase return list below are opened the same way, as
            ' MDI children that take focus.
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ReturPembelianToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuReturPembelian.Click
        With Purchase_Return_List
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PenerimaanPiutangToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPiutang.Click
        With Piutang_List
            .MdiParent = Me
            ' Piutang_State is set to "Show All" before the list is shown, matching the purchase
            ' list handler.
            .Piutang_State = "Show All"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PembayaranHutangToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuHutang.Click
        With Hutang_List
            .MdiParent = Me
            ' Hutang_State is set to "Show All" before the list is shown.
            .Hutang_State = "Show All"
            .Show()
            .Show()
        End With
    End Sub

    Private Sub PenyesuaianStockToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPenyesuaianStock.Click
        ' The stock opname form opens as an MDI child of this window.
        Stock_Opname.MdiParent = Me
        Stock_Opname.Show()
        Stock_Opname.Show()
    End Sub

    Private Sub PiutangToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PiutangToolStripMenuItem.Click
        ' ReportType is set first and copied into lblReport, then the form is shown and
        ' btnPreview.PerformClick raises its Click handler, so the preview runs at once for this
        ' report type. The handlers below follow the same order and differ only in the string.
        ReportType = "Periodic Piutang"
        With Reports
            .MdiParent = Me
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            .btnPreview.PerformClick()
        End With
    End Sub

    Private Sub HutangToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles HutangToolStripMenuItem1.Click
        ' Same sequence as the Piutang report, for "Periodic Hutang".
        ReportType = "Periodic Hutang"
        With Reports
            .MdiParent = Me
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            .btnPreview.PerformClick()
        End With
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ReturPenjualanToolStripMenuItem.Click
        ' Same sequence, for "Sales Return".
        ReportType = "Sales Return"
        With Reports
            .MdiParent = Me
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            .btnPreview.PerformClick()
        End With
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ReturPembelianToolStripMenuItem.Click
        ' Same sequence, for "Purchase Return".
        ReportType = "Purchase Return"
        With Reports
            .MdiParent = Me
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            .btnPreview.PerformClick()
        End With
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles PenyesuaianToolStripMenuItem.Click
        ' Same sequence, for the stock adjustment report "Atur Stock".
        ReportType = "Atur Stock"
        With Reports
            .MdiParent = Me
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            .btnPreview.PerformClick()
        End With
    End Sub

    Private Sub LRAkibatPerubahanHPPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LRAkibatPerubahanHPPToolStripMenuItem.Click
        ' Same sequence, for "RL_By_HPP".
        ReportType = "RL_By_HPP"
        With Reports
            .MdiParent = Me
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            .btnPreview.PerformClick()
        End With
    End Sub

    Private Sub BiayaOperasionalToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ByOpMenu.Click
        ' Same sequence, for "Biaya Operasional"; this handler is attached to ByOpMenu.
        ReportType = "Biaya Operasional"
        With Reports
            .MdiParent = Me
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            .btnPreview.PerformClick()
        End With
    End Sub
End Class
