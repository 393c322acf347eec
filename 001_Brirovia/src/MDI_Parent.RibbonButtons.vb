Partial Public Class MDI_Parent
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub Timer_Foot_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Foot.Tick
        If FooterCopyRight.Text = "Kirana Tech" Then
            FooterCopyRight.Text = "Kirana Labs"
        ElseIf FooterCopyRight.Text = "Kirana Labs" Then
            FooterCopyRight.Text = "Copyright © Kirana Labs 2011"
        ElseIf FooterCopyRight.Text = "Copyright © Kirana Labs 2011" Then
            FooterCopyRight.Text = "Computer Software For Integrated Business System"
        ElseIf FooterCopyRight.Text = "Computer Software For Integrated Business System" Then
            FooterCopyRight.Text = "Budi Santoso"
        ElseIf FooterCopyRight.Text = "Budi Santoso" Then
            FooterCopyRight.Text = "Kirana Tech"
        End If
    End Sub

#Region "MDI"
#Region "Data"
#Region "Level 1"
    Private Sub btnBarang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBarang.Click
        mnuBarang.PerformClick()
    End Sub
    Private Sub btnJenis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJenis.Click
        mnuJenis.PerformClick()
    End Sub
    Private Sub btnCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomer.Click
        mnuCustomer.PerformClick()
    End Sub
    Private Sub btnSupplier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupplier.Click
        mnuSupplier.PerformClick()
    End Sub
    Private Sub btnUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUser.Click
        mnuUser.PerformClick()
    End Sub
    Private Sub btnPerusahaan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPerusahaan.Click
        mnuPerusahaan.PerformClick()
  End Sub
#End Region
#End Region
#Region "Transaksi"
#Region "Level 1"
    Private Sub btnPenjualanPOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPenjualanPOS.Click
        mnuPOS.PerformClick()  'Penjualan POS
    End Sub
    Private Sub btnPenjualanFaktur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPenjualanFaktur.Click
        mnuPenjualanFaktur.PerformClick()
    End Sub

    Private Sub btnPembelian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPembelian.Click
        mnuPembelian.PerformClick()
    End Sub
    Private Sub btnReturJual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturJual.Click
        mnuReturJual.PerformClick()
  End Sub
    Private Sub btnReturBeli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturBeli.Click
        mnuReturPembelian.PerformClick()
    End Sub
    Private Sub btnPiutang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiutang.Click
        mnuPiutang.PerformClick()
    End Sub
    Private Sub btnHutang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHutang.Click
        mnuHutang.PerformClick()
    End Sub
    Private Sub btnPenggunaan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPenggunaan.Click
        mnuPenggunaanStock.PerformClick()
    End Sub
    Private Sub btnPenyesuaian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPenyesuaian.Click
        mnuPenyesuaianStock.PerformClick() 'Penyesuaian 
    End Sub
    Private Sub btnKasMasuk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mnuKasMasuk.PerformClick()  'Kas Masuk
    End Sub
    Private Sub btnKasKeluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mnuKasKeluar.PerformClick()  'Kas Keluar
    End Sub
    Private Sub btnMutasi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mnuMutasi.PerformClick() 'Mutasi
    End Sub
    Private Sub btnNonKas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mnuJurnalUmum.PerformClick()
    End Sub
    Private Sub btnTransaksiOtomatis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJum.Click
        GlobalVariable.List_Type = "JUM"

        With List_Transaksi
            .MdiParent = Me
            .Show()
            .Focus()
            .Text = "Transaksi " & GlobalVariable.List_Type
            .btnRefresh.PerformClick()
            .btnRefresh.PerformClick()
        End With
    End Sub
#End Region
#Region "Level 2"
    Private Sub ButtonItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem1.Click
        PenjualanHeaderToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ButtonItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem14.Click
        PenjualanDetailToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ButtonItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem16.Click
        PenjualanBerdasarkanBarangToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ButtonItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem17.Click
        PenjualanPerUserToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ButtonItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem18.Click
        PenjualanPerItemToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ButtonItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem19.Click
        PenjualanBerdasarkanJenisToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ButtonItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem20.Click
        TopSalesToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ButtonItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem22.Click
        AllConsignorToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ButtonItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem23.Click
        PerConsignorToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ButtonItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem24.Click
        HeaderToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ButtonItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem25.Click
        DetailToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ButtonItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem26.Click
        PerSupplierToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ButtonItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem27.Click
        PerItemToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ButtonItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem28.Click
        PiutangToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ButtonItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem31.Click
        HutangJatuhTempoToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ButtonItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem29.Click
        PiutangJatuhTempoToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ButtonItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem30.Click
        HutangToolStripMenuItem1.PerformClick()
  End Sub
