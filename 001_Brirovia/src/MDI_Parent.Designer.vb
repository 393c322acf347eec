Partial Class MDI_Parent
    Inherits DevComponents.DotNetBar.Office2007Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDI_Parent))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBarang = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuJenis = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCustomer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSupplier = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.DaftarAktivaTetapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAnggotaMaster = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPerusahaan = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransaksiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransaksiMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPOS = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPenjualanFaktur = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPembelian = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReturJual = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReturPembelian = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPiutang = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHutang = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPenggunaanStock = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPenyesuaianStock = New System.Windows.Forms.ToolStripMenuItem()
        Me.ByOpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransaksiAkuntansiMnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKasMasuk = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKasKeluar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMutasi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuJurnalUmum = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListTransaksi = New System.Windows.Forms.ToolStripMenuItem()
        Me.KoperasiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAnggotaSimpanan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.LaporanMnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PenjualanToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PenjualanHeaderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PenjualanDetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PenjualanSumariesMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PenjualanPerCustomerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PenjualanBerdasarkanBarangToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PenjualanPerUserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PenjualanPerItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PenjualanBerdasarkanJenisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopSalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PenjualanKonsinyasiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllConsignorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerConsignorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HistoryPembatalanTransaksiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PembelianToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeaderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerSupplierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.PiutangToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PiutangJatuhTempoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.HutangToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HutangJatuhTempoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReturPenjualanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReturPembelianToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.PenyesuaianToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LRAkibatPerubahanHPPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListCustomersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerDetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListSupplierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupplierDetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.StockToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockKritisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockKonsinyasiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LembarPerhitunganStockFisikToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LaporanAkuntansiMnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.JurnalUmumToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BukuBesarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LaporanKeuanganToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKasHarian = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolMnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PencarianTransaksiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetupAcountListMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetupSaldoAwal = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoJurnalMnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TutupBukuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BatalTutupBukuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServerSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccessibilityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatabaseMaintenanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackupRestoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.AktivasiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SystemInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NormalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaxzimizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinimizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StretchVerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StretchHorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArrangeIconsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshBarangToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.lblTimerSyncCount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PB = New System.Windows.Forms.ToolStripProgressBar()
        Me.lblSync = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel11 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel12 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FooterUserID = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FooterUserName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FooterDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.footerTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FooterLT = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FooterLicence = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.footerWeb = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.xmppStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel13 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.toolMessenger = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel14 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RefreshBarangToolStrip = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FooterCopyRight = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.Hlp = New System.Windows.Forms.HelpProvider()
        Me.Timer_Foot = New System.Windows.Forms.Timer(Me.components)
        Me.ribbonControl = New DevComponents.DotNetBar.RibbonControl()
        Me.RibbonPanel4 = New DevComponents.DotNetBar.RibbonPanel()
        Me.BarSalesReport = New DevComponents.DotNetBar.RibbonBar()
        Me.btnDashboard = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLKas = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLDaftarProduk = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLPenjualan = New DevComponents.DotNetBar.ButtonItem()
        Me.btnOmzetHarian = New DevComponents.DotNetBar.ButtonItem()
        Me.btnOmzetBulanan = New DevComponents.DotNetBar.ButtonItem()
        Me.btnrptSO = New DevComponents.DotNetBar.ButtonItem()
        Me.btnDailySales = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem36 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem42 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSalesProduk = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem14 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem16 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem18 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem17 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem19 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem15 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem3 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem4 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem45 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemSalesmanReport = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem39 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem20 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem21 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem22 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem23 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem41 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem37 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnR_Pending = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLPembelian = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem24 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem25 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem26 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem27 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLPiutang = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem28 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem29 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLDaftarPiutang = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLHutang = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem30 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem31 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLDaftarHutang = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLReturJual = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLReturJual_All = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLReturJualSpecific = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLReturBeli = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLReturBeliAll = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLReturBeliSpecific = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLPenyesuaian = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPenyesuaianAll = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPenyesuaianSpecific = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLTransferStock = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLLRByHPP = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLCustomer = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem32 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem46 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem33 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem5 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLSupplier = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem34 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem35 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem6 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLStock = New DevComponents.DotNetBar.ButtonItem()
        Me.btnStock = New DevComponents.DotNetBar.ButtonItem()
        Me.btnStockPeriodic = New DevComponents.DotNetBar.ButtonItem()
        Me.btnKartuStok = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLStockKonsinyasi = New DevComponents.DotNetBar.ButtonItem()
        Me.btnL_StockSupplier = New DevComponents.DotNetBar.ButtonItem()
        Me.btnDeadStock = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLStockKritis = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLPPN = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLPPNMasukan = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLPPNKeluaran = New DevComponents.DotNetBar.ButtonItem()
        Me.ribbonPanel1 = New DevComponents.DotNetBar.RibbonPanel()
        Me.BarMasterData = New DevComponents.DotNetBar.RibbonBar()
        Me.btnBarang = New DevComponents.DotNetBar.ButtonItem()
        Me.btnJenis = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPromoX = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCustomer = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSupplier = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSalesman = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLokasi = New DevComponents.DotNetBar.ButtonItem()
        Me.btnUser = New DevComponents.DotNetBar.ButtonItem()
        Me.btnHakAkses = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPerusahaan = New DevComponents.DotNetBar.ButtonItem()
        Me.btnAnggotaKoperasi = New DevComponents.DotNetBar.ButtonItem()
        Me.btnExportImport = New DevComponents.DotNetBar.ButtonItem()
        Me.btnProyek = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonPanel6 = New DevComponents.DotNetBar.RibbonPanel()
        Me.BarTools = New DevComponents.DotNetBar.RibbonBar()
        Me.btnBarcode = New DevComponents.DotNetBar.ButtonItem()
        Me.btnBarcodeLaser = New DevComponents.DotNetBar.ButtonItem()
        Me.btnBarcodeXprinter = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSetting = New DevComponents.DotNetBar.ButtonItem()
        Me.btnAccessibility = New DevComponents.DotNetBar.ButtonItem()
        Me.btnServerSetting = New DevComponents.DotNetBar.ButtonItem()
        Me.btnMaintenance = New DevComponents.DotNetBar.ButtonItem()
        Me.btnProsesStok = New DevComponents.DotNetBar.ButtonItem()
        Me.btnAktivasi = New DevComponents.DotNetBar.ButtonItem()
        Me.btnUpdate = New DevComponents.DotNetBar.ButtonItem()
        Me.btnTAkuntansi = New DevComponents.DotNetBar.ButtonItem()
        Me.btnTutupBuku = New DevComponents.DotNetBar.ButtonItem()
        Me.btnBatalTutupBuku = New DevComponents.DotNetBar.ButtonItem()
        Me.btnAccountList = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSaldoAwal = New DevComponents.DotNetBar.ButtonItem()
        Me.btnAutoJurnal = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPencarian = New DevComponents.DotNetBar.ButtonItem()
        Me.btnTOther = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLock = New DevComponents.DotNetBar.ButtonItem()
        Me.btnIntegritasData = New DevComponents.DotNetBar.ButtonItem()
        Me.btnMikrotik = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonPanel7 = New DevComponents.DotNetBar.RibbonPanel()
        Me.BarLaporanKasir = New DevComponents.DotNetBar.RibbonBar()
        Me.btnLKPenjualan = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLKKasHarian = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLKasirHeader = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLKasirHeaderDetail = New DevComponents.DotNetBar.ButtonItem()
        Me.btnHitungKas = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonTransaksi = New DevComponents.DotNetBar.RibbonPanel()
        Me.barTransaksiKoperasi = New DevComponents.DotNetBar.RibbonBar()
        Me.btnSimpananAnggota = New DevComponents.DotNetBar.ButtonItem()
        Me.barTransaksi = New DevComponents.DotNetBar.RibbonBar()
        Me.btnPembelian = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSalesSupplier = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPO = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPecahStock = New DevComponents.DotNetBar.ButtonItem()
        Me.btnTransfer = New DevComponents.DotNetBar.ButtonItem()
        Me.btnReturJual = New DevComponents.DotNetBar.ButtonItem()
        Me.btnReturBeli = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPiutang = New DevComponents.DotNetBar.ButtonItem()
        Me.btnHutang = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPenggunaan = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPenyesuaian = New DevComponents.DotNetBar.ButtonItem()
        Me.barPenjualan = New DevComponents.DotNetBar.RibbonBar()
        Me.btnPenjualanPOS = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPenjualanFaktur = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSalesOrder = New DevComponents.DotNetBar.ButtonItem()
        Me.btnJK = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPoint = New DevComponents.DotNetBar.ButtonItem()
        Me.btnKomisi = New DevComponents.DotNetBar.ButtonItem()
        Me.btnService = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonPanel3 = New DevComponents.DotNetBar.RibbonPanel()
        Me.BarTransaksiAkuntansi = New DevComponents.DotNetBar.RibbonBar()
        Me.btnProsesJurnal = New DevComponents.DotNetBar.ButtonItem()
        Me.btnJum = New DevComponents.DotNetBar.ButtonItem()
        Me.btnJurnalProyek = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonPanel5 = New DevComponents.DotNetBar.RibbonPanel()
        Me.BarLaporanAkuntansi = New DevComponents.DotNetBar.RibbonBar()
        Me.btnLAKas = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLAJUM = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLABB = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLAKeuangan = New DevComponents.DotNetBar.ButtonItem()
        Me.TabMasterData = New DevComponents.DotNetBar.RibbonTabItem()
        Me.tabTransaksi = New DevComponents.DotNetBar.RibbonTabItem()
        Me.tabTransaksiAkuntansi = New DevComponents.DotNetBar.RibbonTabItem()
        Me.TabLaporan = New DevComponents.DotNetBar.RibbonTabItem()
        Me.TabLaporanKasir = New DevComponents.DotNetBar.RibbonTabItem()
        Me.TabLaporanAkuntansi = New DevComponents.DotNetBar.RibbonTabItem()
        Me.TabTools = New DevComponents.DotNetBar.RibbonTabItem()
        Me.btnHelp = New DevComponents.DotNetBar.ButtonItem()
        Me.btnOSK = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLogout = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPassword = New DevComponents.DotNetBar.ButtonItem()
        Me.btnExit = New DevComponents.DotNetBar.ButtonItem()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem29 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem30 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem31 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem32 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem34 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem35 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem36 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem37 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem38 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem39 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem40 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem41 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SP = New System.IO.Ports.SerialPort(Me.components)
        Me.BackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.Background_Stock = New System.ComponentModel.BackgroundWorker()
        Me.TimerConnect = New System.Windows.Forms.Timer(Me.components)
        Me.TimerSender = New System.Windows.Forms.Timer(Me.components)
        Me.TimerConnection = New System.Windows.Forms.Timer(Me.components)
        Me.TimerReconnect = New System.Windows.Forms.Timer(Me.components)
        Me.TimerIncoming = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundMikrotikDelete = New System.ComponentModel.BackgroundWorker()
        Me.TimerTelegramSender = New System.Windows.Forms.Timer(Me.components)
        Me.bwUpload = New System.ComponentModel.BackgroundWorker()
        Me.TimerSync = New System.Windows.Forms.Timer(Me.components)
        Me.StripSyncMsg = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel33 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel34 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblSyncStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.bwDownload = New System.ComponentModel.BackgroundWorker()
        Me.ContextMenuSync = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.StopSync = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestartSync = New System.Windows.Forms.ToolStripMenuItem()
        Me.Downloader = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReUpload = New System.Windows.Forms.ToolStripMenuItem()
        Me.bwOnlineCek = New System.ComponentModel.BackgroundWorker()
        Me.TimerWait = New System.Windows.Forms.Timer(Me.components)
        Me.TimerDownload = New System.Windows.Forms.Timer(Me.components)
        Me.TimerTelegramCommand = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.ribbonControl.SuspendLayout()
        Me.RibbonPanel4.SuspendLayout()
        Me.ribbonPanel1.SuspendLayout()
        Me.RibbonPanel6.SuspendLayout()
        Me.RibbonPanel7.SuspendLayout()
        Me.RibbonTransaksi.SuspendLayout()
        Me.RibbonPanel3.SuspendLayout()
        Me.RibbonPanel5.SuspendLayout()
        Me.StripSyncMsg.SuspendLayout()
        Me.ContextMenuSync.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.TransaksiToolStripMenuItem, Me.mnuReport, Me.ToolMnu, Me.HelpMenu, Me.ViewMenu, Me.WindowsMenu, Me.ExitToolStripMenuItem, Me.RefreshBarangToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.WindowsMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuStrip.ShowItemToolTips = True
        Me.MenuStrip.Size = New System.Drawing.Size(1115, 32)
        Me.MenuStrip.TabIndex = 9
        Me.MenuStrip.Text = "MenuStrip"
        Me.MenuStrip.Visible = False
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBarang, Me.mnuJenis, Me.mnuCustomer, Me.mnuSupplier, Me.ToolStripSeparator3, Me.DaftarAktivaTetapToolStripMenuItem, Me.mnuAnggotaMaster, Me.ToolStripSeparator4, Me.mnuUser, Me.mnuPerusahaan})
        Me.FileMenu.Image = CType(resources.GetObject("FileMenu.Image"), System.Drawing.Image)
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(106, 28)
        Me.FileMenu.Text = "&Master Data"
        '
        'mnuBarang
        '
        Me.mnuBarang.Image = CType(resources.GetObject("mnuBarang.Image"), System.Drawing.Image)
        Me.mnuBarang.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnuBarang.Name = "mnuBarang"
        Me.mnuBarang.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.B
        Me.mnuBarang.Size = New System.Drawing.Size(235, 22)
        Me.mnuBarang.Text = "&Barang/Jasa"
        Me.mnuBarang.ToolTipText = "Pengelolaan Data Barang"
        '
        'mnuJenis
        '
        Me.mnuJenis.Image = CType(resources.GetObject("mnuJenis.Image"), System.Drawing.Image)
        Me.mnuJenis.Name = "mnuJenis"
        Me.mnuJenis.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.J
        Me.mnuJenis.Size = New System.Drawing.Size(235, 22)
        Me.mnuJenis.Text = "Jenis Barang/Jasa"
        Me.mnuJenis.ToolTipText = "Pengelolaan Jenis Barang ( Pengelompokan Barang berdasarkan Jenis)"
        '
        'mnuCustomer
        '
        Me.mnuCustomer.Image = CType(resources.GetObject("mnuCustomer.Image"), System.Drawing.Image)
        Me.mnuCustomer.Name = "mnuCustomer"
        Me.mnuCustomer.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.C
        Me.mnuCustomer.Size = New System.Drawing.Size(235, 22)
        Me.mnuCustomer.Text = "Customers"
        Me.mnuCustomer.ToolTipText = "Data Pelanggan"
        '
        'mnuSupplier
        '
        Me.mnuSupplier.Image = CType(resources.GetObject("mnuSupplier.Image"), System.Drawing.Image)
        Me.mnuSupplier.Name = "mnuSupplier"
        Me.mnuSupplier.Size = New System.Drawing.Size(235, 22)
        Me.mnuSupplier.Text = "Suppliers/Consignor"
        Me.mnuSupplier.ToolTipText = "Data Supplier"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(232, 6)
        Me.ToolStripSeparator3.Visible = False
        '
        'DaftarAktivaTetapToolStripMenuItem
        '
        Me.DaftarAktivaTetapToolStripMenuItem.Image = CType(resources.GetObject("DaftarAktivaTetapToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DaftarAktivaTetapToolStripMenuItem.Name = "DaftarAktivaTetapToolStripMenuItem"
        Me.DaftarAktivaTetapToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.DaftarAktivaTetapToolStripMenuItem.Text = "Daftar Aktiva Tetap"
        Me.DaftarAktivaTetapToolStripMenuItem.Visible = False
        '
        'mnuAnggotaMaster
        '
        Me.mnuAnggotaMaster.Image = CType(resources.GetObject("mnuAnggotaMaster.Image"), System.Drawing.Image)
        Me.mnuAnggotaMaster.Name = "mnuAnggotaMaster"
        Me.mnuAnggotaMaster.Size = New System.Drawing.Size(235, 22)
        Me.mnuAnggotaMaster.Text = "Anggota"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(232, 6)
        Me.ToolStripSeparator4.Visible = False
        '
        'mnuUser
        '
        Me.mnuUser.Image = CType(resources.GetObject("mnuUser.Image"), System.Drawing.Image)
        Me.mnuUser.Name = "mnuUser"
        Me.mnuUser.Size = New System.Drawing.Size(235, 22)
        Me.mnuUser.Text = "User"
        Me.mnuUser.ToolTipText = "Data Pengguna"
        '
        'mnuPerusahaan
        '
        Me.mnuPerusahaan.Image = CType(resources.GetObject("mnuPerusahaan.Image"), System.Drawing.Image)
        Me.mnuPerusahaan.Name = "mnuPerusahaan"
        Me.mnuPerusahaan.Size = New System.Drawing.Size(235, 22)
        Me.mnuPerusahaan.Text = "Perusahaan"
        Me.mnuPerusahaan.ToolTipText = "Data Perusahaan"
        '
        'TransaksiToolStripMenuItem
        '
        Me.TransaksiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TransaksiMenu, Me.TransaksiAkuntansiMnu, Me.KoperasiToolStripMenuItem})
        Me.TransaksiToolStripMenuItem.Image = CType(resources.GetObject("TransaksiToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TransaksiToolStripMenuItem.Name = "TransaksiToolStripMenuItem"
        Me.TransaksiToolStripMenuItem.Size = New System.Drawing.Size(91, 28)
        Me.TransaksiToolStripMenuItem.Text = "Transaksi"
        '
        'TransaksiMenu
        '
        Me.TransaksiMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPOS, Me.mnuPenjualanFaktur, Me.mnuPembelian, Me.ToolStripSeparator1, Me.mnuReturJual, Me.mnuReturPembelian, Me.ToolStripSeparator2, Me.mnuPiutang, Me.mnuHutang, Me.ToolStripSeparator9, Me.mnuPenggunaanStock, Me.mnuPenyesuaianStock, Me.ByOpMenu})
        Me.TransaksiMenu.Image = CType(resources.GetObject("TransaksiMenu.Image"), System.Drawing.Image)
        Me.TransaksiMenu.Name = "TransaksiMenu"
        Me.TransaksiMenu.Size = New System.Drawing.Size(178, 22)
        Me.TransaksiMenu.Text = "&Transaksi"
        '
        'mnuPOS
        '
        Me.mnuPOS.Image = CType(resources.GetObject("mnuPOS.Image"), System.Drawing.Image)
        Me.mnuPOS.Name = "mnuPOS"
        Me.mnuPOS.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1
        Me.mnuPOS.Size = New System.Drawing.Size(252, 22)
        Me.mnuPOS.Text = "Penjualan Kasir (POS)"
        '
        'mnuPenjualanFaktur
        '
        Me.mnuPenjualanFaktur.Image = CType(resources.GetObject("mnuPenjualanFaktur.Image"), System.Drawing.Image)
        Me.mnuPenjualanFaktur.Name = "mnuPenjualanFaktur"
        Me.mnuPenjualanFaktur.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2
        Me.mnuPenjualanFaktur.Size = New System.Drawing.Size(252, 22)
        Me.mnuPenjualanFaktur.Text = "Penjualan Dengan Faktur"
        '
        'mnuPembelian
        '
        Me.mnuPembelian.Image = CType(resources.GetObject("mnuPembelian.Image"), System.Drawing.Image)
        Me.mnuPembelian.Name = "mnuPembelian"
        Me.mnuPembelian.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3
        Me.mnuPembelian.Size = New System.Drawing.Size(252, 22)
        Me.mnuPembelian.Text = "Pembelian"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(249, 6)
        '
        'mnuReturJual
        '
        Me.mnuReturJual.Image = CType(resources.GetObject("mnuReturJual.Image"), System.Drawing.Image)
        Me.mnuReturJual.Name = "mnuReturJual"
        Me.mnuReturJual.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4
        Me.mnuReturJual.Size = New System.Drawing.Size(252, 22)
        Me.mnuReturJual.Text = "Retur Penjualan"
        '
        'mnuReturPembelian
        '
        Me.mnuReturPembelian.Image = CType(resources.GetObject("mnuReturPembelian.Image"), System.Drawing.Image)
        Me.mnuReturPembelian.Name = "mnuReturPembelian"
        Me.mnuReturPembelian.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5
        Me.mnuReturPembelian.Size = New System.Drawing.Size(252, 22)
        Me.mnuReturPembelian.Text = "Retur Pembelian"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(249, 6)
        '
        'mnuPiutang
        '
        Me.mnuPiutang.Image = CType(resources.GetObject("mnuPiutang.Image"), System.Drawing.Image)
        Me.mnuPiutang.Name = "mnuPiutang"
        Me.mnuPiutang.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6
        Me.mnuPiutang.Size = New System.Drawing.Size(252, 22)
        Me.mnuPiutang.Text = "Penerimaan Piutang"
        '
        'mnuHutang
        '
        Me.mnuHutang.Image = CType(resources.GetObject("mnuHutang.Image"), System.Drawing.Image)
        Me.mnuHutang.Name = "mnuHutang"
        Me.mnuHutang.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F7
        Me.mnuHutang.Size = New System.Drawing.Size(252, 22)
        Me.mnuHutang.Text = "Pembayaran Hutang"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(249, 6)
        '
        'mnuPenggunaanStock
        '
        Me.mnuPenggunaanStock.Image = CType(resources.GetObject("mnuPenggunaanStock.Image"), System.Drawing.Image)
        Me.mnuPenggunaanStock.Name = "mnuPenggunaanStock"
        Me.mnuPenggunaanStock.Size = New System.Drawing.Size(252, 22)
        Me.mnuPenggunaanStock.Text = "Penggunaan Stock"
        '
        'mnuPenyesuaianStock
        '
        Me.mnuPenyesuaianStock.Image = CType(resources.GetObject("mnuPenyesuaianStock.Image"), System.Drawing.Image)
        Me.mnuPenyesuaianStock.Name = "mnuPenyesuaianStock"
        Me.mnuPenyesuaianStock.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8
        Me.mnuPenyesuaianStock.Size = New System.Drawing.Size(252, 22)
        Me.mnuPenyesuaianStock.Text = "Penyesuaian Stock"
        '
        'ByOpMenu
        '
        Me.ByOpMenu.Enabled = False
        Me.ByOpMenu.Image = CType(resources.GetObject("ByOpMenu.Image"), System.Drawing.Image)
        Me.ByOpMenu.Name = "ByOpMenu"
        Me.ByOpMenu.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F9
        Me.ByOpMenu.Size = New System.Drawing.Size(252, 22)
        Me.ByOpMenu.Text = "Biaya Operasional"
        Me.ByOpMenu.Visible = False
        '
        'TransaksiAkuntansiMnu
        '
        Me.TransaksiAkuntansiMnu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuKasMasuk, Me.mnuKasKeluar, Me.mnuMutasi, Me.mnuJurnalUmum, Me.mnuListTransaksi})
        Me.TransaksiAkuntansiMnu.Image = CType(resources.GetObject("TransaksiAkuntansiMnu.Image"), System.Drawing.Image)
        Me.TransaksiAkuntansiMnu.Name = "TransaksiAkuntansiMnu"
        Me.TransaksiAkuntansiMnu.Size = New System.Drawing.Size(178, 22)
        Me.TransaksiAkuntansiMnu.Text = "&Transaksi Akuntansi"
        '
        'mnuKasMasuk
        '
        Me.mnuKasMasuk.Image = CType(resources.GetObject("mnuKasMasuk.Image"), System.Drawing.Image)
        Me.mnuKasMasuk.Name = "mnuKasMasuk"
        Me.mnuKasMasuk.Size = New System.Drawing.Size(195, 22)
        Me.mnuKasMasuk.Text = "Kas/Bank Masuk"
        Me.mnuKasMasuk.ToolTipText = "Transaksi Penerimaan Kas/Bank" & ChrW(13) & ChrW(10) & "Diluar Penjualan, Penerimaan Piutang dan Retur Pembelian"
        '
        'mnuKasKeluar
        '
        Me.mnuKasKeluar.Image = CType(resources.GetObject("mnuKasKeluar.Image"), System.Drawing.Image)
        Me.mnuKasKeluar.Name = "mnuKasKeluar"
        Me.mnuKasKeluar.Size = New System.Drawing.Size(195, 22)
        Me.mnuKasKeluar.Text = "Kas/Bank Keluar"
        Me.mnuKasKeluar.ToolTipText = "Transaksi Pengeluaran Kas/Bank " & ChrW(13) & ChrW(10) & "Diluar Transaksi Pembelian, Pembayaran Hutang, dan Retur Penjualan."
        '
        'mnuMutasi
        '
        Me.mnuMutasi.Image = CType(resources.GetObject("mnuMutasi.Image"), System.Drawing.Image)
        Me.mnuMutasi.Name = "mnuMutasi"
        Me.mnuMutasi.Size = New System.Drawing.Size(195, 22)
        Me.mnuMutasi.Text = "Mutasi Antar Kas/Bank"
        Me.mnuMutasi.ToolTipText = "Pemindahan Dana Antara Kas ke Bank, Bank ke Bank, atau Bank ke Kas."
        '
        'mnuJurnalUmum
        '
        Me.mnuJurnalUmum.Image = CType(resources.GetObject("mnuJurnalUmum.Image"), System.Drawing.Image)
        Me.mnuJurnalUmum.Name = "mnuJurnalUmum"
        Me.mnuJurnalUmum.Size = New System.Drawing.Size(195, 22)
        Me.mnuJurnalUmum.Text = "Non Kas"
        Me.mnuJurnalUmum.ToolTipText = "Transaksi Penjurnalan, yang tidak melewati Akun Kas Atau Bank."
        '
        'mnuListTransaksi
        '
        Me.mnuListTransaksi.Image = CType(resources.GetObject("mnuListTransaksi.Image"), System.Drawing.Image)
        Me.mnuListTransaksi.Name = "mnuListTransaksi"
        Me.mnuListTransaksi.Size = New System.Drawing.Size(195, 22)
        Me.mnuListTransaksi.Text = "List Transaksi Otomatis"
        Me.mnuListTransaksi.ToolTipText = "List Transaksi Penjurnalan  yang dijurnal secara Otomatis."
        '
        'KoperasiToolStripMenuItem
        '
        Me.KoperasiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAnggotaSimpanan})
        Me.KoperasiToolStripMenuItem.Image = CType(resources.GetObject("KoperasiToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KoperasiToolStripMenuItem.Name = "KoperasiToolStripMenuItem"
        Me.KoperasiToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.KoperasiToolStripMenuItem.Text = "Koperasi"
        '
        'mnuAnggotaSimpanan
        '
        Me.mnuAnggotaSimpanan.Image = CType(resources.GetObject("mnuAnggotaSimpanan.Image"), System.Drawing.Image)
        Me.mnuAnggotaSimpanan.Name = "mnuAnggotaSimpanan"
        Me.mnuAnggotaSimpanan.Size = New System.Drawing.Size(176, 22)
        Me.mnuAnggotaSimpanan.Text = "Simpanan Anggota"
        '
        'mnuReport
        '
        Me.mnuReport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LaporanMnu, Me.LaporanAkuntansiMnu, Me.mnuKasHarian})
        Me.mnuReport.Image = CType(resources.GetObject("mnuReport.Image"), System.Drawing.Image)
        Me.mnuReport.Name = "mnuReport"
        Me.mnuReport.Size = New System.Drawing.Size(86, 28)
        Me.mnuReport.Text = "Laporan"
        '
        'LaporanMnu
        '
        Me.LaporanMnu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PenjualanToolStripMenuItem1, Me.PembelianToolStripMenuItem1, Me.ToolStripSeparator10, Me.PiutangToolStripMenuItem, Me.PiutangJatuhTempoToolStripMenuItem, Me.ToolStripSeparator5, Me.HutangToolStripMenuItem1, Me.HutangJatuhTempoToolStripMenuItem, Me.ToolStripSeparator11, Me.ReturPenjualanToolStripMenuItem, Me.ReturPembelianToolStripMenuItem, Me.ToolStripSeparator12, Me.PenyesuaianToolStripMenuItem, Me.LRAkibatPerubahanHPPToolStripMenuItem, Me.ToolStripSeparator13, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripSeparator21, Me.StockToolStripMenuItem1, Me.StockKritisToolStripMenuItem, Me.StockKonsinyasiToolStripMenuItem, Me.LembarPerhitunganStockFisikToolStripMenuItem})
        Me.LaporanMnu.Image = CType(resources.GetObject("LaporanMnu.Image"), System.Drawing.Image)
        Me.LaporanMnu.Name = "LaporanMnu"
        Me.LaporanMnu.Size = New System.Drawing.Size(173, 22)
        Me.LaporanMnu.Text = "Sales Report"
        '
        'PenjualanToolStripMenuItem1
        '
        Me.PenjualanToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PenjualanHeaderToolStripMenuItem, Me.PenjualanDetailToolStripMenuItem, Me.PenjualanSumariesMenu, Me.PenjualanPerCustomerToolStripMenuItem, Me.PenjualanBerdasarkanBarangToolStripMenuItem, Me.PenjualanPerUserToolStripMenuItem, Me.PenjualanPerItemToolStripMenuItem, Me.PenjualanBerdasarkanJenisToolStripMenuItem, Me.TopSalesToolStripMenuItem, Me.PenjualanKonsinyasiToolStripMenuItem, Me.HistoryPembatalanTransaksiToolStripMenuItem})
        Me.PenjualanToolStripMenuItem1.Name = "PenjualanToolStripMenuItem1"
        Me.PenjualanToolStripMenuItem1.Size = New System.Drawing.Size(240, 22)
        Me.PenjualanToolStripMenuItem1.Text = "Penjualan"
        Me.PenjualanToolStripMenuItem1.ToolTipText = "Laporan Penjualan per periode"
        '
        'PenjualanHeaderToolStripMenuItem
        '
        Me.PenjualanHeaderToolStripMenuItem.Name = "PenjualanHeaderToolStripMenuItem"
        Me.PenjualanHeaderToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.PenjualanHeaderToolStripMenuItem.Text = "Penjualan Header"
        '
        'PenjualanDetailToolStripMenuItem
        '
        Me.PenjualanDetailToolStripMenuItem.Name = "PenjualanDetailToolStripMenuItem"
        Me.PenjualanDetailToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.PenjualanDetailToolStripMenuItem.Text = "Penjualan Detail"
        Me.PenjualanDetailToolStripMenuItem.ToolTipText = "Laporan Penjuan Periodic Yang Dikelompokkan Berdasarkan Tanggal Penjualan"
        '
        'PenjualanSumariesMenu
        '
        Me.PenjualanSumariesMenu.Name = "PenjualanSumariesMenu"
        Me.PenjualanSumariesMenu.Size = New System.Drawing.Size(250, 22)
        Me.PenjualanSumariesMenu.Text = "Penjualan Sumaries"
        Me.PenjualanSumariesMenu.ToolTipText = "Laporan Penjuan Periodic Yang Dikelompokkan Berdasarkan Tanggal Penjualan"
        '
        'PenjualanPerCustomerToolStripMenuItem
        '
        Me.PenjualanPerCustomerToolStripMenuItem.Name = "PenjualanPerCustomerToolStripMenuItem"
        Me.PenjualanPerCustomerToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.PenjualanPerCustomerToolStripMenuItem.Text = "Penjualan Per Customer"
        '
        'PenjualanBerdasarkanBarangToolStripMenuItem
        '
        Me.PenjualanBerdasarkanBarangToolStripMenuItem.Name = "PenjualanBerdasarkanBarangToolStripMenuItem"
        Me.PenjualanBerdasarkanBarangToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.PenjualanBerdasarkanBarangToolStripMenuItem.Text = "Penjualan Detail Itemized"
        Me.PenjualanBerdasarkanBarangToolStripMenuItem.ToolTipText = "Laporan Penjuan Periodic Yang Dikelompokkan Berdasarkan Barang"
        '
        'PenjualanPerUserToolStripMenuItem
        '
        Me.PenjualanPerUserToolStripMenuItem.Name = "PenjualanPerUserToolStripMenuItem"
        Me.PenjualanPerUserToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.PenjualanPerUserToolStripMenuItem.Text = "Penjualan Berdasarkan Pengguna"
        '
        'PenjualanPerItemToolStripMenuItem
        '
        Me.PenjualanPerItemToolStripMenuItem.Name = "PenjualanPerItemToolStripMenuItem"
        Me.PenjualanPerItemToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.PenjualanPerItemToolStripMenuItem.Text = "Penjualan Per Item"
        Me.PenjualanPerItemToolStripMenuItem.ToolTipText = "Laporan Penjuan Periodic Barang Tertentu"
        '
        'PenjualanBerdasarkanJenisToolStripMenuItem
        '
        Me.PenjualanBerdasarkanJenisToolStripMenuItem.Name = "PenjualanBerdasarkanJenisToolStripMenuItem"
        Me.PenjualanBerdasarkanJenisToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.PenjualanBerdasarkanJenisToolStripMenuItem.Text = "Penjualan Berdasarkan Jenis"
        '
        'TopSalesToolStripMenuItem
        '
        Me.TopSalesToolStripMenuItem.Name = "TopSalesToolStripMenuItem"
        Me.TopSalesToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.TopSalesToolStripMenuItem.Text = "Top Sales"
        Me.TopSalesToolStripMenuItem.ToolTipText = "Laporan  Penjuan  Item Terbanyak Pada Periode Tertentu"
        '
        'PenjualanKonsinyasiToolStripMenuItem
        '
        Me.PenjualanKonsinyasiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AllConsignorToolStripMenuItem, Me.PerConsignorToolStripMenuItem})
        Me.PenjualanKonsinyasiToolStripMenuItem.Name = "PenjualanKonsinyasiToolStripMenuItem"
        Me.PenjualanKonsinyasiToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.PenjualanKonsinyasiToolStripMenuItem.Text = "Penjualan Konsinyasi"
        '
        'AllConsignorToolStripMenuItem
        '
        Me.AllConsignorToolStripMenuItem.Name = "AllConsignorToolStripMenuItem"
        Me.AllConsignorToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.AllConsignorToolStripMenuItem.Text = "All Consignor"
        '
        'PerConsignorToolStripMenuItem
        '
        Me.PerConsignorToolStripMenuItem.Name = "PerConsignorToolStripMenuItem"
        Me.PerConsignorToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.PerConsignorToolStripMenuItem.Text = "Per Consignor"
        '
        'HistoryPembatalanTransaksiToolStripMenuItem
        '
        Me.HistoryPembatalanTransaksiToolStripMenuItem.Name = "HistoryPembatalanTransaksiToolStripMenuItem"
        Me.HistoryPembatalanTransaksiToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.HistoryPembatalanTransaksiToolStripMenuItem.Text = "History Pembatalan Transaksi"
        '
        'PembelianToolStripMenuItem1
        '
        Me.PembelianToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HeaderToolStripMenuItem, Me.DetailToolStripMenuItem, Me.PerSupplierToolStripMenuItem, Me.PerItemToolStripMenuItem})
        Me.PembelianToolStripMenuItem1.Name = "PembelianToolStripMenuItem1"
        Me.PembelianToolStripMenuItem1.Size = New System.Drawing.Size(240, 22)
        Me.PembelianToolStripMenuItem1.Text = "Pembelian"
        Me.PembelianToolStripMenuItem1.ToolTipText = "Laporan Pembelian per periode"
        '
        'HeaderToolStripMenuItem
        '
        Me.HeaderToolStripMenuItem.Name = "HeaderToolStripMenuItem"
        Me.HeaderToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.HeaderToolStripMenuItem.Text = "Header"
        '
        'DetailToolStripMenuItem
        '
        Me.DetailToolStripMenuItem.Name = "DetailToolStripMenuItem"
        Me.DetailToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.DetailToolStripMenuItem.Text = "Detail"
        '
        'PerSupplierToolStripMenuItem
        '
        Me.PerSupplierToolStripMenuItem.Name = "PerSupplierToolStripMenuItem"
        Me.PerSupplierToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.PerSupplierToolStripMenuItem.Text = "Per Supplier"
        '
        'PerItemToolStripMenuItem
        '
        Me.PerItemToolStripMenuItem.Name = "PerItemToolStripMenuItem"
        Me.PerItemToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.PerItemToolStripMenuItem.Text = "Per Item"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(237, 6)
        '
        'PiutangToolStripMenuItem
        '
        Me.PiutangToolStripMenuItem.Name = "PiutangToolStripMenuItem"
        Me.PiutangToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.PiutangToolStripMenuItem.Text = "Penerimaan Piutang"
        Me.PiutangToolStripMenuItem.ToolTipText = "Laporan penerimaan Piutang per periode"
        '
        'PiutangJatuhTempoToolStripMenuItem
        '
        Me.PiutangJatuhTempoToolStripMenuItem.Name = "PiutangJatuhTempoToolStripMenuItem"
        Me.PiutangJatuhTempoToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.PiutangJatuhTempoToolStripMenuItem.Text = "Piutang Jatuh Tempo"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(237, 6)
        '
        'HutangToolStripMenuItem1
        '
        Me.HutangToolStripMenuItem1.Name = "HutangToolStripMenuItem1"
        Me.HutangToolStripMenuItem1.Size = New System.Drawing.Size(240, 22)
        Me.HutangToolStripMenuItem1.Text = "Pembayaran Hutang"
        Me.HutangToolStripMenuItem1.ToolTipText = "Laporan pembayaran Hutang per periode."
        '
        'HutangJatuhTempoToolStripMenuItem
        '
        Me.HutangJatuhTempoToolStripMenuItem.Name = "HutangJatuhTempoToolStripMenuItem"
        Me.HutangJatuhTempoToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.HutangJatuhTempoToolStripMenuItem.Text = "Hutang Jatuh Tempo"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(237, 6)
        '
        'ReturPenjualanToolStripMenuItem
        '
        Me.ReturPenjualanToolStripMenuItem.Name = "ReturPenjualanToolStripMenuItem"
        Me.ReturPenjualanToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.ReturPenjualanToolStripMenuItem.Text = "Retur Penjualan"
        Me.ReturPenjualanToolStripMenuItem.ToolTipText = "Laporan Retur Penjualan"
        '
        'ReturPembelianToolStripMenuItem
        '
        Me.ReturPembelianToolStripMenuItem.Name = "ReturPembelianToolStripMenuItem"
        Me.ReturPembelianToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.ReturPembelianToolStripMenuItem.Text = "Retur Pembelian"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(237, 6)
        '
        'PenyesuaianToolStripMenuItem
        '
        Me.PenyesuaianToolStripMenuItem.Name = "PenyesuaianToolStripMenuItem"
        Me.PenyesuaianToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.PenyesuaianToolStripMenuItem.Text = "Penyesuaian Stock"
        '
        'LRAkibatPerubahanHPPToolStripMenuItem
        '
        Me.LRAkibatPerubahanHPPToolStripMenuItem.Name = "LRAkibatPerubahanHPPToolStripMenuItem"
        Me.LRAkibatPerubahanHPPToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.LRAkibatPerubahanHPPToolStripMenuItem.Text = "L/R Akibat Perubahan HPP"
        Me.LRAkibatPerubahanHPPToolStripMenuItem.ToolTipText = "Laporan Rugi Laba yang diakibatkan oleh naik atau turunnya" & ChrW(13) & ChrW(10) & "Harga Pokok Barang yang tersedia dalam Stok"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(237, 6)
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListCustomersToolStripMenuItem, Me.CustomerDetailToolStripMenuItem})
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem6.Text = "Customers"
        '
        'ListCustomersToolStripMenuItem
        '
        Me.ListCustomersToolStripMenuItem.Name = "ListCustomersToolStripMenuItem"
        Me.ListCustomersToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ListCustomersToolStripMenuItem.Text = "List Customers"
        Me.ListCustomersToolStripMenuItem.ToolTipText = "Laporan Daftar Pelanggan"
        '
        'CustomerDetailToolStripMenuItem
        '
        Me.CustomerDetailToolStripMenuItem.Name = "CustomerDetailToolStripMenuItem"
        Me.CustomerDetailToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.CustomerDetailToolStripMenuItem.Text = "Customer Detail"
        Me.CustomerDetailToolStripMenuItem.ToolTipText = "Laporan Penlanggan secara mendetail"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListSupplierToolStripMenuItem, Me.SupplierDetailToolStripMenuItem})
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem7.Text = "Suppliers"
        Me.ToolStripMenuItem7.ToolTipText = "Laporan Daftar Supplier"
        '
        'ListSupplierToolStripMenuItem
        '
        Me.ListSupplierToolStripMenuItem.Name = "ListSupplierToolStripMenuItem"
        Me.ListSupplierToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.ListSupplierToolStripMenuItem.Text = "List Suppliers"
        Me.ListSupplierToolStripMenuItem.ToolTipText = "Laporan Daftar Supplier"
        '
        'SupplierDetailToolStripMenuItem
        '
        Me.SupplierDetailToolStripMenuItem.Name = "SupplierDetailToolStripMenuItem"
        Me.SupplierDetailToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.SupplierDetailToolStripMenuItem.Text = "Supplier Detail"
        Me.SupplierDetailToolStripMenuItem.ToolTipText = "Laporan Supplier secara mendetail"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(237, 6)
        '
        'StockToolStripMenuItem1
        '
        Me.StockToolStripMenuItem1.Name = "StockToolStripMenuItem1"
        Me.StockToolStripMenuItem1.Size = New System.Drawing.Size(240, 22)
        Me.StockToolStripMenuItem1.Text = "Stock"
        Me.StockToolStripMenuItem1.ToolTipText = "Laporan Persediaan Barang /Stok"
        '
        'StockKritisToolStripMenuItem
        '
        Me.StockKritisToolStripMenuItem.Name = "StockKritisToolStripMenuItem"
        Me.StockKritisToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.StockKritisToolStripMenuItem.Text = "Stock Kritis"
        '
        'StockKonsinyasiToolStripMenuItem
        '
        Me.StockKonsinyasiToolStripMenuItem.Name = "StockKonsinyasiToolStripMenuItem"
        Me.StockKonsinyasiToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.StockKonsinyasiToolStripMenuItem.Text = "Stock Konsinyasi"
        '
        'LembarPerhitunganStockFisikToolStripMenuItem
        '
        Me.LembarPerhitunganStockFisikToolStripMenuItem.Name = "LembarPerhitunganStockFisikToolStripMenuItem"
        Me.LembarPerhitunganStockFisikToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.LembarPerhitunganStockFisikToolStripMenuItem.Text = "Lembar Perhitungan Stock Fisik"
        '
        'LaporanAkuntansiMnu
        '
        Me.LaporanAkuntansiMnu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JurnalUmumToolStripMenuItem1, Me.BukuBesarToolStripMenuItem, Me.LaporanKeuanganToolStripMenuItem})
        Me.LaporanAkuntansiMnu.Image = CType(resources.GetObject("LaporanAkuntansiMnu.Image"), System.Drawing.Image)
        Me.LaporanAkuntansiMnu.Name = "LaporanAkuntansiMnu"
        Me.LaporanAkuntansiMnu.Size = New System.Drawing.Size(173, 22)
        Me.LaporanAkuntansiMnu.Text = "Laporan Akuntansi"
        '
        'JurnalUmumToolStripMenuItem1
        '
        Me.JurnalUmumToolStripMenuItem1.Image = CType(resources.GetObject("JurnalUmumToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.JurnalUmumToolStripMenuItem1.Name = "JurnalUmumToolStripMenuItem1"
        Me.JurnalUmumToolStripMenuItem1.Size = New System.Drawing.Size(173, 22)
        Me.JurnalUmumToolStripMenuItem1.Text = "Jurnal Umum"
        '
        'BukuBesarToolStripMenuItem
        '
        Me.BukuBesarToolStripMenuItem.Image = CType(resources.GetObject("BukuBesarToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BukuBesarToolStripMenuItem.Name = "BukuBesarToolStripMenuItem"
        Me.BukuBesarToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.BukuBesarToolStripMenuItem.Text = "Buku Besar"
        '
        'LaporanKeuanganToolStripMenuItem
        '
        Me.LaporanKeuanganToolStripMenuItem.Image = CType(resources.GetObject("LaporanKeuanganToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LaporanKeuanganToolStripMenuItem.Name = "LaporanKeuanganToolStripMenuItem"
        Me.LaporanKeuanganToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.LaporanKeuanganToolStripMenuItem.Text = "Laporan Keuangan"
        Me.LaporanKeuanganToolStripMenuItem.ToolTipText = "Menampilkan Laporan Keuangan (Neraca, Neraca Saldo, Rugi Laba)"
        '
        'mnuKasHarian
        '
        Me.mnuKasHarian.Image = CType(resources.GetObject("mnuKasHarian.Image"), System.Drawing.Image)
        Me.mnuKasHarian.Name = "mnuKasHarian"
        Me.mnuKasHarian.Size = New System.Drawing.Size(173, 22)
        Me.mnuKasHarian.Text = "Kas Harian"
        '
        'ToolMnu
        '
        Me.ToolMnu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PencarianTransaksiToolStripMenuItem, Me.SetupAcountListMenu, Me.SetupSaldoAwal, Me.AutoJurnalMnu, Me.TutupBukuToolStripMenuItem, Me.BatalTutupBukuToolStripMenuItem, Me.ToolStripSeparator17, Me.SettingsToolStripMenuItem, Me.ServerSettingToolStripMenuItem, Me.AccessibilityToolStripMenuItem, Me.DatabaseMaintenanceToolStripMenuItem, Me.ToolStripSeparator16, Me.AktivasiToolStripMenuItem})
        Me.ToolMnu.Image = CType(resources.GetObject("ToolMnu.Image"), System.Drawing.Image)
        Me.ToolMnu.Name = "ToolMnu"
        Me.ToolMnu.Size = New System.Drawing.Size(71, 28)
        Me.ToolMnu.Text = "Tools"
        '
        'PencarianTransaksiToolStripMenuItem
        '
        Me.PencarianTransaksiToolStripMenuItem.Image = CType(resources.GetObject("PencarianTransaksiToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PencarianTransaksiToolStripMenuItem.Name = "PencarianTransaksiToolStripMenuItem"
        Me.PencarianTransaksiToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.PencarianTransaksiToolStripMenuItem.Text = "Pencarian Transaksi"
        Me.PencarianTransaksiToolStripMenuItem.ToolTipText = "Untuk melacak transaksi-transaksi"
        '
        'SetupAcountListMenu
        '
        Me.SetupAcountListMenu.Image = CType(resources.GetObject("SetupAcountListMenu.Image"), System.Drawing.Image)
        Me.SetupAcountListMenu.Name = "SetupAcountListMenu"
        Me.SetupAcountListMenu.Size = New System.Drawing.Size(222, 22)
        Me.SetupAcountListMenu.Text = "Setup Account List"
        Me.SetupAcountListMenu.ToolTipText = "Pengaturan Daftar Akun"
        '
        'SetupSaldoAwal
        '
        Me.SetupSaldoAwal.Image = CType(resources.GetObject("SetupSaldoAwal.Image"), System.Drawing.Image)
        Me.SetupSaldoAwal.Name = "SetupSaldoAwal"
        Me.SetupSaldoAwal.Size = New System.Drawing.Size(222, 22)
        Me.SetupSaldoAwal.Text = "Setup Saldo Awal"
        Me.SetupSaldoAwal.ToolTipText = "Untuk menyeimbangkan salso awal dari Daftar Akun"
        '
        'AutoJurnalMnu
        '
        Me.AutoJurnalMnu.Image = CType(resources.GetObject("AutoJurnalMnu.Image"), System.Drawing.Image)
        Me.AutoJurnalMnu.Name = "AutoJurnalMnu"
        Me.AutoJurnalMnu.Size = New System.Drawing.Size(222, 22)
        Me.AutoJurnalMnu.Text = "Setup Penjurnalan Otomatis"
        Me.AutoJurnalMnu.ToolTipText = "Pengaturan akun-akun yang terhubung dan dujurnal secara otomatis."
        '
        'TutupBukuToolStripMenuItem
        '
        Me.TutupBukuToolStripMenuItem.Image = CType(resources.GetObject("TutupBukuToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TutupBukuToolStripMenuItem.Name = "TutupBukuToolStripMenuItem"
        Me.TutupBukuToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.TutupBukuToolStripMenuItem.Text = "Tutup Buku"
        Me.TutupBukuToolStripMenuItem.ToolTipText = "Penutupan transaksi"
        '
        'BatalTutupBukuToolStripMenuItem
        '
        Me.BatalTutupBukuToolStripMenuItem.Image = CType(resources.GetObject("BatalTutupBukuToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BatalTutupBukuToolStripMenuItem.Name = "BatalTutupBukuToolStripMenuItem"
        Me.BatalTutupBukuToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.BatalTutupBukuToolStripMenuItem.Text = "Batal Tutup Buku"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(219, 6)
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Image = CType(resources.GetObject("SettingsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        Me.SettingsToolStripMenuItem.ToolTipText = "Pengaturan Program"
        '
        'ServerSettingToolStripMenuItem
        '
        Me.ServerSettingToolStripMenuItem.Image = CType(resources.GetObject("ServerSettingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ServerSettingToolStripMenuItem.Name = "ServerSettingToolStripMenuItem"
        Me.ServerSettingToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ServerSettingToolStripMenuItem.Text = "Server Setting"
        '
        'AccessibilityToolStripMenuItem
        '
        Me.AccessibilityToolStripMenuItem.Image = CType(resources.GetObject("AccessibilityToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AccessibilityToolStripMenuItem.Name = "AccessibilityToolStripMenuItem"
        Me.AccessibilityToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.AccessibilityToolStripMenuItem.Text = "Accessibility"
        Me.AccessibilityToolStripMenuItem.ToolTipText = "Pengaturan Aksesibilitas (Mata Silinder, Ukuran Font)"
        '
        'DatabaseMaintenanceToolStripMenuItem
        '
        Me.DatabaseMaintenanceToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackupRestoreToolStripMenuItem})
        Me.DatabaseMaintenanceToolStripMenuItem.Image = CType(resources.GetObject("DatabaseMaintenanceToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DatabaseMaintenanceToolStripMenuItem.Name = "DatabaseMaintenanceToolStripMenuItem"
        Me.DatabaseMaintenanceToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.DatabaseMaintenanceToolStripMenuItem.Text = "Database Maintenance"
        Me.DatabaseMaintenanceToolStripMenuItem.ToolTipText = "Perawatan Database Program"
        '
        'BackupRestoreToolStripMenuItem
        '
        Me.BackupRestoreToolStripMenuItem.Image = CType(resources.GetObject("BackupRestoreToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BackupRestoreToolStripMenuItem.Name = "BackupRestoreToolStripMenuItem"
        Me.BackupRestoreToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.BackupRestoreToolStripMenuItem.Text = "Backup & Restore"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(219, 6)
        '
        'AktivasiToolStripMenuItem
        '
        Me.AktivasiToolStripMenuItem.Image = CType(resources.GetObject("AktivasiToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AktivasiToolStripMenuItem.Name = "AktivasiToolStripMenuItem"
        Me.AktivasiToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.AktivasiToolStripMenuItem.Text = "Aktivasi"
        Me.AktivasiToolStripMenuItem.ToolTipText = "Aktivasi Program"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me.ToolStripSeparator8, Me.AboutToolStripMenuItem, Me.SystemInfoToolStripMenuItem})
        Me.HelpMenu.Image = CType(resources.GetObject("HelpMenu.Image"), System.Drawing.Image)
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(87, 28)
        Me.HelpMenu.Text = "Bantuan"
        '
        'mnuHelp
        '
        Me.mnuHelp.Image = CType(resources.GetObject("mnuHelp.Image"), System.Drawing.Image)
        Me.mnuHelp.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(178, 22)
        Me.mnuHelp.Text = "Panduan Pengguna"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(175, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = CType(resources.GetObject("AboutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.AboutToolStripMenuItem.Text = "&About ..."
        '
        'SystemInfoToolStripMenuItem
        '
        Me.SystemInfoToolStripMenuItem.Image = CType(resources.GetObject("SystemInfoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SystemInfoToolStripMenuItem.Name = "SystemInfoToolStripMenuItem"
        Me.SystemInfoToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.SystemInfoToolStripMenuItem.Text = "Drive Info"
        '
        'ViewMenu
        '
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusBarToolStripMenuItem, Me.ToolBarToolStripMenuItem, Me.NormalToolStripMenuItem, Me.MaxzimizeToolStripMenuItem, Me.MinimizeToolStripMenuItem})
        Me.ViewMenu.Image = CType(resources.GetObject("ViewMenu.Image"), System.Drawing.Image)
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Size = New System.Drawing.Size(68, 28)
        Me.ViewMenu.Text = "&View"
        '
        'StatusBarToolStripMenuItem
        '
        Me.StatusBarToolStripMenuItem.Checked = True
        Me.StatusBarToolStripMenuItem.CheckOnClick = True
        Me.StatusBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StatusBarToolStripMenuItem.Name = "StatusBarToolStripMenuItem"
        Me.StatusBarToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.StatusBarToolStripMenuItem.Text = "&Status Bar"
        '
        'ToolBarToolStripMenuItem
        '
        Me.ToolBarToolStripMenuItem.Checked = True
        Me.ToolBarToolStripMenuItem.CheckOnClick = True
        Me.ToolBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolBarToolStripMenuItem.Name = "ToolBarToolStripMenuItem"
        Me.ToolBarToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.ToolBarToolStripMenuItem.Text = "&Tool Bar"
        '
        'NormalToolStripMenuItem
        '
        Me.NormalToolStripMenuItem.Name = "NormalToolStripMenuItem"
        Me.NormalToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.NormalToolStripMenuItem.Text = "Normal"
        '
        'MaxzimizeToolStripMenuItem
        '
        Me.MaxzimizeToolStripMenuItem.Name = "MaxzimizeToolStripMenuItem"
        Me.MaxzimizeToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.MaxzimizeToolStripMenuItem.Text = "Maxzimize"
        '
        'MinimizeToolStripMenuItem
        '
        Me.MinimizeToolStripMenuItem.Name = "MinimizeToolStripMenuItem"
        Me.MinimizeToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.MinimizeToolStripMenuItem.Text = "Minimize"
        '
        'WindowsMenu
        '
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CascadeToolStripMenuItem, Me.StretchVerticalToolStripMenuItem, Me.StretchHorizontalToolStripMenuItem, Me.ArrangeIconsToolStripMenuItem})
        Me.WindowsMenu.Image = CType(resources.GetObject("WindowsMenu.Image"), System.Drawing.Image)
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Size = New System.Drawing.Size(92, 28)
        Me.WindowsMenu.Text = "&Windows"
        '
        'CascadeToolStripMenuItem
        '
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.CascadeToolStripMenuItem.Text = "&Cascade"
        '
        'StretchVerticalToolStripMenuItem
        '
        Me.StretchVerticalToolStripMenuItem.Name = "StretchVerticalToolStripMenuItem"
        Me.StretchVerticalToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.StretchVerticalToolStripMenuItem.Text = "Stretch &Vertical"
        '
        'StretchHorizontalToolStripMenuItem
        '
        Me.StretchHorizontalToolStripMenuItem.Name = "StretchHorizontalToolStripMenuItem"
        Me.StretchHorizontalToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.StretchHorizontalToolStripMenuItem.Text = "Stretch &Horizontal"
        '
        'ArrangeIconsToolStripMenuItem
        '
        Me.ArrangeIconsToolStripMenuItem.Name = "ArrangeIconsToolStripMenuItem"
        Me.ArrangeIconsToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.ArrangeIconsToolStripMenuItem.Text = "&Arrange Icons"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Delete
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(61, 28)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'RefreshBarangToolStripMenuItem
        '
        Me.RefreshBarangToolStripMenuItem.Name = "RefreshBarangToolStripMenuItem"
        Me.RefreshBarangToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R
        Me.RefreshBarangToolStripMenuItem.Size = New System.Drawing.Size(95, 28)
        Me.RefreshBarangToolStripMenuItem.Text = "RefreshBarang"
        '
        'StatusStrip
        '
        Me.StatusStrip.BackColor = System.Drawing.SystemColors.Control
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblTimerSyncCount, Me.PB, Me.lblSync, Me.ToolStripStatusLabel11, Me.lblVersion, Me.ToolStripStatusLabel12, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel4, Me.FooterUserID, Me.ToolStripStatusLabel5, Me.FooterUserName, Me.ToolStripStatusLabel3, Me.FooterDate, Me.ToolStripStatusLabel6, Me.footerTime, Me.ToolStripStatusLabel7, Me.FooterLT, Me.FooterLicence, Me.ToolStripStatusLabel1, Me.footerWeb, Me.ToolStripStatusLabel10, Me.xmppStatus, Me.ToolStripStatusLabel13, Me.toolMessenger, Me.ToolStripStatusLabel14, Me.RefreshBarangToolStrip, Me.ToolStripStatusLabel9, Me.FooterCopyRight})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 708)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1294, 22)
        Me.StatusStrip.TabIndex = 11
        Me.StatusStrip.Text = "StatusStrip"
        '
        'lblTimerSyncCount
        '
        Me.lblTimerSyncCount.Name = "lblTimerSyncCount"
        Me.lblTimerSyncCount.Size = New System.Drawing.Size(0, 17)
        Me.lblTimerSyncCount.ToolTipText = "Waktu tunggu sync otomatis"
        '
        'PB
        '
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(100, 16)
        Me.PB.ToolTipText = "Proses Upload Data Transaksi Ke Online Server"
        '
        'lblSync
        '
        Me.lblSync.IsLink = True
        Me.lblSync.Name = "lblSync"
        Me.lblSync.Size = New System.Drawing.Size(59, 17)
        Me.lblSync.Text = "Sync Data"
        '
        'ToolStripStatusLabel11
        '
        Me.ToolStripStatusLabel11.Name = "ToolStripStatusLabel11"
        Me.ToolStripStatusLabel11.Size = New System.Drawing.Size(29, 17)
        Me.ToolStripStatusLabel11.Text = "Ver :"
        '
        'lblVersion
        '
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(45, 17)
        Me.lblVersion.Text = "Version"
        '
        'ToolStripStatusLabel12
        '
        Me.ToolStripStatusLabel12.Name = "ToolStripStatusLabel12"
        Me.ToolStripStatusLabel12.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel12.Text = "|"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(36, 17)
        Me.ToolStripStatusLabel2.Text = "User :"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel4.Text = "|"
        '
        'FooterUserID
        '
        Me.FooterUserID.Name = "FooterUserID"
        Me.FooterUserID.Size = New System.Drawing.Size(41, 17)
        Me.FooterUserID.Text = "UserID"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel5.Text = ":"
        '
        'FooterUserName
        '
        Me.FooterUserName.Name = "FooterUserName"
        Me.FooterUserName.Size = New System.Drawing.Size(62, 17)
        Me.FooterUserName.Text = "UserName"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel3.Text = "|"
        '
        'FooterDate
        '
        Me.FooterDate.Name = "FooterDate"
        Me.FooterDate.Size = New System.Drawing.Size(31, 17)
        Me.FooterDate.Text = "Date"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel6.Text = "|"
        '
        'footerTime
        '
        Me.footerTime.Name = "footerTime"
        Me.footerTime.Size = New System.Drawing.Size(34, 17)
        Me.footerTime.Text = "Time"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel7.Text = "|"
        '
        'FooterLT
        '
        Me.FooterLT.Name = "FooterLT"
        Me.FooterLT.Size = New System.Drawing.Size(76, 17)
        Me.FooterLT.Text = "Licenced To :"
        '
        'FooterLicence
        '
        Me.FooterLicence.Name = "FooterLicence"
        Me.FooterLicence.Size = New System.Drawing.Size(39, 17)
        Me.FooterLicence.Text = "Toko Contoh"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = "|"
        '
        'footerWeb
        '
        Me.footerWeb.IsLink = True
        Me.footerWeb.Name = "footerWeb"
        Me.footerWeb.Size = New System.Drawing.Size(31, 17)
        Me.footerWeb.Text = "Web"
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(0, 17)
        '
        'xmppStatus
        '
        Me.xmppStatus.Name = "xmppStatus"
        Me.xmppStatus.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel13
        '
        Me.ToolStripStatusLabel13.Name = "ToolStripStatusLabel13"
        Me.ToolStripStatusLabel13.Size = New System.Drawing.Size(0, 17)
        '
        'toolMessenger
        '
        Me.toolMessenger.IsLink = True
        Me.toolMessenger.Name = "toolMessenger"
        Me.toolMessenger.Size = New System.Drawing.Size(64, 17)
        Me.toolMessenger.Text = "Messanger"
        '
        'ToolStripStatusLabel14
        '
        Me.ToolStripStatusLabel14.Name = "ToolStripStatusLabel14"
        Me.ToolStripStatusLabel14.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel14.Text = "|"
        '
        'RefreshBarangToolStrip
        '
        Me.RefreshBarangToolStrip.Name = "RefreshBarangToolStrip"
        Me.RefreshBarangToolStrip.Size = New System.Drawing.Size(118, 17)
        Me.RefreshBarangToolStrip.Text = "Proses Stock (Ctrl+R)"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel9.Text = "|"
        '
        'FooterCopyRight
        '
        Me.FooterCopyRight.Name = "FooterCopyRight"
        Me.FooterCopyRight.Size = New System.Drawing.Size(61, 17)
        Me.FooterCopyRight.Text = "Contoh Software"
        '
        'Timer
        '
        Me.Timer.Enabled = True
        '
        'Hlp
        '
        Me.Hlp.HelpNamespace = "D:\VS 2008\Brirovia\bin\Debug\Help\Help.chm"
        '
        'Timer_Foot
        '
        Me.Timer_Foot.Enabled = True
        Me.Timer_Foot.Interval = 1500
        '
        'ribbonControl
        '
        Me.ribbonControl.BackgroundStyle.Class = ""
        Me.ribbonControl.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ribbonControl.Controls.Add(Me.RibbonPanel4)
        Me.ribbonControl.Controls.Add(Me.ribbonPanel1)
        Me.ribbonControl.Controls.Add(Me.RibbonPanel6)
        Me.ribbonControl.Controls.Add(Me.RibbonPanel7)
        Me.ribbonControl.Controls.Add(Me.RibbonTransaksi)
        Me.ribbonControl.Controls.Add(Me.RibbonPanel3)
        Me.ribbonControl.Controls.Add(Me.RibbonPanel5)
        Me.ribbonControl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ribbonControl.Dock = System.Windows.Forms.DockStyle.Top
        Me.ribbonControl.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ribbonControl.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.TabMasterData, Me.tabTransaksi, Me.tabTransaksiAkuntansi, Me.TabLaporan, Me.TabLaporanKasir, Me.TabLaporanAkuntansi, Me.TabTools, Me.btnHelp, Me.btnOSK, Me.btnLogout, Me.btnPassword, Me.btnExit})
        Me.ribbonControl.KeyTipsFont = New System.Drawing.Font("Tahoma", 7.0!)
        Me.ribbonControl.Location = New System.Drawing.Point(0, 0)
        Me.ribbonControl.Name = "ribbonControl"
        Me.ribbonControl.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ribbonControl.Size = New System.Drawing.Size(1294, 108)
        Me.ribbonControl.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ribbonControl.SystemText.MaximizeRibbonText = "&Maximize the Ribbon"
        Me.ribbonControl.SystemText.MinimizeRibbonText = "Mi&nimize the Ribbon"
        Me.ribbonControl.SystemText.QatAddItemText = "&Add to Quick Access Toolbar"
        Me.ribbonControl.SystemText.QatCustomizeMenuLabel = "<b>Customize Quick Access Toolbar</b>"
        Me.ribbonControl.SystemText.QatCustomizeText = "&Customize Quick Access Toolbar..."
        Me.ribbonControl.SystemText.QatDialogAddButton = "&Add >>"
        Me.ribbonControl.SystemText.QatDialogCancelButton = "Cancel"
        Me.ribbonControl.SystemText.QatDialogCaption = "Customize Quick Access Toolbar"
        Me.ribbonControl.SystemText.QatDialogCategoriesLabel = "&Choose commands from:"
        Me.ribbonControl.SystemText.QatDialogOkButton = "OK"
        Me.ribbonControl.SystemText.QatDialogPlacementCheckbox = "&Place Quick Access Toolbar below the Ribbon"
        Me.ribbonControl.SystemText.QatDialogRemoveButton = "&Remove"
        Me.ribbonControl.SystemText.QatPlaceAboveRibbonText = "&Place Quick Access Toolbar above the Ribbon"
        Me.ribbonControl.SystemText.QatPlaceBelowRibbonText = "&Place Quick Access Toolbar below the Ribbon"
        Me.ribbonControl.SystemText.QatRemoveItemText = "&Remove from Quick Access Toolbar"
        Me.ribbonControl.TabGroupHeight = 14
        Me.ribbonControl.TabIndex = 19
        '
        'RibbonPanel4
        '
        Me.RibbonPanel4.ColorSchemeStyle = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.RibbonPanel4.Controls.Add(Me.BarSalesReport)
        Me.RibbonPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel4.Location = New System.Drawing.Point(0, 26)
        Me.RibbonPanel4.Name = "RibbonPanel4"
        Me.RibbonPanel4.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel4.Size = New System.Drawing.Size(1294, 80)
        Me.RibbonPanel4.Style.Class = ""
        Me.RibbonPanel4.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel4.StyleMouseDown.Class = ""
        Me.RibbonPanel4.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel4.StyleMouseOver.Class = ""
        Me.RibbonPanel4.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel4.TabIndex = 4
        Me.RibbonPanel4.Visible = True
        '
        'BarSalesReport
        '
        Me.BarSalesReport.AutoOverflowEnabled = True
        Me.BarSalesReport.BackgroundMouseOverStyle.Class = ""
        Me.BarSalesReport.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarSalesReport.BackgroundStyle.Class = ""
        Me.BarSalesReport.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarSalesReport.ContainerControlProcessDialogKey = True
        Me.BarSalesReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BarSalesReport.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnDashboard, Me.btnLKas, Me.btnLDaftarProduk, Me.btnLPenjualan, Me.btnLPembelian, Me.btnLPiutang, Me.btnLHutang, Me.btnLReturJual, Me.btnLReturBeli, Me.btnLPenyesuaian, Me.btnLTransferStock, Me.btnLLRByHPP, Me.btnLCustomer, Me.btnLSupplier, Me.btnLStock, Me.btnLStockKritis, Me.btnLPPN})
        Me.BarSalesReport.Location = New System.Drawing.Point(3, 0)
        Me.BarSalesReport.Name = "BarSalesReport"
        Me.BarSalesReport.Size = New System.Drawing.Size(1288, 77)
        Me.BarSalesReport.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.BarSalesReport.TabIndex = 0
        Me.BarSalesReport.TitleStyle.Class = ""
        Me.BarSalesReport.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarSalesReport.TitleStyleMouseOver.Class = ""
        Me.BarSalesReport.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarSalesReport.TitleVisible = False
        '
        'btnDashboard
        '
        Me.btnDashboard.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnDashboard.FontBold = True
        Me.btnDashboard.Image = CType(resources.GetObject("btnDashboard.Image"), System.Drawing.Image)
        Me.btnDashboard.ImageFixedSize = New System.Drawing.Size(32, 32)
        Me.btnDashboard.ImagePaddingHorizontal = 16
        Me.btnDashboard.ImagePaddingVertical = 8
        Me.btnDashboard.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnDashboard.Name = "btnDashboard"
        Me.btnDashboard.Text = "Rekap"
        '
        'btnLKas
        '
        Me.btnLKas.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLKas.FixedSize = New System.Drawing.Size(80, 24)
        Me.btnLKas.Image = CType(resources.GetObject("btnLKas.Image"), System.Drawing.Image)
        Me.btnLKas.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLKas.ImagePaddingHorizontal = 16
        Me.btnLKas.ImagePaddingVertical = 8
        Me.btnLKas.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLKas.Name = "btnLKas"
        Me.btnLKas.Text = "Kas Keluar Kasir"
        '
        'btnLDaftarProduk
        '
        Me.btnLDaftarProduk.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLDaftarProduk.Image = CType(resources.GetObject("btnLDaftarProduk.Image"), System.Drawing.Image)
        Me.btnLDaftarProduk.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLDaftarProduk.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLDaftarProduk.Name = "btnLDaftarProduk"
        Me.btnLDaftarProduk.Text = "Daftar Produk"
        '
        'btnLPenjualan
        '
        Me.btnLPenjualan.AutoExpandOnClick = True
        Me.btnLPenjualan.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLPenjualan.Image = CType(resources.GetObject("btnLPenjualan.Image"), System.Drawing.Image)
        Me.btnLPenjualan.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLPenjualan.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLPenjualan.Name = "btnLPenjualan"
        Me.btnLPenjualan.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnOmzetHarian, Me.btnOmzetBulanan, Me.btnrptSO, Me.btnDailySales, Me.ButtonItem36, Me.ButtonItem1, Me.ButtonItem42, Me.btnSalesProduk, Me.ButtonItem14, Me.ButtonItem16, Me.ButtonItem18, Me.ButtonItem17, Me.ButtonItem19, Me.ButtonItem15, Me.ButtonItem45, Me.ButtonItemSalesmanReport, Me.ButtonItem39, Me.ButtonItem20, Me.ButtonItem21, Me.ButtonItem37, Me.btnR_Pending})
        Me.btnLPenjualan.Text = "Penjualan"
        '
        'btnOmzetHarian
        '
        Me.btnOmzetHarian.Name = "btnOmzetHarian"
        Me.btnOmzetHarian.Text = "Grafik Omzet Harian"
        '
        'btnOmzetBulanan
        '
        Me.btnOmzetBulanan.Name = "btnOmzetBulanan"
        Me.btnOmzetBulanan.Text = "Grafik Omzet Bulanan"
        '
        'btnrptSO
        '
        Me.btnrptSO.Name = "btnrptSO"
        Me.btnrptSO.Text = "Sales Order"
        '
        'btnDailySales
        '
        Me.btnDailySales.Name = "btnDailySales"
        Me.btnDailySales.Text = "Daily Sales"
        Me.btnDailySales.Visible = False
        '
        'ButtonItem36
        '
        Me.ButtonItem36.Name = "ButtonItem36"
        Me.ButtonItem36.Text = "Penjualan Sumaries"
        '
        'ButtonItem1
        '
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.Text = "Penjualan Header"
        '
        'ButtonItem42
        '
        Me.ButtonItem42.Name = "ButtonItem42"
        Me.ButtonItem42.Text = "Penjualan Berdasarkan Cara Pembayaran"
        '
        'btnSalesProduk
        '
        Me.btnSalesProduk.Name = "btnSalesProduk"
        Me.btnSalesProduk.Text = "Penjualan Berdasarkan Tipe Penjualan"
        '
        'ButtonItem14
        '
        Me.ButtonItem14.Name = "ButtonItem14"
        Me.ButtonItem14.Text = "Penjualan Detail"
        '
        'ButtonItem16
        '
        Me.ButtonItem16.Name = "ButtonItem16"
        Me.ButtonItem16.Text = "Penjualan Detail Itemized"
        '
        'ButtonItem18
        '
        Me.ButtonItem18.Name = "ButtonItem18"
        Me.ButtonItem18.Text = "Penjualan Per Item"
        '
        'ButtonItem17
        '
        Me.ButtonItem17.Name = "ButtonItem17"
        Me.ButtonItem17.Text = "Penjualan Berdasarkan Pengguna"
        '
        'ButtonItem19
        '
        Me.ButtonItem19.Name = "ButtonItem19"
        Me.ButtonItem19.Text = "Penjualan Berdasarkan Jenis"
        '
        'ButtonItem15
        '
        Me.ButtonItem15.Name = "ButtonItem15"
        Me.ButtonItem15.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem3, Me.ButtonItem4})
        Me.ButtonItem15.Text = "Penjualan Customer/Member"
        '
        'ButtonItem3
        '
        Me.ButtonItem3.Name = "ButtonItem3"
        Me.ButtonItem3.Text = "Per Customer Detail"
        '
        'ButtonItem4
        '
        Me.ButtonItem4.Name = "ButtonItem4"
        Me.ButtonItem4.Text = "Customer Extended Sumaries"
        '
        'ButtonItem45
        '
        Me.ButtonItem45.Name = "ButtonItem45"
        Me.ButtonItem45.Text = "Penjualan Supplier"
        '
        'ButtonItemSalesmanReport
        '
        Me.ButtonItemSalesmanReport.Name = "ButtonItemSalesmanReport"
        Me.ButtonItemSalesmanReport.Text = "Laporan Penjualan dan Ongkos kerja"
        '
        'ButtonItem39
        '
        Me.ButtonItem39.Name = "ButtonItem39"
        Me.ButtonItem39.Text = "Penjualan Salesman"
        '
        'ButtonItem20
        '
        Me.ButtonItem20.Name = "ButtonItem20"
        Me.ButtonItem20.Text = "Top Sales"
        '
        'ButtonItem21
        '
        Me.ButtonItem21.AutoExpandOnClick = True
        Me.ButtonItem21.Name = "ButtonItem21"
        Me.ButtonItem21.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem22, Me.ButtonItem23, Me.ButtonItem41})
        Me.ButtonItem21.Text = "Penjualan Konsinyasi"
        '
        'ButtonItem22
        '
        Me.ButtonItem22.Name = "ButtonItem22"
        Me.ButtonItem22.Text = "All Consignor"
        '
        'ButtonItem23
        '
        Me.ButtonItem23.Name = "ButtonItem23"
        Me.ButtonItem23.Text = "Per Consignor"
        '
        'ButtonItem41
        '
        Me.ButtonItem41.Name = "ButtonItem41"
        Me.ButtonItem41.Text = "Per Consignor Sumaries"
        '
        'ButtonItem37
        '
        Me.ButtonItem37.Name = "ButtonItem37"
        Me.ButtonItem37.Text = "History Pembatalan Transaksi"
        '
        'btnR_Pending
        '
        Me.btnR_Pending.Name = "btnR_Pending"
        Me.btnR_Pending.Text = "Laporan Pending Transaksi"
        '
        'btnLPembelian
        '
        Me.btnLPembelian.AutoExpandOnClick = True
        Me.btnLPembelian.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLPembelian.Image = CType(resources.GetObject("btnLPembelian.Image"), System.Drawing.Image)
        Me.btnLPembelian.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLPembelian.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLPembelian.Name = "btnLPembelian"
        Me.btnLPembelian.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem24, Me.ButtonItem25, Me.ButtonItem26, Me.ButtonItem27})
        Me.btnLPembelian.Text = "Pembelian"
        '
        'ButtonItem24
        '
        Me.ButtonItem24.Name = "ButtonItem24"
        Me.ButtonItem24.Text = "Pembelian Header"
        '
        'ButtonItem25
        '
        Me.ButtonItem25.Name = "ButtonItem25"
        Me.ButtonItem25.Text = "Pembelian Detail"
        '
        'ButtonItem26
        '
        Me.ButtonItem26.Name = "ButtonItem26"
        Me.ButtonItem26.Text = "Pembelian Per Supplier"
        '
        'ButtonItem27
        '
        Me.ButtonItem27.Name = "ButtonItem27"
        Me.ButtonItem27.Text = "Pembelian Per Item"
        '
        'btnLPiutang
        '
        Me.btnLPiutang.AutoExpandOnClick = True
        Me.btnLPiutang.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLPiutang.Image = CType(resources.GetObject("btnLPiutang.Image"), System.Drawing.Image)
        Me.btnLPiutang.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLPiutang.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLPiutang.Name = "btnLPiutang"
        Me.btnLPiutang.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem28, Me.ButtonItem29, Me.btnLDaftarPiutang})
        Me.btnLPiutang.Text = "Piutang"
        '
        'ButtonItem28
        '
        Me.ButtonItem28.Name = "ButtonItem28"
        Me.ButtonItem28.Text = "Penerimaan Piutang"
        '
        'ButtonItem29
        '
        Me.ButtonItem29.Name = "ButtonItem29"
        Me.ButtonItem29.Text = "Piutang Jatuh Tempo"
        '
        'btnLDaftarPiutang
        '
        Me.btnLDaftarPiutang.Name = "btnLDaftarPiutang"
        Me.btnLDaftarPiutang.Text = "Daftar Piutang"
        '
        'btnLHutang
        '
        Me.btnLHutang.AutoExpandOnClick = True
        Me.btnLHutang.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLHutang.Image = CType(resources.GetObject("btnLHutang.Image"), System.Drawing.Image)
        Me.btnLHutang.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLHutang.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLHutang.Name = "btnLHutang"
        Me.btnLHutang.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem30, Me.ButtonItem31, Me.btnLDaftarHutang})
        Me.btnLHutang.Text = "Hutang"
        '
        'ButtonItem30
        '
        Me.ButtonItem30.Name = "ButtonItem30"
        Me.ButtonItem30.Text = "Pembayaran Hutang"
        '
        'ButtonItem31
        '
        Me.ButtonItem31.Name = "ButtonItem31"
        Me.ButtonItem31.Text = "Hutang Jatuh Tempo"
        '
        'btnLDaftarHutang
        '
        Me.btnLDaftarHutang.Name = "btnLDaftarHutang"
        Me.btnLDaftarHutang.Text = "Daftar Hutang"
        '
        'btnLReturJual
        '
        Me.btnLReturJual.AutoExpandOnClick = True
        Me.btnLReturJual.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLReturJual.Image = CType(resources.GetObject("btnLReturJual.Image"), System.Drawing.Image)
        Me.btnLReturJual.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLReturJual.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLReturJual.Name = "btnLReturJual"
        Me.btnLReturJual.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnLReturJual_All, Me.btnLReturJualSpecific})
        Me.btnLReturJual.Text = "Retur Penjualan"
        '
        'btnLReturJual_All
        '
        Me.btnLReturJual_All.Name = "btnLReturJual_All"
        Me.btnLReturJual_All.Text = "All Item"
        '
        'btnLReturJualSpecific
        '
        Me.btnLReturJualSpecific.Name = "btnLReturJualSpecific"
        Me.btnLReturJualSpecific.Text = "Specific Item"
        '
        'btnLReturBeli
        '
        Me.btnLReturBeli.AutoExpandOnClick = True
        Me.btnLReturBeli.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLReturBeli.FixedSize = New System.Drawing.Size(80, 24)
        Me.btnLReturBeli.Image = CType(resources.GetObject("btnLReturBeli.Image"), System.Drawing.Image)
        Me.btnLReturBeli.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLReturBeli.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLReturBeli.Name = "btnLReturBeli"
        Me.btnLReturBeli.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnLReturBeliAll, Me.btnLReturBeliSpecific})
        Me.btnLReturBeli.Text = "Retur Pembelian"
        '
        'btnLReturBeliAll
        '
        Me.btnLReturBeliAll.Name = "btnLReturBeliAll"
        Me.btnLReturBeliAll.Text = "All Item"
        '
        'btnLReturBeliSpecific
        '
        Me.btnLReturBeliSpecific.Name = "btnLReturBeliSpecific"
        Me.btnLReturBeliSpecific.Text = "Specific Item"
        '
        'btnLPenyesuaian
        '
        Me.btnLPenyesuaian.AutoExpandOnClick = True
        Me.btnLPenyesuaian.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLPenyesuaian.FixedSize = New System.Drawing.Size(100, 24)
        Me.btnLPenyesuaian.Image = CType(resources.GetObject("btnLPenyesuaian.Image"), System.Drawing.Image)
        Me.btnLPenyesuaian.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLPenyesuaian.ImagePaddingHorizontal = 16
        Me.btnLPenyesuaian.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLPenyesuaian.Name = "btnLPenyesuaian"
        Me.btnLPenyesuaian.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnPenyesuaianAll, Me.btnPenyesuaianSpecific})
        Me.btnLPenyesuaian.Text = "Penyesuaian Stock"
        '
        'btnPenyesuaianAll
        '
        Me.btnPenyesuaianAll.Name = "btnPenyesuaianAll"
        Me.btnPenyesuaianAll.Text = "All Item"
        '
        'btnPenyesuaianSpecific
        '
        Me.btnPenyesuaianSpecific.Name = "btnPenyesuaianSpecific"
        Me.btnPenyesuaianSpecific.Text = "Specific Item"
        '
        'btnLTransferStock
        '
        Me.btnLTransferStock.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLTransferStock.Image = CType(resources.GetObject("btnLTransferStock.Image"), System.Drawing.Image)
        Me.btnLTransferStock.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLTransferStock.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLTransferStock.Name = "btnLTransferStock"
        Me.btnLTransferStock.Text = "Transfer Stock"
        '
        'btnLLRByHPP
        '
        Me.btnLLRByHPP.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLLRByHPP.Image = CType(resources.GetObject("btnLLRByHPP.Image"), System.Drawing.Image)
        Me.btnLLRByHPP.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLLRByHPP.ImagePaddingHorizontal = 16
        Me.btnLLRByHPP.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLLRByHPP.Name = "btnLLRByHPP"
        Me.btnLLRByHPP.Text = "Perubahan HPP"
        '
        'btnLCustomer
        '
        Me.btnLCustomer.AutoExpandOnClick = True
        Me.btnLCustomer.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLCustomer.Image = CType(resources.GetObject("btnLCustomer.Image"), System.Drawing.Image)
        Me.btnLCustomer.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLCustomer.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLCustomer.Name = "btnLCustomer"
        Me.btnLCustomer.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem32, Me.ButtonItem46, Me.ButtonItem33, Me.ButtonItem5})
        Me.btnLCustomer.Text = "Customers"
        '
        'ButtonItem32
        '
        Me.ButtonItem32.Name = "ButtonItem32"
        Me.ButtonItem32.Text = "List Customer"
        '
        'ButtonItem46
        '
        Me.ButtonItem46.Name = "ButtonItem46"
        Me.ButtonItem46.Text = "List Customer Detail Ke Excel"
        '
        'ButtonItem33
        '
        Me.ButtonItem33.Name = "ButtonItem33"
        Me.ButtonItem33.Text = "Customer Detail"
        '
        'ButtonItem5
        '
        Me.ButtonItem5.Name = "ButtonItem5"
        Me.ButtonItem5.Text = "Kartu Piutang"
        '
        'btnLSupplier
        '
        Me.btnLSupplier.AutoExpandOnClick = True
        Me.btnLSupplier.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLSupplier.Image = CType(resources.GetObject("btnLSupplier.Image"), System.Drawing.Image)
        Me.btnLSupplier.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLSupplier.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLSupplier.Name = "btnLSupplier"
        Me.btnLSupplier.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem34, Me.ButtonItem35, Me.ButtonItem6})
        Me.btnLSupplier.Text = "Suppliers" & ChrW(13) & ChrW(10) & "/Consignor"
        '
        'ButtonItem34
        '
        Me.ButtonItem34.Name = "ButtonItem34"
        Me.ButtonItem34.Text = "List Supplier"
        '
        'ButtonItem35
        '
        Me.ButtonItem35.Name = "ButtonItem35"
        Me.ButtonItem35.Text = "Supplier Detail"
        '
        'ButtonItem6
        '
        Me.ButtonItem6.Name = "ButtonItem6"
        Me.ButtonItem6.Text = "Kartu Hutang"
        '
        'btnLStock
        '
        Me.btnLStock.AutoExpandOnClick = True
        Me.btnLStock.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLStock.Image = CType(resources.GetObject("btnLStock.Image"), System.Drawing.Image)
        Me.btnLStock.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLStock.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLStock.Name = "btnLStock"
        Me.btnLStock.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnStock, Me.btnStockPeriodic, Me.btnKartuStok, Me.btnLStockKonsinyasi, Me.btnL_StockSupplier, Me.btnDeadStock})
        Me.btnLStock.Text = "Stock"
        '
        'btnStock
        '
        Me.btnStock.Name = "btnStock"
        Me.btnStock.Text = "Realtime Stock"
        '
        'btnStockPeriodic
        '
        Me.btnStockPeriodic.Name = "btnStockPeriodic"
        Me.btnStockPeriodic.Text = "Periodical Stock"
        '
        'btnKartuStok
        '
        Me.btnKartuStok.Name = "btnKartuStok"
        Me.btnKartuStok.Text = "Kartu Stok"
        '
        'btnLStockKonsinyasi
        '
        Me.btnLStockKonsinyasi.Name = "btnLStockKonsinyasi"
        Me.btnLStockKonsinyasi.Text = "Stock Konsinyasi"
        '
        'btnL_StockSupplier
        '
        Me.btnL_StockSupplier.Name = "btnL_StockSupplier"
        Me.btnL_StockSupplier.Text = "Stock Per Supplier"
        '
        'btnDeadStock
        '
        Me.btnDeadStock.Name = "btnDeadStock"
        Me.btnDeadStock.Text = "Slow Moving/Dead Stock"
        '
        'btnLStockKritis
        '
        Me.btnLStockKritis.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLStockKritis.Image = CType(resources.GetObject("btnLStockKritis.Image"), System.Drawing.Image)
        Me.btnLStockKritis.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLStockKritis.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLStockKritis.Name = "btnLStockKritis"
        Me.btnLStockKritis.Text = "Stock Kritis"
        '
        'btnLPPN
        '
        Me.btnLPPN.AutoExpandOnClick = True
        Me.btnLPPN.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLPPN.Image = CType(resources.GetObject("btnLPPN.Image"), System.Drawing.Image)
        Me.btnLPPN.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLPPN.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLPPN.Name = "btnLPPN"
        Me.btnLPPN.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnLPPNMasukan, Me.btnLPPNKeluaran})
        Me.btnLPPN.Text = "PPN"
        '
        'btnLPPNMasukan
        '
        Me.btnLPPNMasukan.Name = "btnLPPNMasukan"
        Me.btnLPPNMasukan.Text = "PPN Masukan"
        '
        'btnLPPNKeluaran
        '
        Me.btnLPPNKeluaran.Name = "btnLPPNKeluaran"
        Me.btnLPPNKeluaran.Text = "PPN Keluaran"
        '
        'ribbonPanel1
        '
        Me.ribbonPanel1.ColorSchemeStyle = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ribbonPanel1.Controls.Add(Me.BarMasterData)
        Me.ribbonPanel1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ribbonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ribbonPanel1.Location = New System.Drawing.Point(0, 26)
        Me.ribbonPanel1.Name = "ribbonPanel1"
        Me.ribbonPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.ribbonPanel1.Size = New System.Drawing.Size(1294, 80)
        Me.ribbonPanel1.Style.Class = ""
        Me.ribbonPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ribbonPanel1.StyleMouseDown.Class = ""
        Me.ribbonPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ribbonPanel1.StyleMouseOver.Class = ""
        Me.ribbonPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ribbonPanel1.TabIndex = 1
        Me.ribbonPanel1.Visible = False
        '
        'BarMasterData
        '
        Me.BarMasterData.AutoOverflowEnabled = False
        Me.BarMasterData.AutoSizeItems = False
        Me.BarMasterData.BackgroundMouseOverStyle.Class = ""
        Me.BarMasterData.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarMasterData.BackgroundStyle.Class = ""
        Me.BarMasterData.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarMasterData.ContainerControlProcessDialogKey = True
        Me.BarMasterData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BarMasterData.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnBarang, Me.btnJenis, Me.btnPromoX, Me.btnCustomer, Me.btnSupplier, Me.btnSalesman, Me.btnLokasi, Me.btnUser, Me.btnHakAkses, Me.btnPerusahaan, Me.btnAnggotaKoperasi, Me.btnExportImport, Me.btnProyek})
        Me.BarMasterData.Location = New System.Drawing.Point(0, 0)
        Me.BarMasterData.Name = "BarMasterData"
        Me.BarMasterData.Size = New System.Drawing.Size(1294, 79)
        Me.BarMasterData.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.BarMasterData.TabIndex = 0
        Me.BarMasterData.TitleStyle.Class = ""
        Me.BarMasterData.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarMasterData.TitleStyleMouseOver.Class = ""
        Me.BarMasterData.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarMasterData.TitleVisible = False
        '
        'btnBarang
        '
        Me.btnBarang.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnBarang.Image = CType(resources.GetObject("btnBarang.Image"), System.Drawing.Image)
        Me.btnBarang.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnBarang.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnBarang.Name = "btnBarang"
        Me.btnBarang.Text = "Barang/Jasa"
        '
        'btnJenis
        '
        Me.btnJenis.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnJenis.Image = CType(resources.GetObject("btnJenis.Image"), System.Drawing.Image)
        Me.btnJenis.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnJenis.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnJenis.Name = "btnJenis"
        Me.btnJenis.Text = "Jenis"
        '
        'btnPromoX
        '
        Me.btnPromoX.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPromoX.FixedSize = New System.Drawing.Size(100, 24)
        Me.btnPromoX.Image = CType(resources.GetObject("btnPromoX.Image"), System.Drawing.Image)
        Me.btnPromoX.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnPromoX.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnPromoX.Name = "btnPromoX"
        Me.btnPromoX.Text = "Promo Beli X Dapat X"
        '
        'btnCustomer
        '
        Me.btnCustomer.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnCustomer.Image = CType(resources.GetObject("btnCustomer.Image"), System.Drawing.Image)
        Me.btnCustomer.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnCustomer.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnCustomer.Name = "btnCustomer"
        Me.btnCustomer.Text = "Customers/Member"
        '
        'btnSupplier
        '
        Me.btnSupplier.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSupplier.Image = CType(resources.GetObject("btnSupplier.Image"), System.Drawing.Image)
        Me.btnSupplier.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnSupplier.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnSupplier.Name = "btnSupplier"
        Me.btnSupplier.Text = "Suppliers/Consignor"
        '
        'btnSalesman
        '
        Me.btnSalesman.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSalesman.Image = CType(resources.GetObject("btnSalesman.Image"), System.Drawing.Image)
        Me.btnSalesman.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnSalesman.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnSalesman.Name = "btnSalesman"
        Me.btnSalesman.Text = "Salesman/" & ChrW(13) & ChrW(10) & "Pekerja"
        '
        'btnLokasi
        '
        Me.btnLokasi.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLokasi.Image = CType(resources.GetObject("btnLokasi.Image"), System.Drawing.Image)
        Me.btnLokasi.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLokasi.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLokasi.Name = "btnLokasi"
        Me.btnLokasi.Text = "Lokasi/Gudang"
        '
        'btnUser
        '
        Me.btnUser.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnUser.Image = CType(resources.GetObject("btnUser.Image"), System.Drawing.Image)
        Me.btnUser.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnUser.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnUser.Name = "btnUser"
        Me.btnUser.Text = "Users"
        '
        'btnHakAkses
        '
        Me.btnHakAkses.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnHakAkses.Image = CType(resources.GetObject("btnHakAkses.Image"), System.Drawing.Image)
        Me.btnHakAkses.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnHakAkses.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnHakAkses.Name = "btnHakAkses"
        Me.btnHakAkses.Text = "Hak Akses"
        '
        'btnPerusahaan
        '
        Me.btnPerusahaan.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPerusahaan.Image = CType(resources.GetObject("btnPerusahaan.Image"), System.Drawing.Image)
        Me.btnPerusahaan.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnPerusahaan.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnPerusahaan.Name = "btnPerusahaan"
        Me.btnPerusahaan.Text = "Perusahaan"
        '
        'btnAnggotaKoperasi
        '
        Me.btnAnggotaKoperasi.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnAnggotaKoperasi.Image = CType(resources.GetObject("btnAnggotaKoperasi.Image"), System.Drawing.Image)
        Me.btnAnggotaKoperasi.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnAnggotaKoperasi.ImagePaddingHorizontal = 16
        Me.btnAnggotaKoperasi.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnAnggotaKoperasi.Name = "btnAnggotaKoperasi"
        Me.btnAnggotaKoperasi.Text = "Anggota Koperasi"
        '
        'btnExportImport
        '
        Me.btnExportImport.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnExportImport.Image = CType(resources.GetObject("btnExportImport.Image"), System.Drawing.Image)
        Me.btnExportImport.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnExportImport.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnExportImport.Name = "btnExportImport"
        Me.btnExportImport.Text = "Export/Import" & ChrW(13) & ChrW(10) & "Data"
        '
        'btnProyek
        '
        Me.btnProyek.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnProyek.Image = CType(resources.GetObject("btnProyek.Image"), System.Drawing.Image)
        Me.btnProyek.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnProyek.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnProyek.Name = "btnProyek"
        Me.btnProyek.Text = "Proyek"
        '
        'RibbonPanel6
        '
        Me.RibbonPanel6.ColorSchemeStyle = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.RibbonPanel6.Controls.Add(Me.BarTools)
        Me.RibbonPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel6.Location = New System.Drawing.Point(0, 26)
        Me.RibbonPanel6.Name = "RibbonPanel6"
        Me.RibbonPanel6.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel6.Size = New System.Drawing.Size(1294, 80)
        Me.RibbonPanel6.Style.Class = ""
        Me.RibbonPanel6.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel6.StyleMouseDown.Class = ""
        Me.RibbonPanel6.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel6.StyleMouseOver.Class = ""
        Me.RibbonPanel6.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel6.TabIndex = 6
        Me.RibbonPanel6.Visible = False
        '
        'BarTools
        '
        Me.BarTools.AutoOverflowEnabled = True
        Me.BarTools.BackgroundMouseOverStyle.Class = ""
        Me.BarTools.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarTools.BackgroundStyle.Class = ""
        Me.BarTools.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarTools.ContainerControlProcessDialogKey = True
        Me.BarTools.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BarTools.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnBarcode, Me.btnSetting, Me.btnAccessibility, Me.btnServerSetting, Me.btnMaintenance, Me.btnProsesStok, Me.btnAktivasi, Me.btnUpdate, Me.btnTAkuntansi, Me.btnTOther})
        Me.BarTools.Location = New System.Drawing.Point(3, 0)
        Me.BarTools.Name = "BarTools"
        Me.BarTools.Size = New System.Drawing.Size(1288, 77)
        Me.BarTools.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.BarTools.TabIndex = 1
        Me.BarTools.TitleStyle.Class = ""
        Me.BarTools.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarTools.TitleStyleMouseOver.Class = ""
        Me.BarTools.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarTools.TitleVisible = False
        '
        'btnBarcode
        '
        Me.btnBarcode.AutoExpandOnClick = True
        Me.btnBarcode.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnBarcode.Image = CType(resources.GetObject("btnBarcode.Image"), System.Drawing.Image)
        Me.btnBarcode.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnBarcode.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnBarcode.Name = "btnBarcode"
        Me.btnBarcode.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnBarcodeLaser, Me.btnBarcodeXprinter})
        Me.btnBarcode.Text = "Cetak Barcode"
        '
        'btnBarcodeLaser
        '
        Me.btnBarcodeLaser.Name = "btnBarcodeLaser"
        Me.btnBarcodeLaser.Text = "Laserjet/Inkjet Barcode"
        '
        'btnBarcodeXprinter
        '
        Me.btnBarcodeXprinter.Name = "btnBarcodeXprinter"
        Me.btnBarcodeXprinter.Text = "Direct Thermal Barcode (Xprinter)"
        '
        'btnSetting
        '
        Me.btnSetting.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSetting.Image = CType(resources.GetObject("btnSetting.Image"), System.Drawing.Image)
        Me.btnSetting.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnSetting.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnSetting.Name = "btnSetting"
        Me.btnSetting.Text = "Setting"
        '
        'btnAccessibility
        '
        Me.btnAccessibility.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnAccessibility.Image = My.Resources.Resources.accesibility
        Me.btnAccessibility.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnAccessibility.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnAccessibility.Name = "btnAccessibility"
        Me.btnAccessibility.Text = "Access."
        '
        'btnServerSetting
        '
        Me.btnServerSetting.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnServerSetting.Image = CType(resources.GetObject("btnServerSetting.Image"), System.Drawing.Image)
        Me.btnServerSetting.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnServerSetting.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnServerSetting.Name = "btnServerSetting"
        Me.btnServerSetting.Text = "Server Setting"
        '
        'btnMaintenance
        '
        Me.btnMaintenance.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnMaintenance.FixedSize = New System.Drawing.Size(100, 24)
        Me.btnMaintenance.Image = CType(resources.GetObject("btnMaintenance.Image"), System.Drawing.Image)
        Me.btnMaintenance.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnMaintenance.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnMaintenance.Name = "btnMaintenance"
        Me.btnMaintenance.Text = "Database Maintenance"
        '
        'btnProsesStok
        '
        Me.btnProsesStok.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnProsesStok.Image = CType(resources.GetObject("btnProsesStok.Image"), System.Drawing.Image)
        Me.btnProsesStok.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnProsesStok.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnProsesStok.Name = "btnProsesStok"
        Me.btnProsesStok.Text = "Proses Stock"
        '
        'btnAktivasi
        '
        Me.btnAktivasi.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnAktivasi.Image = CType(resources.GetObject("btnAktivasi.Image"), System.Drawing.Image)
        Me.btnAktivasi.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnAktivasi.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnAktivasi.Name = "btnAktivasi"
        Me.btnAktivasi.Text = "Aktivasi"
        '
        'btnUpdate
        '
        Me.btnUpdate.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnUpdate.Image = CType(resources.GetObject("btnUpdate.Image"), System.Drawing.Image)
        Me.btnUpdate.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnUpdate.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Text = "Check Update"
        '
        'btnTAkuntansi
        '
        Me.btnTAkuntansi.AutoExpandOnClick = True
        Me.btnTAkuntansi.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnTAkuntansi.FixedSize = New System.Drawing.Size(80, 24)
        Me.btnTAkuntansi.Image = CType(resources.GetObject("btnTAkuntansi.Image"), System.Drawing.Image)
        Me.btnTAkuntansi.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnTAkuntansi.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnTAkuntansi.Name = "btnTAkuntansi"
        Me.btnTAkuntansi.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnTutupBuku, Me.btnBatalTutupBuku, Me.btnAccountList, Me.btnSaldoAwal, Me.btnAutoJurnal, Me.btnPencarian})
        Me.btnTAkuntansi.Text = "Akuntansi"
        '
        'btnTutupBuku
        '
        Me.btnTutupBuku.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnTutupBuku.Image = CType(resources.GetObject("btnTutupBuku.Image"), System.Drawing.Image)
        Me.btnTutupBuku.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnTutupBuku.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnTutupBuku.Name = "btnTutupBuku"
        Me.btnTutupBuku.Text = "Tutup Buku"
        '
        'btnBatalTutupBuku
        '
        Me.btnBatalTutupBuku.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnBatalTutupBuku.Image = CType(resources.GetObject("btnBatalTutupBuku.Image"), System.Drawing.Image)
        Me.btnBatalTutupBuku.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnBatalTutupBuku.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnBatalTutupBuku.Name = "btnBatalTutupBuku"
        Me.btnBatalTutupBuku.Text = "Batal Tutup Buku"
        '
        'btnAccountList
        '
        Me.btnAccountList.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnAccountList.Image = CType(resources.GetObject("btnAccountList.Image"), System.Drawing.Image)
        Me.btnAccountList.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnAccountList.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnAccountList.Name = "btnAccountList"
        Me.btnAccountList.Text = "Account List"
        '
        'btnSaldoAwal
        '
        Me.btnSaldoAwal.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSaldoAwal.Image = CType(resources.GetObject("btnSaldoAwal.Image"), System.Drawing.Image)
        Me.btnSaldoAwal.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnSaldoAwal.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnSaldoAwal.Name = "btnSaldoAwal"
        Me.btnSaldoAwal.Text = "Set Saldo Awal"
        '
        'btnAutoJurnal
        '
        Me.btnAutoJurnal.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnAutoJurnal.Image = CType(resources.GetObject("btnAutoJurnal.Image"), System.Drawing.Image)
        Me.btnAutoJurnal.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnAutoJurnal.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnAutoJurnal.Name = "btnAutoJurnal"
        Me.btnAutoJurnal.Text = "Auto Journal"
        '
        'btnPencarian
        '
        Me.btnPencarian.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPencarian.Image = CType(resources.GetObject("btnPencarian.Image"), System.Drawing.Image)
        Me.btnPencarian.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnPencarian.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnPencarian.Name = "btnPencarian"
        Me.btnPencarian.Text = "Pencarian Transaksi"
        '
        'btnTOther
        '
        Me.btnTOther.AutoExpandOnClick = True
        Me.btnTOther.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnTOther.FixedSize = New System.Drawing.Size(80, 24)
        Me.btnTOther.Image = CType(resources.GetObject("btnTOther.Image"), System.Drawing.Image)
        Me.btnTOther.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnTOther.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnTOther.Name = "btnTOther"
        Me.btnTOther.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnLock, Me.btnIntegritasData, Me.btnMikrotik})
        Me.btnTOther.Text = "Other"
        '
        'btnLock
        '
        Me.btnLock.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLock.Image = CType(resources.GetObject("btnLock.Image"), System.Drawing.Image)
        Me.btnLock.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLock.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLock.Name = "btnLock"
        Me.btnLock.Text = "Kunci / Tutup Transaksi"
        '
        'btnIntegritasData
        '
        Me.btnIntegritasData.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnIntegritasData.Image = CType(resources.GetObject("btnIntegritasData.Image"), System.Drawing.Image)
        Me.btnIntegritasData.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnIntegritasData.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnIntegritasData.Name = "btnIntegritasData"
        Me.btnIntegritasData.Text = "Integritas Data"
        '
        'btnMikrotik
        '
        Me.btnMikrotik.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnMikrotik.Image = CType(resources.GetObject("btnMikrotik.Image"), System.Drawing.Image)
        Me.btnMikrotik.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnMikrotik.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnMikrotik.Name = "btnMikrotik"
        Me.btnMikrotik.Text = "Hotspot Voucher"
        '
        'RibbonPanel7
        '
        Me.RibbonPanel7.ColorSchemeStyle = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.RibbonPanel7.Controls.Add(Me.BarLaporanKasir)
        Me.RibbonPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel7.Location = New System.Drawing.Point(0, 26)
        Me.RibbonPanel7.Name = "RibbonPanel7"
        Me.RibbonPanel7.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel7.Size = New System.Drawing.Size(1294, 80)
        Me.RibbonPanel7.Style.Class = ""
        Me.RibbonPanel7.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel7.StyleMouseDown.Class = ""
        Me.RibbonPanel7.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel7.StyleMouseOver.Class = ""
        Me.RibbonPanel7.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel7.TabIndex = 7
        Me.RibbonPanel7.Visible = False
        '
        'BarLaporanKasir
        '
        Me.BarLaporanKasir.AutoOverflowEnabled = True
        Me.BarLaporanKasir.BackgroundMouseOverStyle.Class = ""
        Me.BarLaporanKasir.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarLaporanKasir.BackgroundStyle.Class = ""
        Me.BarLaporanKasir.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarLaporanKasir.ContainerControlProcessDialogKey = True
        Me.BarLaporanKasir.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarLaporanKasir.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnLKPenjualan, Me.btnLKKasHarian, Me.btnHitungKas})
        Me.BarLaporanKasir.Location = New System.Drawing.Point(3, 0)
        Me.BarLaporanKasir.Name = "BarLaporanKasir"
        Me.BarLaporanKasir.Size = New System.Drawing.Size(244, 77)
        Me.BarLaporanKasir.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.BarLaporanKasir.TabIndex = 0
        Me.BarLaporanKasir.TitleStyle.Class = ""
        Me.BarLaporanKasir.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarLaporanKasir.TitleStyleMouseOver.Class = ""
        Me.BarLaporanKasir.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarLaporanKasir.TitleVisible = False
        '
        'btnLKPenjualan
        '
        Me.btnLKPenjualan.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLKPenjualan.Image = CType(resources.GetObject("btnLKPenjualan.Image"), System.Drawing.Image)
        Me.btnLKPenjualan.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLKPenjualan.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLKPenjualan.Name = "btnLKPenjualan"
        Me.btnLKPenjualan.Text = "Total Penjualan"
        '
        'btnLKKasHarian
        '
        Me.btnLKKasHarian.AutoExpandOnClick = True
        Me.btnLKKasHarian.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLKKasHarian.Image = CType(resources.GetObject("btnLKKasHarian.Image"), System.Drawing.Image)
        Me.btnLKKasHarian.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLKKasHarian.ImagePaddingHorizontal = 16
        Me.btnLKKasHarian.ImagePaddingVertical = 8
        Me.btnLKKasHarian.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLKKasHarian.Name = "btnLKKasHarian"
        Me.btnLKKasHarian.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnLKasirHeader, Me.btnLKasirHeaderDetail})
        Me.btnLKKasHarian.Text = "Daftar Penjualan"
        '
        'btnLKasirHeader
        '
        Me.btnLKasirHeader.Name = "btnLKasirHeader"
        Me.btnLKasirHeader.Text = "Penjualan Header"
        '
        'btnLKasirHeaderDetail
        '
        Me.btnLKasirHeaderDetail.Name = "btnLKasirHeaderDetail"
        Me.btnLKasirHeaderDetail.Text = "Penjualan Header Detail"
        '
        'btnHitungKas
        '
        Me.btnHitungKas.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnHitungKas.FixedSize = New System.Drawing.Size(100, 24)
        Me.btnHitungKas.Image = CType(resources.GetObject("btnHitungKas.Image"), System.Drawing.Image)
        Me.btnHitungKas.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnHitungKas.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnHitungKas.Name = "btnHitungKas"
        Me.btnHitungKas.Text = "Perhitungan " & ChrW(13) & ChrW(10) & "Kas"
        '
        'RibbonTransaksi
        '
        Me.RibbonTransaksi.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.RibbonTransaksi.ColorSchemeStyle = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.RibbonTransaksi.Controls.Add(Me.barTransaksiKoperasi)
        Me.RibbonTransaksi.Controls.Add(Me.barTransaksi)
        Me.RibbonTransaksi.Controls.Add(Me.barPenjualan)
        Me.RibbonTransaksi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonTransaksi.Location = New System.Drawing.Point(0, 26)
        Me.RibbonTransaksi.Name = "RibbonTransaksi"
        Me.RibbonTransaksi.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonTransaksi.Size = New System.Drawing.Size(1294, 80)
        Me.RibbonTransaksi.Style.Class = ""
        Me.RibbonTransaksi.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonTransaksi.StyleMouseDown.Class = ""
        Me.RibbonTransaksi.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonTransaksi.StyleMouseOver.Class = ""
        Me.RibbonTransaksi.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonTransaksi.TabIndex = 2
        Me.RibbonTransaksi.Visible = False
        '
        'barTransaksiKoperasi
        '
        Me.barTransaksiKoperasi.AutoOverflowEnabled = True
        Me.barTransaksiKoperasi.BackgroundMouseOverStyle.Class = ""
        Me.barTransaksiKoperasi.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.barTransaksiKoperasi.BackgroundStyle.Class = ""
        Me.barTransaksiKoperasi.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.barTransaksiKoperasi.ContainerControlProcessDialogKey = True
        Me.barTransaksiKoperasi.Dock = System.Windows.Forms.DockStyle.Left
        Me.barTransaksiKoperasi.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnSimpananAnggota})
        Me.barTransaksiKoperasi.Location = New System.Drawing.Point(1072, 0)
        Me.barTransaksiKoperasi.Name = "barTransaksiKoperasi"
        Me.barTransaksiKoperasi.Size = New System.Drawing.Size(81, 77)
        Me.barTransaksiKoperasi.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.barTransaksiKoperasi.TabIndex = 2
        Me.barTransaksiKoperasi.TitleStyle.Class = ""
        Me.barTransaksiKoperasi.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.barTransaksiKoperasi.TitleStyleMouseOver.Class = ""
        Me.barTransaksiKoperasi.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.barTransaksiKoperasi.TitleVisible = False
        '
        'btnSimpananAnggota
        '
        Me.btnSimpananAnggota.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSimpananAnggota.Image = CType(resources.GetObject("btnSimpananAnggota.Image"), System.Drawing.Image)
        Me.btnSimpananAnggota.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnSimpananAnggota.ImagePaddingHorizontal = 16
        Me.btnSimpananAnggota.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnSimpananAnggota.Name = "btnSimpananAnggota"
        Me.btnSimpananAnggota.Text = "Simpanan Anggota"
        '
        'barTransaksi
        '
        Me.barTransaksi.AutoOverflowEnabled = True
        Me.barTransaksi.BackgroundMouseOverStyle.Class = ""
        Me.barTransaksi.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.barTransaksi.BackgroundStyle.Class = ""
        Me.barTransaksi.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.barTransaksi.ContainerControlProcessDialogKey = True
        Me.barTransaksi.Dock = System.Windows.Forms.DockStyle.Left
        Me.barTransaksi.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnPembelian, Me.btnSalesSupplier, Me.btnPO, Me.btnPecahStock, Me.btnTransfer, Me.btnReturJual, Me.btnReturBeli, Me.btnPiutang, Me.btnHutang, Me.btnPenggunaan, Me.btnPenyesuaian})
        Me.barTransaksi.Location = New System.Drawing.Point(469, 0)
        Me.barTransaksi.Name = "barTransaksi"
        Me.barTransaksi.Size = New System.Drawing.Size(603, 77)
        Me.barTransaksi.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.barTransaksi.TabIndex = 1
        Me.barTransaksi.TitleStyle.Class = ""
        Me.barTransaksi.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.barTransaksi.TitleStyleMouseOver.Class = ""
        Me.barTransaksi.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.barTransaksi.TitleVisible = False
        '
        'btnPembelian
        '
        Me.btnPembelian.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPembelian.Image = CType(resources.GetObject("btnPembelian.Image"), System.Drawing.Image)
        Me.btnPembelian.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnPembelian.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnPembelian.Name = "btnPembelian"
        Me.btnPembelian.Text = "Pembelian"
        '
        'btnSalesSupplier
        '
        Me.btnSalesSupplier.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSalesSupplier.Image = CType(resources.GetObject("btnSalesSupplier.Image"), System.Drawing.Image)
        Me.btnSalesSupplier.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnSalesSupplier.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnSalesSupplier.Name = "btnSalesSupplier"
        Me.btnSalesSupplier.Text = "Stock/Order Supplier"
        '
        'btnPO
        '
        Me.btnPO.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPO.Image = CType(resources.GetObject("btnPO.Image"), System.Drawing.Image)
        Me.btnPO.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnPO.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnPO.Name = "btnPO"
        Me.btnPO.Text = "PO"
        '
        'btnPecahStock
        '
        Me.btnPecahStock.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPecahStock.Image = CType(resources.GetObject("btnPecahStock.Image"), System.Drawing.Image)
        Me.btnPecahStock.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnPecahStock.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnPecahStock.Name = "btnPecahStock"
        Me.btnPecahStock.Text = "Pecah Stock"
        '
        'btnTransfer
        '
        Me.btnTransfer.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnTransfer.Image = CType(resources.GetObject("btnTransfer.Image"), System.Drawing.Image)
        Me.btnTransfer.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnTransfer.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnTransfer.Name = "btnTransfer"
        Me.btnTransfer.Text = "Transfer Stock"
        '
        'btnReturJual
        '
        Me.btnReturJual.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnReturJual.Image = CType(resources.GetObject("btnReturJual.Image"), System.Drawing.Image)
        Me.btnReturJual.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnReturJual.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnReturJual.Name = "btnReturJual"
        Me.btnReturJual.Text = "Retur Jual"
        '
        'btnReturBeli
        '
        Me.btnReturBeli.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnReturBeli.Image = CType(resources.GetObject("btnReturBeli.Image"), System.Drawing.Image)
        Me.btnReturBeli.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnReturBeli.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnReturBeli.Name = "btnReturBeli"
        Me.btnReturBeli.Text = "Retur Beli"
        '
        'btnPiutang
        '
        Me.btnPiutang.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPiutang.Image = CType(resources.GetObject("btnPiutang.Image"), System.Drawing.Image)
        Me.btnPiutang.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnPiutang.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnPiutang.Name = "btnPiutang"
        Me.btnPiutang.Text = "Terima Piutang"
        '
        'btnHutang
        '
        Me.btnHutang.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnHutang.Image = CType(resources.GetObject("btnHutang.Image"), System.Drawing.Image)
        Me.btnHutang.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnHutang.ImagePaddingHorizontal = 16
        Me.btnHutang.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnHutang.Name = "btnHutang"
        Me.btnHutang.Text = "Bayar Hutang"
        '
        'btnPenggunaan
        '
        Me.btnPenggunaan.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPenggunaan.Image = CType(resources.GetObject("btnPenggunaan.Image"), System.Drawing.Image)
        Me.btnPenggunaan.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnPenggunaan.ImagePaddingHorizontal = 16
        Me.btnPenggunaan.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnPenggunaan.Name = "btnPenggunaan"
        Me.btnPenggunaan.Text = "Penggunaan Stock"
        '
        'btnPenyesuaian
        '
        Me.btnPenyesuaian.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPenyesuaian.Image = CType(resources.GetObject("btnPenyesuaian.Image"), System.Drawing.Image)
        Me.btnPenyesuaian.ImagePaddingHorizontal = 16
        Me.btnPenyesuaian.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnPenyesuaian.Name = "btnPenyesuaian"
        Me.btnPenyesuaian.Text = "Stock Opname"
        '
        'barPenjualan
        '
        Me.barPenjualan.AutoOverflowEnabled = True
        Me.barPenjualan.BackgroundMouseOverStyle.Class = ""
        Me.barPenjualan.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.barPenjualan.BackgroundStyle.Class = ""
        Me.barPenjualan.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.barPenjualan.ContainerControlProcessDialogKey = True
        Me.barPenjualan.Dock = System.Windows.Forms.DockStyle.Left
        Me.barPenjualan.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnPenjualanPOS, Me.btnPenjualanFaktur, Me.btnSalesOrder, Me.btnJK, Me.btnPoint, Me.btnKomisi, Me.btnService})
        Me.barPenjualan.Location = New System.Drawing.Point(3, 0)
        Me.barPenjualan.Name = "barPenjualan"
        Me.barPenjualan.Size = New System.Drawing.Size(466, 77)
        Me.barPenjualan.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.barPenjualan.TabIndex = 0
        Me.barPenjualan.TitleStyle.Class = ""
        Me.barPenjualan.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.barPenjualan.TitleStyleMouseOver.Class = ""
        Me.barPenjualan.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.barPenjualan.TitleVisible = False
        '
        'btnPenjualanPOS
        '
        Me.btnPenjualanPOS.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPenjualanPOS.FixedSize = New System.Drawing.Size(60, 24)
        Me.btnPenjualanPOS.Image = CType(resources.GetObject("btnPenjualanPOS.Image"), System.Drawing.Image)
        Me.btnPenjualanPOS.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnPenjualanPOS.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnPenjualanPOS.Name = "btnPenjualanPOS"
        Me.btnPenjualanPOS.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F1)
        Me.btnPenjualanPOS.Text = "POS" & ChrW(13) & ChrW(10) & "F1"
        '
        'btnPenjualanFaktur
        '
        Me.btnPenjualanFaktur.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPenjualanFaktur.FixedSize = New System.Drawing.Size(60, 24)
        Me.btnPenjualanFaktur.Image = CType(resources.GetObject("btnPenjualanFaktur.Image"), System.Drawing.Image)
        Me.btnPenjualanFaktur.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnPenjualanFaktur.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnPenjualanFaktur.Name = "btnPenjualanFaktur"
        Me.btnPenjualanFaktur.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F2)
        Me.btnPenjualanFaktur.Text = "Faktur" & ChrW(13) & ChrW(10) & "F2"
        '
        'btnSalesOrder
        '
        Me.btnSalesOrder.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSalesOrder.FixedSize = New System.Drawing.Size(80, 24)
        Me.btnSalesOrder.Image = CType(resources.GetObject("btnSalesOrder.Image"), System.Drawing.Image)
        Me.btnSalesOrder.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnSalesOrder.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnSalesOrder.Name = "btnSalesOrder"
        Me.btnSalesOrder.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F3)
        Me.btnSalesOrder.Text = "Sales Order" & ChrW(13) & ChrW(10) & "F3"
        '
        'btnJK
        '
        Me.btnJK.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnJK.FixedSize = New System.Drawing.Size(80, 24)
        Me.btnJK.Image = CType(resources.GetObject("btnJK.Image"), System.Drawing.Image)
        Me.btnJK.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnJK.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnJK.Name = "btnJK"
        Me.btnJK.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F7)
        Me.btnJK.Text = "Kas Keluar" & ChrW(13) & ChrW(10) & "F7"
        '
        'btnPoint
        '
        Me.btnPoint.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPoint.Image = CType(resources.GetObject("btnPoint.Image"), System.Drawing.Image)
        Me.btnPoint.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnPoint.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnPoint.Name = "btnPoint"
        Me.btnPoint.RibbonWordWrap = False
        Me.btnPoint.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F8)
        Me.btnPoint.Text = "Tukar Point" & ChrW(13) & ChrW(10) & "F8"
        '
        'btnKomisi
        '
        Me.btnKomisi.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnKomisi.Image = CType(resources.GetObject("btnKomisi.Image"), System.Drawing.Image)
        Me.btnKomisi.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnKomisi.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnKomisi.Name = "btnKomisi"
        Me.btnKomisi.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F9)
        Me.btnKomisi.Text = "Komisi" & ChrW(13) & ChrW(10) & "F9"
        '
        'btnService
        '
        Me.btnService.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnService.Image = CType(resources.GetObject("btnService.Image"), System.Drawing.Image)
        Me.btnService.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnService.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnService.Name = "btnService"
        Me.btnService.Text = "Service" & ChrW(13) & ChrW(10) & "Garansi"
        '
        'RibbonPanel3
        '
        Me.RibbonPanel3.ColorSchemeStyle = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.RibbonPanel3.Controls.Add(Me.BarTransaksiAkuntansi)
        Me.RibbonPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel3.Location = New System.Drawing.Point(0, 26)
        Me.RibbonPanel3.Name = "RibbonPanel3"
        Me.RibbonPanel3.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel3.Size = New System.Drawing.Size(1115, 80)
        Me.RibbonPanel3.Style.Class = ""
        Me.RibbonPanel3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel3.StyleMouseDown.Class = ""
        Me.RibbonPanel3.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel3.StyleMouseOver.Class = ""
        Me.RibbonPanel3.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel3.TabIndex = 3
        Me.RibbonPanel3.Visible = False
        '
        'BarTransaksiAkuntansi
        '
        Me.BarTransaksiAkuntansi.AutoOverflowEnabled = True
        Me.BarTransaksiAkuntansi.BackgroundMouseOverStyle.Class = ""
        Me.BarTransaksiAkuntansi.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarTransaksiAkuntansi.BackgroundStyle.Class = ""
        Me.BarTransaksiAkuntansi.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarTransaksiAkuntansi.ContainerControlProcessDialogKey = True
        Me.BarTransaksiAkuntansi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BarTransaksiAkuntansi.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnProsesJurnal, Me.btnJum, Me.btnJurnalProyek})
        Me.BarTransaksiAkuntansi.Location = New System.Drawing.Point(3, 0)
        Me.BarTransaksiAkuntansi.Name = "BarTransaksiAkuntansi"
        Me.BarTransaksiAkuntansi.Size = New System.Drawing.Size(1109, 77)
        Me.BarTransaksiAkuntansi.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.BarTransaksiAkuntansi.TabIndex = 0
        Me.BarTransaksiAkuntansi.TitleStyle.Class = ""
        Me.BarTransaksiAkuntansi.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarTransaksiAkuntansi.TitleStyleMouseOver.Class = ""
        Me.BarTransaksiAkuntansi.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarTransaksiAkuntansi.TitleVisible = False
        '
        'btnProsesJurnal
        '
        Me.btnProsesJurnal.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnProsesJurnal.FixedSize = New System.Drawing.Size(100, 24)
        Me.btnProsesJurnal.Image = CType(resources.GetObject("btnProsesJurnal.Image"), System.Drawing.Image)
        Me.btnProsesJurnal.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnProsesJurnal.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnProsesJurnal.Name = "btnProsesJurnal"
        Me.btnProsesJurnal.Text = "Proses Penjurnalan"
        '
        'btnJum
        '
        Me.btnJum.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnJum.FixedSize = New System.Drawing.Size(100, 24)
        Me.btnJum.Image = CType(resources.GetObject("btnJum.Image"), System.Drawing.Image)
        Me.btnJum.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnJum.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnJum.Name = "btnJum"
        Me.btnJum.Text = "Jurnal Umum"
        '
        'btnJurnalProyek
        '
        Me.btnJurnalProyek.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnJurnalProyek.FixedSize = New System.Drawing.Size(100, 24)
        Me.btnJurnalProyek.Image = CType(resources.GetObject("btnJurnalProyek.Image"), System.Drawing.Image)
        Me.btnJurnalProyek.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnJurnalProyek.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnJurnalProyek.Name = "btnJurnalProyek"
        Me.btnJurnalProyek.Text = "Jurnal Umum Proyek"
        '
        'RibbonPanel5
        '
        Me.RibbonPanel5.ColorSchemeStyle = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.RibbonPanel5.Controls.Add(Me.BarLaporanAkuntansi)
        Me.RibbonPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel5.Location = New System.Drawing.Point(0, 26)
        Me.RibbonPanel5.Name = "RibbonPanel5"
        Me.RibbonPanel5.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel5.Size = New System.Drawing.Size(1115, 80)
        Me.RibbonPanel5.Style.Class = ""
        Me.RibbonPanel5.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel5.StyleMouseDown.Class = ""
        Me.RibbonPanel5.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel5.StyleMouseOver.Class = ""
        Me.RibbonPanel5.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel5.TabIndex = 5
        Me.RibbonPanel5.Visible = False
        '
        'BarLaporanAkuntansi
        '
        Me.BarLaporanAkuntansi.AutoOverflowEnabled = True
        Me.BarLaporanAkuntansi.BackgroundMouseOverStyle.Class = ""
        Me.BarLaporanAkuntansi.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarLaporanAkuntansi.BackgroundStyle.Class = ""
        Me.BarLaporanAkuntansi.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarLaporanAkuntansi.ContainerControlProcessDialogKey = True
        Me.BarLaporanAkuntansi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BarLaporanAkuntansi.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnLAKas, Me.btnLAJUM, Me.btnLABB, Me.btnLAKeuangan})
        Me.BarLaporanAkuntansi.Location = New System.Drawing.Point(3, 0)
        Me.BarLaporanAkuntansi.Name = "BarLaporanAkuntansi"
        Me.BarLaporanAkuntansi.Size = New System.Drawing.Size(1109, 77)
        Me.BarLaporanAkuntansi.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.BarLaporanAkuntansi.TabIndex = 0
        Me.BarLaporanAkuntansi.TitleStyle.Class = ""
        Me.BarLaporanAkuntansi.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarLaporanAkuntansi.TitleStyleMouseOver.Class = ""
        Me.BarLaporanAkuntansi.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BarLaporanAkuntansi.TitleVisible = False
        '
        'btnLAKas
        '
        Me.btnLAKas.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLAKas.Image = CType(resources.GetObject("btnLAKas.Image"), System.Drawing.Image)
        Me.btnLAKas.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLAKas.ImagePaddingHorizontal = 16
        Me.btnLAKas.ImagePaddingVertical = 8
        Me.btnLAKas.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLAKas.Name = "btnLAKas"
        Me.btnLAKas.Text = "Kas Harian"
        '
        'btnLAJUM
        '
        Me.btnLAJUM.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLAJUM.Image = CType(resources.GetObject("btnLAJUM.Image"), System.Drawing.Image)
        Me.btnLAJUM.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLAJUM.ImagePaddingHorizontal = 16
        Me.btnLAJUM.ImagePaddingVertical = 8
        Me.btnLAJUM.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLAJUM.Name = "btnLAJUM"
        Me.btnLAJUM.Text = "Jurnal Umum"
        '
        'btnLABB
        '
        Me.btnLABB.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLABB.Image = CType(resources.GetObject("btnLABB.Image"), System.Drawing.Image)
        Me.btnLABB.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLABB.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLABB.Name = "btnLABB"
        Me.btnLABB.Text = "Buku Besar"
        '
        'btnLAKeuangan
        '
        Me.btnLAKeuangan.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLAKeuangan.Image = CType(resources.GetObject("btnLAKeuangan.Image"), System.Drawing.Image)
        Me.btnLAKeuangan.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btnLAKeuangan.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnLAKeuangan.Name = "btnLAKeuangan"
        Me.btnLAKeuangan.Text = "Laporan Keuangan"
        '
        'TabMasterData
        '
        Me.TabMasterData.Name = "TabMasterData"
        Me.TabMasterData.Panel = Me.ribbonPanel1
        Me.TabMasterData.Text = "Master Data"
        '
        'tabTransaksi
        '
        Me.tabTransaksi.Name = "tabTransaksi"
        Me.tabTransaksi.Panel = Me.RibbonTransaksi
        Me.tabTransaksi.Text = "Transaksi"
        '
        'tabTransaksiAkuntansi
        '
        Me.tabTransaksiAkuntansi.Name = "tabTransaksiAkuntansi"
        Me.tabTransaksiAkuntansi.Panel = Me.RibbonPanel3
        Me.tabTransaksiAkuntansi.Text = "Transaksi Akuntansi"
        '
        'TabLaporan
        '
        Me.TabLaporan.Checked = True
        Me.TabLaporan.Name = "TabLaporan"
        Me.TabLaporan.Panel = Me.RibbonPanel4
        Me.TabLaporan.Text = "Laporan"
        '
        'TabLaporanKasir
        '
        Me.TabLaporanKasir.Name = "TabLaporanKasir"
        Me.TabLaporanKasir.Panel = Me.RibbonPanel7
        Me.TabLaporanKasir.Text = "Laporan Kasir"
        '
        'TabLaporanAkuntansi
        '
        Me.TabLaporanAkuntansi.Name = "TabLaporanAkuntansi"
        Me.TabLaporanAkuntansi.Panel = Me.RibbonPanel5
        Me.TabLaporanAkuntansi.Text = "Laporan Akuntansi"
        '
        'TabTools
        '
        Me.TabTools.Name = "TabTools"
        Me.TabTools.Panel = Me.RibbonPanel6
        Me.TabTools.Text = "Tools"
        '
        'btnHelp
        '
        Me.btnHelp.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnHelp.Image = CType(resources.GetObject("btnHelp.Image"), System.Drawing.Image)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Text = "Bantuan"
        '
        'btnOSK
        '
        Me.btnOSK.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnOSK.Image = CType(resources.GetObject("btnOSK.Image"), System.Drawing.Image)
        Me.btnOSK.ImageFixedSize = New System.Drawing.Size(16, 16)
        Me.btnOSK.Name = "btnOSK"
        Me.btnOSK.Text = "On Screen Keyboard"
        '
        'btnLogout
        '
        Me.btnLogout.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLogout.Image = CType(resources.GetObject("btnLogout.Image"), System.Drawing.Image)
        Me.btnLogout.ImageFixedSize = New System.Drawing.Size(16, 16)
        Me.btnLogout.Name = "btnLogout"
        Me.btnLogout.Text = "Log Out"
        '
        'btnPassword
        '
        Me.btnPassword.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPassword.Image = CType(resources.GetObject("btnPassword.Image"), System.Drawing.Image)
        Me.btnPassword.ImageFixedSize = New System.Drawing.Size(16, 16)
        Me.btnPassword.Name = "btnPassword"
        Me.btnPassword.Text = "Ubah Password"
        '
        'btnExit
        '
        Me.btnExit.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Text = "Exit"
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(255, 163, 26))
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.ToolStripMenuItem10, Me.ToolStripMenuItem11, Me.ToolStripMenuItem12, Me.ToolStripMenuItem13, Me.ToolStripMenuItem14, Me.ToolStripMenuItem15, Me.ToolStripMenuItem16})
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem5.Text = "Penjualan"
        Me.ToolStripMenuItem5.ToolTipText = "Laporan Penjualan per periode"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(250, 22)
        Me.ToolStripMenuItem8.Text = "Penjualan Header"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(250, 22)
        Me.ToolStripMenuItem9.Text = "Penjualan Detail"
        Me.ToolStripMenuItem9.ToolTipText = "Laporan Penjuan Periodic Yang Dikelompokkan Berdasarkan Tanggal Penjualan"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(250, 22)
        Me.ToolStripMenuItem10.Text = "Penjualan Per Customer"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(250, 22)
        Me.ToolStripMenuItem11.Text = "Penjualan Detail Itemized"
        Me.ToolStripMenuItem11.ToolTipText = "Laporan Penjuan Periodic Yang Dikelompokkan Berdasarkan Barang"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(250, 22)
        Me.ToolStripMenuItem12.Text = "Penjualan Berdasarkan Pengguna"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(250, 22)
        Me.ToolStripMenuItem13.Text = "Penjualan Per Item"
        Me.ToolStripMenuItem13.ToolTipText = "Laporan Penjuan Periodic Barang Tertentu"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(250, 22)
        Me.ToolStripMenuItem14.Text = "Penjualan Berdasarkan Jenis"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(250, 22)
        Me.ToolStripMenuItem15.Text = "Top Sales"
        Me.ToolStripMenuItem15.ToolTipText = "Laporan  Penjuan  Item Terbanyak Pada Periode Tertentu"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem17, Me.ToolStripMenuItem18})
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(250, 22)
        Me.ToolStripMenuItem16.Text = "Penjualan Konsinyasi"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItem17.Text = "All Consignor"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItem18.Text = "Per Consignor"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem20, Me.ToolStripMenuItem21, Me.ToolStripMenuItem22, Me.ToolStripMenuItem23})
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem19.Text = "Pembelian"
        Me.ToolStripMenuItem19.ToolTipText = "Laporan Pembelian per periode"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(137, 22)
        Me.ToolStripMenuItem20.Text = "Header"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(137, 22)
        Me.ToolStripMenuItem21.Text = "Detail"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(137, 22)
        Me.ToolStripMenuItem22.Text = "Per Supplier"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(137, 22)
        Me.ToolStripMenuItem23.Text = "Per Item"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(237, 6)
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem24.Text = "Penerimaan Piutang"
        Me.ToolStripMenuItem24.ToolTipText = "Laporan penerimaan Piutang per periode"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem25.Text = "Piutang Jatuh Tempo"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(237, 6)
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem26.Text = "Pembayaran Hutang"
        Me.ToolStripMenuItem26.ToolTipText = "Laporan pembayaran Hutang per periode."
        '
        'ToolStripMenuItem27
        '
        Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
        Me.ToolStripMenuItem27.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem27.Text = "Hutang Jatuh Tempo"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(237, 6)
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        Me.ToolStripMenuItem28.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem28.Text = "Retur Penjualan"
        Me.ToolStripMenuItem28.ToolTipText = "Laporan Retur Penjualan"
        '
        'ToolStripMenuItem29
        '
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        Me.ToolStripMenuItem29.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem29.Text = "Retur Pembelian"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(237, 6)
        '
        'ToolStripMenuItem30
        '
        Me.ToolStripMenuItem30.Name = "ToolStripMenuItem30"
        Me.ToolStripMenuItem30.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem30.Text = "Penyesuaian Stock"
        '
        'ToolStripMenuItem31
        '
        Me.ToolStripMenuItem31.Name = "ToolStripMenuItem31"
        Me.ToolStripMenuItem31.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem31.Text = "L/R Akibat Perubahan HPP"
        Me.ToolStripMenuItem31.ToolTipText = "Laporan Rugi Laba yang diakibatkan oleh naik atau turunnya" & ChrW(13) & ChrW(10) & "Harga Pokok Barang yang tersedia dalam Stok"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(237, 6)
        '
        'ToolStripMenuItem32
        '
        Me.ToolStripMenuItem32.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem33, Me.ToolStripMenuItem34})
        Me.ToolStripMenuItem32.Name = "ToolStripMenuItem32"
        Me.ToolStripMenuItem32.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem32.Text = "Customers"
        '
        'ToolStripMenuItem33
        '
        Me.ToolStripMenuItem33.Name = "ToolStripMenuItem33"
        Me.ToolStripMenuItem33.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItem33.Text = "List Customers"
        Me.ToolStripMenuItem33.ToolTipText = "Laporan Daftar Pelanggan"
        '
        'ToolStripMenuItem34
        '
        Me.ToolStripMenuItem34.Name = "ToolStripMenuItem34"
        Me.ToolStripMenuItem34.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItem34.Text = "Customer Detail"
        Me.ToolStripMenuItem34.ToolTipText = "Laporan Penlanggan secara mendetail"
        '
        'ToolStripMenuItem35
        '
        Me.ToolStripMenuItem35.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem36, Me.ToolStripMenuItem37})
        Me.ToolStripMenuItem35.Name = "ToolStripMenuItem35"
        Me.ToolStripMenuItem35.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem35.Text = "Suppliers"
        Me.ToolStripMenuItem35.ToolTipText = "Laporan Daftar Supplier"
        '
        'ToolStripMenuItem36
        '
        Me.ToolStripMenuItem36.Name = "ToolStripMenuItem36"
        Me.ToolStripMenuItem36.Size = New System.Drawing.Size(150, 22)
        Me.ToolStripMenuItem36.Text = "List Suppliers"
        Me.ToolStripMenuItem36.ToolTipText = "Laporan Daftar Supplier"
        '
        'ToolStripMenuItem37
        '
        Me.ToolStripMenuItem37.Name = "ToolStripMenuItem37"
        Me.ToolStripMenuItem37.Size = New System.Drawing.Size(150, 22)
        Me.ToolStripMenuItem37.Text = "Supplier Detail"
        Me.ToolStripMenuItem37.ToolTipText = "Laporan Supplier secara mendetail"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(237, 6)
        '
        'ToolStripMenuItem38
        '
        Me.ToolStripMenuItem38.Name = "ToolStripMenuItem38"
        Me.ToolStripMenuItem38.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem38.Text = "Stock"
        Me.ToolStripMenuItem38.ToolTipText = "Laporan Persediaan Barang /Stok"
        '
        'ToolStripMenuItem39
        '
        Me.ToolStripMenuItem39.Name = "ToolStripMenuItem39"
        Me.ToolStripMenuItem39.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem39.Text = "Stock Kritis"
        '
        'ToolStripMenuItem40
        '
        Me.ToolStripMenuItem40.Name = "ToolStripMenuItem40"
        Me.ToolStripMenuItem40.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem40.Text = "Stock Konsinyasi"
        '
        'ToolStripMenuItem41
        '
        Me.ToolStripMenuItem41.Name = "ToolStripMenuItem41"
        Me.ToolStripMenuItem41.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem41.Text = "Lembar Perhitungan Stock Fisik"
        '
        'SP
        '
        Me.SP.PortName = "COM7"
        '
        'TimerConnect
        '
        Me.TimerConnect.Interval = 500
        '
        'TimerSender
        '
        Me.TimerSender.Interval = 500
        '
        'TimerConnection
        '
        Me.TimerConnection.Interval = 10000
        '
        'TimerReconnect
        '
        Me.TimerReconnect.Interval = 500
        '
        'bwUpload
        '
        Me.bwUpload.WorkerReportsProgress = True
        Me.bwUpload.WorkerSupportsCancellation = True
        '
        'TimerSync
        '
        Me.TimerSync.Interval = 1000
        '
        'StripSyncMsg
        '
        Me.StripSyncMsg.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.StripSyncMsg.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel33, Me.ToolStripStatusLabel34, Me.lblSyncStatus})
        Me.StripSyncMsg.Location = New System.Drawing.Point(0, 686)
        Me.StripSyncMsg.Name = "StripSyncMsg"
        Me.StripSyncMsg.Size = New System.Drawing.Size(1294, 22)
        Me.StripSyncMsg.TabIndex = 21
        Me.StripSyncMsg.Text = "StatusStrip1"
        Me.StripSyncMsg.Visible = False
        '
        'ToolStripStatusLabel33
        '
        Me.ToolStripStatusLabel33.Name = "ToolStripStatusLabel33"
        Me.ToolStripStatusLabel33.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel34
        '
        Me.ToolStripStatusLabel34.Name = "ToolStripStatusLabel34"
        Me.ToolStripStatusLabel34.Size = New System.Drawing.Size(0, 17)
        '
        'lblSyncStatus
        '
        Me.lblSyncStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblSyncStatus.Name = "lblSyncStatus"
        Me.lblSyncStatus.Size = New System.Drawing.Size(0, 17)
        '
        'bwDownload
        '
        Me.bwDownload.WorkerReportsProgress = True
        Me.bwDownload.WorkerSupportsCancellation = True
        '
        'ContextMenuSync
        '
        Me.ContextMenuSync.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StopSync, Me.RestartSync, Me.Downloader, Me.ReUpload})
        Me.ContextMenuSync.Name = "ContextMenu"
        Me.ContextMenuSync.Size = New System.Drawing.Size(203, 92)
        '
        'StopSync
        '
        Me.StopSync.Name = "StopSync"
        Me.StopSync.Size = New System.Drawing.Size(202, 22)
        Me.StopSync.Text = "Stop Sync"
        '
        'RestartSync
        '
        Me.RestartSync.Name = "RestartSync"
        Me.RestartSync.Size = New System.Drawing.Size(202, 22)
        Me.RestartSync.Text = "Restart Sync / Sync Now"
        '
        'Downloader
        '
        Me.Downloader.Name = "Downloader"
        Me.Downloader.Size = New System.Drawing.Size(202, 22)
        Me.Downloader.Text = "Downloader"
        '
        'ReUpload
        '
        Me.ReUpload.Name = "ReUpload"
        Me.ReUpload.Size = New System.Drawing.Size(202, 22)
        Me.ReUpload.Text = "Upload Ulang Transaksi"
        '
        'bwOnlineCek
        '
        Me.bwOnlineCek.WorkerReportsProgress = True
        Me.bwOnlineCek.WorkerSupportsCancellation = True
        '
        'TimerWait
        '
        Me.TimerWait.Interval = 1000
        '
        'TimerDownload
        '
        Me.TimerDownload.Interval = 5000
        '
        'TimerTelegramCommand
        '
        Me.TimerTelegramCommand.Interval = 1000
        '
        'MDI_Parent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1294, 730)
        Me.Controls.Add(Me.StripSyncMsg)
        Me.Controls.Add(Me.ribbonControl)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "MDI_Parent"
        Me.Text = "BRIROVIA"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ribbonControl.ResumeLayout(False)
        Me.ribbonControl.PerformLayout()
        Me.RibbonPanel4.ResumeLayout(False)
        Me.ribbonPanel1.ResumeLayout(False)
        Me.RibbonPanel6.ResumeLayout(False)
        Me.RibbonPanel7.ResumeLayout(False)
        Me.RibbonTransaksi.ResumeLayout(False)
        Me.RibbonPanel3.ResumeLayout(False)
        Me.RibbonPanel5.ResumeLayout(False)
        Me.StripSyncMsg.ResumeLayout(False)
        Me.StripSyncMsg.PerformLayout()
        Me.ContextMenuSync.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBarang As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuJenis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSupplier As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DaftarAktivaTetapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAnggotaMaster As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPerusahaan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransaksiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransaksiMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPOS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPenjualanFaktur As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPembelian As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuReturJual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReturPembelian As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPiutang As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHutang As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPenggunaanStock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPenyesuaianStock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ByOpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransaksiAkuntansiMnu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKasMasuk As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKasKeluar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMutasi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuJurnalUmum As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuListTransaksi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KoperasiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAnggotaSimpanan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaporanMnu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PenjualanToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PenjualanHeaderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PenjualanDetailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PenjualanSumariesMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PenjualanPerCustomerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PenjualanBerdasarkanBarangToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PenjualanPerUserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PenjualanPerItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PenjualanBerdasarkanJenisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopSalesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PenjualanKonsinyasiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllConsignorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerConsignorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HistoryPembatalanTransaksiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PembelianToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HeaderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerSupplierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PiutangToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PiutangJatuhTempoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HutangToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HutangJatuhTempoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReturPenjualanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReturPembelianToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PenyesuaianToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LRAkibatPerubahanHPPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListCustomersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomerDetailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListSupplierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupplierDetailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StockToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockKritisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockKonsinyasiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LembarPerhitunganStockFisikToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaporanAkuntansiMnu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JurnalUmumToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BukuBesarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaporanKeuanganToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKasHarian As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolMnu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PencarianTransaksiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetupAcountListMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetupSaldoAwal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoJurnalMnu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TutupBukuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BatalTutupBukuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ServerSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccessibilityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatabaseMaintenanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupRestoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AktivasiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SystemInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NormalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MaxzimizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MinimizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CascadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StretchVerticalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StretchHorizontalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArrangeIconsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshBarangToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents lblTimerSyncCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PB As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lblSync As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel11 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblVersion As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel12 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FooterUserID As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FooterUserName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FooterDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents footerTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FooterLT As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FooterLicence As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents footerWeb As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel10 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents xmppStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel13 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents toolMessenger As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel14 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RefreshBarangToolStrip As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FooterCopyRight As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Public WithEvents Hlp As System.Windows.Forms.HelpProvider
    Friend WithEvents Timer_Foot As System.Windows.Forms.Timer
    Friend WithEvents ribbonControl As DevComponents.DotNetBar.RibbonControl
    Friend WithEvents RibbonPanel4 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents BarSalesReport As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents btnDashboard As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLKas As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLDaftarProduk As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLPenjualan As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnOmzetHarian As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnOmzetBulanan As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnrptSO As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnDailySales As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem36 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem42 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSalesProduk As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem14 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem16 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem18 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem17 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem19 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem15 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem3 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem4 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem45 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemSalesmanReport As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem39 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem20 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem21 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem22 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem23 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem41 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem37 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnR_Pending As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLPembelian As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem24 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem25 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem26 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem27 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLPiutang As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem28 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem29 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLDaftarPiutang As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLHutang As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem30 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem31 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLDaftarHutang As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLReturJual As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLReturJual_All As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLReturJualSpecific As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLReturBeli As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLReturBeliAll As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLReturBeliSpecific As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLPenyesuaian As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPenyesuaianAll As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPenyesuaianSpecific As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLTransferStock As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLLRByHPP As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLCustomer As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem32 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem46 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem33 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem5 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLSupplier As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem34 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem35 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem6 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLStock As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnStock As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnStockPeriodic As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnKartuStok As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLStockKonsinyasi As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnL_StockSupplier As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnDeadStock As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLStockKritis As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLPPN As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLPPNMasukan As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLPPNKeluaran As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ribbonPanel1 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents BarMasterData As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents btnBarang As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnJenis As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPromoX As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCustomer As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSupplier As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSalesman As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLokasi As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnUser As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnHakAkses As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPerusahaan As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnAnggotaKoperasi As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnExportImport As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnProyek As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonPanel6 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents BarTools As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents btnBarcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnBarcodeLaser As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnBarcodeXprinter As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSetting As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnAccessibility As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnServerSetting As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnMaintenance As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnProsesStok As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnAktivasi As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnUpdate As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnTAkuntansi As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnTutupBuku As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnBatalTutupBuku As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnAccountList As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSaldoAwal As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnAutoJurnal As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPencarian As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnTOther As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLock As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnIntegritasData As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnMikrotik As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonPanel7 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents BarLaporanKasir As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents btnLKPenjualan As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLKKasHarian As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLKasirHeader As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLKasirHeaderDetail As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnHitungKas As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonTransaksi As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents barTransaksiKoperasi As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents btnSimpananAnggota As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents barTransaksi As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents btnPembelian As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSalesSupplier As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPO As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPecahStock As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnTransfer As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnReturJual As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnReturBeli As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPiutang As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnHutang As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPenggunaan As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPenyesuaian As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents barPenjualan As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents btnPenjualanPOS As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPenjualanFaktur As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSalesOrder As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnJK As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPoint As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnKomisi As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnService As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonPanel3 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents BarTransaksiAkuntansi As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents btnProsesJurnal As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnJum As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnJurnalProyek As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonPanel5 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents BarLaporanAkuntansi As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents btnLAKas As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLAJUM As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLABB As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLAKeuangan As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TabMasterData As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents tabTransaksi As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents tabTransaksiAkuntansi As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents TabLaporan As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents TabLaporanKasir As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents TabLaporanAkuntansi As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents TabTools As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents btnHelp As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnOSK As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnLogout As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPassword As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem29 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem31 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem32 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem33 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem34 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem35 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem36 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem37 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem38 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem39 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem40 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem41 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SP As System.IO.Ports.SerialPort
    Public WithEvents BackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents Background_Stock As System.ComponentModel.BackgroundWorker
    Friend WithEvents TimerConnect As System.Windows.Forms.Timer
    Friend WithEvents TimerSender As System.Windows.Forms.Timer
    Friend WithEvents TimerConnection As System.Windows.Forms.Timer
    Friend WithEvents TimerReconnect As System.Windows.Forms.Timer
    Friend WithEvents TimerIncoming As System.Windows.Forms.Timer
    Friend WithEvents BackgroundMikrotikDelete As System.ComponentModel.BackgroundWorker
    Friend WithEvents TimerTelegramSender As System.Windows.Forms.Timer
    Friend WithEvents bwUpload As System.ComponentModel.BackgroundWorker
    Friend WithEvents TimerSync As System.Windows.Forms.Timer
    Friend WithEvents StripSyncMsg As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel33 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel34 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblSyncStatus As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents bwDownload As System.ComponentModel.BackgroundWorker
    Friend WithEvents ContextMenuSync As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents StopSync As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestartSync As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Downloader As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReUpload As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bwOnlineCek As System.ComponentModel.BackgroundWorker
    Friend WithEvents TimerWait As System.Windows.Forms.Timer
    Friend WithEvents TimerDownload As System.Windows.Forms.Timer
    Friend WithEvents TimerTelegramCommand As System.Windows.Forms.Timer
End Class