#End Region
#End Region
#Region "Laporan"
#Region "Penjualan"
    Private Sub btnRRLByHPP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLLRByHPP.Click
        LRAkibatPerubahanHPPToolStripMenuItem.PerformClick()
  End Sub
#End Region
#Region "Data"
#Region "Level 2"
    Private Sub ButtonItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem32.Click
        ListCustomersToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ButtonItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem33.Click
        CustomerDetailToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ButtonItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem34.Click
        ListSupplierToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ButtonItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem35.Click
        SupplierDetailToolStripMenuItem.PerformClick()
  End Sub
#End Region
#End Region
#Region "Level 1"
    Private Sub btnRStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLStock.Click
        StockToolStripMenuItem1.PerformClick()
    End Sub
    Private Sub btnStockKonsinyasi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLStockKonsinyasi.Click
        StockKonsinyasiToolStripMenuItem.PerformClick()
    End Sub
    Private Sub btnRStockKritis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLStockKritis.Click
        Try
            Cursor = Cursors.WaitCursor

            With Progress
                .MdiParent = Me
                .Show()
                .Focus()
                .Process_Stock(False)
            End With

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        Finally
            Cursor = Cursors.Default
        End Try

        StockKritisToolStripMenuItem.PerformClick()
    End Sub
    Private Sub btnRPerhitunganStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LembarPerhitunganStockFisikToolStripMenuItem.PerformClick()
    End Sub
#End Region
#Region "Level 1"
    Private Sub btnKasHarian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLAKas.Click
        mnuKasHarian.PerformClick()
    End Sub
    Private Sub btnJurnalUmum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLAJUM.Click
        JurnalUmumToolStripMenuItem1.PerformClick()
    End Sub
    Private Sub btnBukuBesar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLABB.Click
        BukuBesarToolStripMenuItem.PerformClick()
    End Sub
    Private Sub btnLaporanKeuangan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLAKeuangan.Click
        LaporanKeuanganToolStripMenuItem.PerformClick()
    End Sub
    Private Sub btnPencarian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPencarian.Click
        PencarianTransaksiToolStripMenuItem.PerformClick()
  End Sub
#End Region
#End Region
#Region "Akuntansi"
#Region "Level 1"
    Private Sub btnSetupAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccountList.Click
        SetupAcountListMenu.PerformClick()
    End Sub
    Private Sub btnSetupSaldoAwal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaldoAwal.Click
        SetupSaldoAwal.PerformClick()
    End Sub
    Private Sub btnAutoJurnal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoJurnal.Click
        AutoJurnalMnu.PerformClick()
    End Sub
    Private Sub btnTutupBuku_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutupBuku.Click
        TutupBukuToolStripMenuItem.PerformClick()
    End Sub
    Private Sub btnBatalTutupBuku_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatalTutupBuku.Click
        BatalTutupBukuToolStripMenuItem.PerformClick()
  End Sub
#End Region
#End Region
#Region "Setting"
    Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click
        SettingsToolStripMenuItem.PerformClick()
    End Sub
    Private Sub btnAccessibility_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccessibility.Click
        AccessibilityToolStripMenuItem.PerformClick()
    End Sub
  Private Sub btnServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnServerSetting.Click
    ServerSettingToolStripMenuItem.PerformClick()
  End Sub
#End Region

    Private Sub btnMaintenance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaintenance.Click
        BackupRestoreToolStripMenuItem.PerformClick()
    End Sub
    Private Sub btnAktivasi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAktivasi.Click
        AktivasiToolStripMenuItem.PerformClick()
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ExitToolStripMenuItem.PerformClick()
    End Sub
    Private Sub btnAnggotaKoperasi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnggotaKoperasi.Click
        mnuAnggotaMaster.PerformClick() 'Anggota
    End Sub
    Private Sub btnSimpananAnggota_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpananAnggota.Click
        mnuAnggotaSimpanan.PerformClick() 'Simpanan Anggota
    End Sub
    Private Sub mnuAnggotaSimpanan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAnggotaSimpanan.Click
        With Anggota_Simpanan_List
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub


    Private Sub btnKasHarian2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLKas.Click
        mnuKasHarian.PerformClick()
    End Sub
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        System.Diagnostics.Process.Start("https://help.kirana.example/?app=Brirovia")
    End Sub

    Private Sub btnLaporanPenjualan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLKPenjualan.Click

        With R_Sales_User
            .MdiParent = Me
            .Show()
            .btnRefresh.PerformClick()
            .txtKodeUser.Text = GlobalVariable.User_ID
            .CEK_USER()
            .btnPrintSumaries.PerformClick()

            'Daily Sales
            Dim c_Time As Integer = Date.Now.ToString("HH")
            If Not My.Settings.JamTutup > c_Time Then
                .btnPrintSumariesAll.PerformClick()
            End If

            .Close()
        End With
    End Sub
    Private Sub PenjualanSumariesMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PenjualanSumariesMenu.Click

        With R_Sales_Sumaries
            .MdiParent = Me
            .Show()
            .Focus()
        End With

    End Sub
    Private Sub ButtonItem36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem36.Click
        PenjualanSumariesMenu.PerformClick()
    End Sub
    Private Sub HistoryPembatalanTransaksiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HistoryPembatalanTransaksiToolStripMenuItem.Click
        With History_List
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub ButtonItem37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem37.Click
        HistoryPembatalanTransaksiToolStripMenuItem.PerformClick()
  End Sub
    Private Sub FooterLT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FooterLT.Click
        GlobalVariable.Msg = MsgBox("Clear Activation?", MsgBoxStyle.YesNo)

        If GlobalVariable.Msg = vbYes Then
            My.Settings.ActivationCode = ""
            My.Settings.Save()
        End If
   End Sub
    Private Sub ButtonItem38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Hide()
    End Sub
#Region ""
    Private Sub btnPecah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPecahStock.Click
        '"1. Open CN (Pecah)"
        With Pecah_Stock_List
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnLokasi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLokasi.Click
        '"2. Open CN (Rak)"
        With Lokasi
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransfer.Click
        '"3. Open CN (Transfer)"
        With Stock_Transfer_List
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnSalesOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalesOrder.Click
        '"4. Open CN (Sales Order)"
        With Sales_List_Order
            .Status_Form = "Sales"
            .MdiParent = Me
            .Show()
            .Focus()
            .btnRefresh.PerformClick()
        End With
    End Sub
    Private Sub btnrptSO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrptSO.Click
        '"5. Open CN (r Sales Order)"
        With R_Sales_Order
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnHakAkses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHakAkses.Click
        With Hak_AksesFrm
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnDaftarProduk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLDaftarProduk.Click
        'CN Daftar Produk
        With R_Daftar_Produk
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnLKasirHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLKasirHeader.Click
        GlobalVariable.ReportType = "Periodic Sales Per Kasir Header"

        With Reports
            .MdiParent = Me
            .CR.Dock = DockStyle.Fill
            .lblReport.Visible = False
            .lblReport.Text = GlobalVariable.ReportType
            .Show()
            .Focus()
            .btnPreview.PerformClick()
        End With

    End Sub
    Private Sub btnLKasirHeaderDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLKasirHeaderDetail.Click
        GlobalVariable.ReportType = "Periodic Sales Per Kasir Detail"

        With Reports
            .MdiParent = Me
            .CR.Dock = DockStyle.Fill
            .lblReport.Visible = False
            .lblReport.Text = GlobalVariable.ReportType
            .Show()
            .Focus()
            .btnPreview.PerformClick()
        End With
    End Sub
    Private Sub btnStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStock.Click, StockToolStripMenuItem1.Click
        With R_Stock
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnSalesProduk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalesProduk.Click
        With R_Sales_TipeSales
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnStockPeriodic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStockPeriodic.Click
        With R_Stock_Periodic
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnLReturJual_All_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLReturJual_All.Click
        ReturPenjualanToolStripMenuItem.PerformClick()
    End Sub
    Private Sub btnLReturJualSpecific_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLReturJualSpecific.Click
        With Sales_Return_Itemized
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnLReturBeliAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLReturBeliAll.Click
        ReturPembelianToolStripMenuItem.PerformClick()
    End Sub
    Private Sub btnLReturBeliSpecific_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLReturBeliSpecific.Click
        With Purchase_Return_Itemized
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnPenyesuaianAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPenyesuaianAll.Click
        PenyesuaianToolStripMenuItem.PerformClick()
    End Sub
    Private Sub btnPenyesuaianSpecific_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPenyesuaianSpecific.Click
        With Stock_Atur_Itemized
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnDailySales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDailySales.Click

        With R_Daily_Sales
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnOmzetBulanan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOmzetHarian.Click

        With R_Grafik_Omzet_H
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnOmzetBulanan_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOmzetBulanan.Click

        With R_Grafik_Omzet_B
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnSalesman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalesman.Click
        With Salesman
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub ButtonItem39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem39.Click
        With R_Sales_Salesman
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        Cursor = Cursors.WaitCursor
        CheckUpdateManual()
        Cursor = Cursors.Default
    End Sub

    Private Sub CheckUpdateManual()
        Dim downloadLink As String = ""

        ' List untuk menyimpan versi baru yang lebih tinggi dari versi saat ini.
        ' Key = versi (Double, misal 5.13), Value = changelog string.
        Dim newerVersions As New List(Of KeyValuePair(Of Double, String))

        Try
            Dim apiHost As String = My.Settings.Update_URL
            Dim wc As New Net.WebClient()
            wc.Encoding = System.Text.Encoding.UTF8
            Try
                Dim response As String = wc.DownloadString(apiHost & "/updater/Brirovia")

                downloadLink = ExtractJsonValue(response, "link")
                If downloadLink = "" Then downloadLink = "https://kirana.example/share/updater/Brirovia.exe"

                ' Parse response untuk cari versi yang lebih tinggi dari AppVer saat ini.
                newerVersions = ParseNewerVersions(response, GlobalVariable.AppVer)
            Catch ex As Exception
                Debug.WriteLine("CheckUpdate error: " & ex.Message)
                MsgBox("Gagal cek update: " & ex.Message, MsgBoxStyle.Exclamation, "Update Check")
                Exit Sub
            Finally
                wc.Dispose()
            End Try
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
            Exit Sub
        End Try

        If newerVersions.Count > 0 Then
            ' Cari versi paling tinggi dari daftar versi yang lebih baru.
            Dim maxVersion As Double = 0
            Dim combinedChangelog As String = ""
            For Each item In newerVersions
                If item.Key > maxVersion Then
                    maxVersion = item.Key
                End If
            Next

            ' Rangkai seluruh changelog yang lebih baru, diurutkan dari yang terbesar ke kecil.
            Dim sortedVersions(newerVersions.Count - 1) As KeyValuePair(Of Double, String)
            newerVersions.CopyTo(sortedVersions)
            Array.Sort(sortedVersions, Function(a, b) b.Key.CompareTo(a.Key))
            For Each item In sortedVersions
                combinedChangelog &= item.Key.ToString("F2") & " : " & item.Value & vbCrLf
            Next

            With Dialog_Updater
                .lblVersi.Text = "Versi " & maxVersion.ToString("F2") & " Tersedia. Update Sekarang?"
                .RTB.Text = combinedChangelog
                .ShowDialog()
            End With

            If Dialog_Updater.DialogResult = Windows.Forms.DialogResult.OK Then
                With Update_Downloader
                    .FileURL = downloadLink.Replace("open?id", "uc?export=download&id")
                    .MdiParent = Me
                    .Show()
                    .Focus()
                    .btnDownload.PerformClick()
                End With
            End If
        Else
            MsgBox("Anda Sudah Memiliki Versi Terbaru", vbInformation)
        End If
    End Sub

    Private Sub btnOSK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOSK.Click
        Try
            If CDbl(Environment.OSVersion.Version.Major.ToString & Environment.OSVersion.Version.Minor.ToString) > 61 Then
                System.Diagnostics.Process.Start("C:\Program Files\Common Files\Microsoft Shared\ink\TabTip.exe")
            Else
                System.Diagnostics.Process.Start("osk.exe")
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

#End Region
#End Region
End Class
