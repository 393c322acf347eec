Partial Class ExportImport
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ExportImport))
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.TabControl = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.btnDatabaseEngine = New DevComponents.DotNetBar.ButtonX()
        Me.ichkSelextAllTransaksi = New System.Windows.Forms.CheckBox()
        Me.ichkSelectAllMaster = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ichkJurnal = New System.Windows.Forms.CheckBox()
        Me.ichkStokOpname = New System.Windows.Forms.CheckBox()
        Me.ichkPenggunaanStok = New System.Windows.Forms.CheckBox()
        Me.ichkHutang = New System.Windows.Forms.CheckBox()
        Me.ichkPiutang = New System.Windows.Forms.CheckBox()
        Me.ichkreturBeli = New System.Windows.Forms.CheckBox()
        Me.ichkReturJual = New System.Windows.Forms.CheckBox()
        Me.ichkKasKeluar = New System.Windows.Forms.CheckBox()
        Me.ichkTransferStok = New System.Windows.Forms.CheckBox()
        Me.ichkPecahStok = New System.Windows.Forms.CheckBox()
        Me.ichkPembelian = New System.Windows.Forms.CheckBox()
        Me.ichkSO = New System.Windows.Forms.CheckBox()
        Me.ichkPenjualan = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ichkAkun = New System.Windows.Forms.CheckBox()
        Me.ichkPerusahaan = New System.Windows.Forms.CheckBox()
        Me.ichkHakAkses = New System.Windows.Forms.CheckBox()
        Me.ichkUser = New System.Windows.Forms.CheckBox()
        Me.ichkLokasi = New System.Windows.Forms.CheckBox()
        Me.ichkSalesman = New System.Windows.Forms.CheckBox()
        Me.ichkCustomer = New System.Windows.Forms.CheckBox()
        Me.ichkSupplier = New System.Windows.Forms.CheckBox()
        Me.ichkPromo = New System.Windows.Forms.CheckBox()
        Me.ichkJenis = New System.Windows.Forms.CheckBox()
        Me.ichkBarang = New System.Windows.Forms.CheckBox()
        Me.btnImport = New DevComponents.DotNetBar.ButtonX()
        Me.tabImport = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.chkSelextAllTransaksi = New System.Windows.Forms.CheckBox()
        Me.chkSelectAllMaster = New System.Windows.Forms.CheckBox()
        Me.grpTransaksi = New System.Windows.Forms.GroupBox()
        Me.chkJurnal = New System.Windows.Forms.CheckBox()
        Me.chkStokOpname = New System.Windows.Forms.CheckBox()
        Me.chkPenggunaanStok = New System.Windows.Forms.CheckBox()
        Me.chkHutang = New System.Windows.Forms.CheckBox()
        Me.chkPiutang = New System.Windows.Forms.CheckBox()
        Me.chkreturBeli = New System.Windows.Forms.CheckBox()
        Me.chkReturJual = New System.Windows.Forms.CheckBox()
        Me.chkKasKeluar = New System.Windows.Forms.CheckBox()
        Me.chkTransferStok = New System.Windows.Forms.CheckBox()
        Me.chkPecahStok = New System.Windows.Forms.CheckBox()
        Me.chkPembelian = New System.Windows.Forms.CheckBox()
        Me.chkSO = New System.Windows.Forms.CheckBox()
        Me.chkPenjualan = New System.Windows.Forms.CheckBox()
        Me.grpMaster = New System.Windows.Forms.GroupBox()
        Me.chkAkun = New System.Windows.Forms.CheckBox()
        Me.chkPerusahaan = New System.Windows.Forms.CheckBox()
        Me.chkHakAkses = New System.Windows.Forms.CheckBox()
        Me.chkUser = New System.Windows.Forms.CheckBox()
        Me.chkLokasi = New System.Windows.Forms.CheckBox()
        Me.chkSalesman = New System.Windows.Forms.CheckBox()
        Me.chkCustomer = New System.Windows.Forms.CheckBox()
        Me.chkSupplier = New System.Windows.Forms.CheckBox()
        Me.chkPromo = New System.Windows.Forms.CheckBox()
        Me.chkJenis = New System.Windows.Forms.CheckBox()
        Me.chkBarang = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnExport = New DevComponents.DotNetBar.ButtonX()
        Me.dtDari = New System.Windows.Forms.DateTimePicker()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.dtSampai = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tabExport = New DevComponents.DotNetBar.SuperTabItem()
        Me.lblProcess = New System.Windows.Forms.Label()
        Me.PB = New System.Windows.Forms.ProgressBar()
        Me.ExportFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.ImportFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.BackgroundImport = New System.ComponentModel.BackgroundWorker()
        Me.ExportFileDialog = New System.Windows.Forms.SaveFileDialog()
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        Me.grpTransaksi.SuspendLayout()
        Me.grpMaster.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        'StyleManager
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        'TabControl
        Me.TabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl.ControlBox.CloseBox.Name = ""
        Me.TabControl.ControlBox.MenuBox.Name = ""
        Me.TabControl.ControlBox.Name = ""
        Me.TabControl.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.TabControl.ControlBox.MenuBox, Me.TabControl.ControlBox.CloseBox})
        Me.TabControl.Controls.Add(Me.SuperTabControlPanel2)
        Me.TabControl.Controls.Add(Me.SuperTabControlPanel3)
        Me.TabControl.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl.Location = New System.Drawing.Point(0, 0)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.ReorderTabsEnabled = True
        Me.TabControl.SelectedTabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl.SelectedTabIndex = 1
        Me.TabControl.Size = New System.Drawing.Size(1043, 437)
        Me.TabControl.TabAlignment = DevComponents.DotNetBar.eTabStripAlignment.Left
        Me.TabControl.TabFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl.TabIndex = 2
        Me.TabControl.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabExport, Me.tabImport})
        Me.TabControl.Text = "SuperTabControl1"
        'SuperTabControlPanel3
        Me.SuperTabControlPanel3.Controls.Add(Me.btnDatabaseEngine)
        Me.SuperTabControlPanel3.Controls.Add(Me.ichkSelextAllTransaksi)
        Me.SuperTabControlPanel3.Controls.Add(Me.ichkSelectAllMaster)
        Me.SuperTabControlPanel3.Controls.Add(Me.GroupBox2)
        Me.SuperTabControlPanel3.Controls.Add(Me.GroupBox3)
        Me.SuperTabControlPanel3.Controls.Add(Me.btnImport)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(84, 0)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(959, 437)
        Me.SuperTabControlPanel3.TabIndex = 0
        Me.SuperTabControlPanel3.TabItem = Me.tabImport
        'btnDatabaseEngine
        Me.btnDatabaseEngine.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDatabaseEngine.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.btnDatabaseEngine.Location = New System.Drawing.Point(732, 401)
        Me.btnDatabaseEngine.Name = "btnDatabaseEngine"
        Me.btnDatabaseEngine.Size = New System.Drawing.Size(215, 25)
        Me.btnDatabaseEngine.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnDatabaseEngine.TabIndex = 245
        Me.btnDatabaseEngine.Text = "Download Database Engine"
        'ichkSelextAllTransaksi
        Me.ichkSelextAllTransaksi.AutoSize = True
        Me.ichkSelextAllTransaksi.BackColor = System.Drawing.Color.Transparent
        Me.ichkSelextAllTransaksi.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkSelextAllTransaksi.Location = New System.Drawing.Point(238, 12)
        Me.ichkSelextAllTransaksi.Name = "ichkSelextAllTransaksi"
        Me.ichkSelextAllTransaksi.Size = New System.Drawing.Size(181, 21)
        Me.ichkSelextAllTransaksi.TabIndex = 244
        Me.ichkSelextAllTransaksi.Text = "Pilih Semua Data Transaksi"
        Me.ichkSelextAllTransaksi.UseVisualStyleBackColor = False
        'ichkSelectAllMaster
        Me.ichkSelectAllMaster.AutoSize = True
        Me.ichkSelectAllMaster.BackColor = System.Drawing.Color.Transparent
        Me.ichkSelectAllMaster.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkSelectAllMaster.Location = New System.Drawing.Point(33, 12)
        Me.ichkSelectAllMaster.Name = "ichkSelectAllMaster"
        Me.ichkSelectAllMaster.Size = New System.Drawing.Size(169, 21)
        Me.ichkSelectAllMaster.TabIndex = 243
        Me.ichkSelectAllMaster.Text = "Pilih Semua Data Master"
        Me.ichkSelectAllMaster.UseVisualStyleBackColor = False
        'GroupBox2
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.ichkJurnal)
        Me.GroupBox2.Controls.Add(Me.ichkStokOpname)
        Me.GroupBox2.Controls.Add(Me.ichkPenggunaanStok)
        Me.GroupBox2.Controls.Add(Me.ichkHutang)
        Me.GroupBox2.Controls.Add(Me.ichkPiutang)
        Me.GroupBox2.Controls.Add(Me.ichkreturBeli)
        Me.GroupBox2.Controls.Add(Me.ichkReturJual)
        Me.GroupBox2.Controls.Add(Me.ichkKasKeluar)
        Me.GroupBox2.Controls.Add(Me.ichkTransferStok)
        Me.GroupBox2.Controls.Add(Me.ichkPecahStok)
        Me.GroupBox2.Controls.Add(Me.ichkPembelian)
        Me.GroupBox2.Controls.Add(Me.ichkSO)
        Me.GroupBox2.Controls.Add(Me.ichkPenjualan)
        Me.GroupBox2.Location = New System.Drawing.Point(221, 47)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 379)
        Me.GroupBox2.TabIndex = 242
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Transaksi"
        'ichkJurnal
        Me.ichkJurnal.AutoSize = True
        Me.ichkJurnal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkJurnal.Location = New System.Drawing.Point(17, 345)
        Me.ichkJurnal.Name = "ichkJurnal"
        Me.ichkJurnal.Size = New System.Drawing.Size(139, 21)
        Me.ichkJurnal.TabIndex = 247
        Me.ichkJurnal.Text = "Transaksi Akuntansi"
        Me.ichkJurnal.UseVisualStyleBackColor = True
        'ichkStokOpname
        Me.ichkStokOpname.AutoSize = True
        Me.ichkStokOpname.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkStokOpname.Location = New System.Drawing.Point(18, 318)
        Me.ichkStokOpname.Name = "ichkStokOpname"
        Me.ichkStokOpname.Size = New System.Drawing.Size(106, 21)
        Me.ichkStokOpname.TabIndex = 246
        Me.ichkStokOpname.Text = "Stok Opname"
        Me.ichkStokOpname.UseVisualStyleBackColor = True
        'ichkPenggunaanStok
        Me.ichkPenggunaanStok.AutoSize = True
        Me.ichkPenggunaanStok.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkPenggunaanStok.Location = New System.Drawing.Point(18, 291)
        Me.ichkPenggunaanStok.Name = "ichkPenggunaanStok"
        Me.ichkPenggunaanStok.Size = New System.Drawing.Size(128, 21)
        Me.ichkPenggunaanStok.TabIndex = 245
        Me.ichkPenggunaanStok.Text = "Penggunaan Stok"
        Me.ichkPenggunaanStok.UseVisualStyleBackColor = True
        'ichkHutang
        Me.ichkHutang.AutoSize = True
        Me.ichkHutang.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkHutang.Location = New System.Drawing.Point(18, 264)
        Me.ichkHutang.Name = "ichkHutang"
        Me.ichkHutang.Size = New System.Drawing.Size(69, 21)
        Me.ichkHutang.TabIndex = 244
        Me.ichkHutang.Text = "Hutang"
        Me.ichkHutang.UseVisualStyleBackColor = True
        'ichkPiutang
        Me.ichkPiutang.AutoSize = True
        Me.ichkPiutang.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkPiutang.Location = New System.Drawing.Point(18, 237)
        Me.ichkPiutang.Name = "ichkPiutang"
        Me.ichkPiutang.Size = New System.Drawing.Size(70, 21)
        Me.ichkPiutang.TabIndex = 243
        Me.ichkPiutang.Text = "Piutang"
        Me.ichkPiutang.UseVisualStyleBackColor = True
        'ichkreturBeli
        Me.ichkreturBeli.AutoSize = True
        Me.ichkreturBeli.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkreturBeli.Location = New System.Drawing.Point(18, 210)
        Me.ichkreturBeli.Name = "ichkreturBeli"
        Me.ichkreturBeli.Size = New System.Drawing.Size(82, 21)
        Me.ichkreturBeli.TabIndex = 242
        Me.ichkreturBeli.Text = "Retur Beli"
        Me.ichkreturBeli.UseVisualStyleBackColor = True
        'ichkReturJual
        Me.ichkReturJual.AutoSize = True
        Me.ichkReturJual.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkReturJual.Location = New System.Drawing.Point(18, 183)
        Me.ichkReturJual.Name = "ichkReturJual"
        Me.ichkReturJual.Size = New System.Drawing.Size(84, 21)
        Me.ichkReturJual.TabIndex = 241
        Me.ichkReturJual.Text = "Retur Jual"
        Me.ichkReturJual.UseVisualStyleBackColor = True
        'ichkKasKeluar
        Me.ichkKasKeluar.AutoSize = True
        Me.ichkKasKeluar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkKasKeluar.Location = New System.Drawing.Point(18, 102)
        Me.ichkKasKeluar.Name = "ichkKasKeluar"
        Me.ichkKasKeluar.Size = New System.Drawing.Size(122, 21)
        Me.ichkKasKeluar.TabIndex = 236
        Me.ichkKasKeluar.Text = "Kas Keluar Kasir"
        Me.ichkKasKeluar.UseVisualStyleBackColor = True
        'ichkTransferStok
        Me.ichkTransferStok.AutoSize = True
        Me.ichkTransferStok.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkTransferStok.Location = New System.Drawing.Point(18, 156)
        Me.ichkTransferStok.Name = "ichkTransferStok"
        Me.ichkTransferStok.Size = New System.Drawing.Size(103, 21)
        Me.ichkTransferStok.TabIndex = 240
        Me.ichkTransferStok.Text = "Transfer Stok"
        Me.ichkTransferStok.UseVisualStyleBackColor = True
        'ichkPecahStok
        Me.ichkPecahStok.AutoSize = True
        Me.ichkPecahStok.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkPecahStok.Location = New System.Drawing.Point(18, 129)
        Me.ichkPecahStok.Name = "ichkPecahStok"
        Me.ichkPecahStok.Size = New System.Drawing.Size(90, 21)
        Me.ichkPecahStok.TabIndex = 239
        Me.ichkPecahStok.Text = "Pecah Stok"
        Me.ichkPecahStok.UseVisualStyleBackColor = True
        'ichkPembelian
        Me.ichkPembelian.AutoSize = True
        Me.ichkPembelian.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkPembelian.Location = New System.Drawing.Point(18, 75)
        Me.ichkPembelian.Name = "ichkPembelian"
        Me.ichkPembelian.Size = New System.Drawing.Size(87, 21)
        Me.ichkPembelian.TabIndex = 238
        Me.ichkPembelian.Text = "Pembelian"
        Me.ichkPembelian.UseVisualStyleBackColor = True
        'ichkSO
        Me.ichkSO.AutoSize = True
        Me.ichkSO.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkSO.Location = New System.Drawing.Point(18, 48)
        Me.ichkSO.Name = "ichkSO"
        Me.ichkSO.Size = New System.Drawing.Size(121, 21)
        Me.ichkSO.TabIndex = 235
        Me.ichkSO.Text = "Order Penjualan"
        Me.ichkSO.UseVisualStyleBackColor = True
        'ichkPenjualan
        Me.ichkPenjualan.AutoSize = True
        Me.ichkPenjualan.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkPenjualan.Location = New System.Drawing.Point(18, 21)
        Me.ichkPenjualan.Name = "ichkPenjualan"
        Me.ichkPenjualan.Size = New System.Drawing.Size(82, 21)
        Me.ichkPenjualan.TabIndex = 234
        Me.ichkPenjualan.Text = "Penjualan"
        Me.ichkPenjualan.UseVisualStyleBackColor = True
        'GroupBox3
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.ichkAkun)
        Me.GroupBox3.Controls.Add(Me.ichkPerusahaan)
        Me.GroupBox3.Controls.Add(Me.ichkHakAkses)
        Me.GroupBox3.Controls.Add(Me.ichkUser)
        Me.GroupBox3.Controls.Add(Me.ichkLokasi)
        Me.GroupBox3.Controls.Add(Me.ichkSalesman)
        Me.GroupBox3.Controls.Add(Me.ichkCustomer)
        Me.GroupBox3.Controls.Add(Me.ichkSupplier)
        Me.GroupBox3.Controls.Add(Me.ichkPromo)
        Me.GroupBox3.Controls.Add(Me.ichkJenis)
        Me.GroupBox3.Controls.Add(Me.ichkBarang)
        Me.GroupBox3.Location = New System.Drawing.Point(15, 47)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 326)
        Me.GroupBox3.TabIndex = 241
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Master Data"
        'ichkAkun
        Me.ichkAkun.AutoSize = True
        Me.ichkAkun.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkAkun.Location = New System.Drawing.Point(18, 291)
        Me.ichkAkun.Name = "ichkAkun"
        Me.ichkAkun.Size = New System.Drawing.Size(140, 21)
        Me.ichkAkun.TabIndex = 248
        Me.ichkAkun.Text = "Perkiraan Akuntansi"
        Me.ichkAkun.UseVisualStyleBackColor = True
        'ichkPerusahaan
        Me.ichkPerusahaan.AutoSize = True
        Me.ichkPerusahaan.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkPerusahaan.Location = New System.Drawing.Point(18, 264)
        Me.ichkPerusahaan.Name = "ichkPerusahaan"
        Me.ichkPerusahaan.Size = New System.Drawing.Size(125, 21)
        Me.ichkPerusahaan.TabIndex = 243
        Me.ichkPerusahaan.Text = "Data Perusahaan"
        Me.ichkPerusahaan.UseVisualStyleBackColor = True
        'ichkHakAkses
        Me.ichkHakAkses.AutoSize = True
        Me.ichkHakAkses.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkHakAkses.Location = New System.Drawing.Point(18, 237)
        Me.ichkHakAkses.Name = "ichkHakAkses"
        Me.ichkHakAkses.Size = New System.Drawing.Size(86, 21)
        Me.ichkHakAkses.TabIndex = 242
        Me.ichkHakAkses.Text = "Hak Akses"
        Me.ichkHakAkses.UseVisualStyleBackColor = True
        'ichkUser
        Me.ichkUser.AutoSize = True
        Me.ichkUser.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkUser.Location = New System.Drawing.Point(18, 210)
        Me.ichkUser.Name = "ichkUser"
        Me.ichkUser.Size = New System.Drawing.Size(60, 21)
        Me.ichkUser.TabIndex = 241
        Me.ichkUser.Text = "Users"
        Me.ichkUser.UseVisualStyleBackColor = True
        'ichkLokasi
        Me.ichkLokasi.AutoSize = True
        Me.ichkLokasi.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkLokasi.Location = New System.Drawing.Point(18, 183)
        Me.ichkLokasi.Name = "ichkLokasi"
        Me.ichkLokasi.Size = New System.Drawing.Size(114, 21)
        Me.ichkLokasi.TabIndex = 240
        Me.ichkLokasi.Text = "Lokasi/Gudang"
        Me.ichkLokasi.UseVisualStyleBackColor = True
        'ichkSalesman
        Me.ichkSalesman.AutoSize = True
        Me.ichkSalesman.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkSalesman.Location = New System.Drawing.Point(18, 156)
        Me.ichkSalesman.Name = "ichkSalesman"
        Me.ichkSalesman.Size = New System.Drawing.Size(82, 21)
        Me.ichkSalesman.TabIndex = 239
        Me.ichkSalesman.Text = "Salesman"
        Me.ichkSalesman.UseVisualStyleBackColor = True
        'ichkCustomer
        Me.ichkCustomer.AutoSize = True
        Me.ichkCustomer.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkCustomer.Location = New System.Drawing.Point(18, 102)
        Me.ichkCustomer.Name = "ichkCustomer"
        Me.ichkCustomer.Size = New System.Drawing.Size(83, 21)
        Me.ichkCustomer.TabIndex = 238
        Me.ichkCustomer.Text = "Customer"
        Me.ichkCustomer.UseVisualStyleBackColor = True
        'ichkSupplier
        Me.ichkSupplier.AutoSize = True
        Me.ichkSupplier.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkSupplier.Location = New System.Drawing.Point(18, 129)
        Me.ichkSupplier.Name = "ichkSupplier"
        Me.ichkSupplier.Size = New System.Drawing.Size(75, 21)
        Me.ichkSupplier.TabIndex = 237
        Me.ichkSupplier.Text = "Supplier"
        Me.ichkSupplier.UseVisualStyleBackColor = True
        'ichkPromo
        Me.ichkPromo.AutoSize = True
        Me.ichkPromo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkPromo.Location = New System.Drawing.Point(18, 75)
        Me.ichkPromo.Name = "ichkPromo"
        Me.ichkPromo.Size = New System.Drawing.Size(153, 21)
        Me.ichkPromo.TabIndex = 236
        Me.ichkPromo.Text = "Promo Beli X Dapat X"
        Me.ichkPromo.UseVisualStyleBackColor = True
        'ichkJenis
        Me.ichkJenis.AutoSize = True
        Me.ichkJenis.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkJenis.Location = New System.Drawing.Point(18, 48)
        Me.ichkJenis.Name = "ichkJenis"
        Me.ichkJenis.Size = New System.Drawing.Size(55, 21)
        Me.ichkJenis.TabIndex = 235
        Me.ichkJenis.Text = "Jenis"
        Me.ichkJenis.UseVisualStyleBackColor = True
        'ichkBarang
        Me.ichkBarang.AutoSize = True
        Me.ichkBarang.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ichkBarang.Location = New System.Drawing.Point(18, 21)
        Me.ichkBarang.Name = "ichkBarang"
        Me.ichkBarang.Size = New System.Drawing.Size(68, 21)
        Me.ichkBarang.TabIndex = 234
        Me.ichkBarang.Text = "Barang"
        Me.ichkBarang.UseVisualStyleBackColor = True
        'btnImport
        Me.btnImport.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnImport.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.btnImport.Location = New System.Drawing.Point(803, 12)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(144, 25)
        Me.btnImport.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnImport.TabIndex = 230
        Me.btnImport.Text = "Import"
        'tabImport
        Me.tabImport.AttachedControl = Me.SuperTabControlPanel3
        Me.tabImport.GlobalItem = False
        Me.tabImport.Name = "tabImport"
        Me.tabImport.Text = "Import Data"
        'SuperTabControlPanel2
        Me.SuperTabControlPanel2.Controls.Add(Me.chkSelextAllTransaksi)
        Me.SuperTabControlPanel2.Controls.Add(Me.chkSelectAllMaster)
        Me.SuperTabControlPanel2.Controls.Add(Me.grpTransaksi)
        Me.SuperTabControlPanel2.Controls.Add(Me.grpMaster)
        Me.SuperTabControlPanel2.Controls.Add(Me.GroupBox1)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(82, 0)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(961, 437)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.tabExport
        'chkSelextAllTransaksi
        Me.chkSelextAllTransaksi.AutoSize = True
        Me.chkSelextAllTransaksi.BackColor = System.Drawing.Color.Transparent
        Me.chkSelextAllTransaksi.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelextAllTransaksi.Location = New System.Drawing.Point(236, 3)
        Me.chkSelextAllTransaksi.Name = "chkSelextAllTransaksi"
        Me.chkSelextAllTransaksi.Size = New System.Drawing.Size(181, 21)
        Me.chkSelextAllTransaksi.TabIndex = 236
        Me.chkSelextAllTransaksi.Text = "Pilih Semua Data Transaksi"
        Me.chkSelextAllTransaksi.UseVisualStyleBackColor = False
        'chkSelectAllMaster
        Me.chkSelectAllMaster.AutoSize = True
        Me.chkSelectAllMaster.BackColor = System.Drawing.Color.Transparent
        Me.chkSelectAllMaster.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelectAllMaster.Location = New System.Drawing.Point(31, 3)
        Me.chkSelectAllMaster.Name = "chkSelectAllMaster"
        Me.chkSelectAllMaster.Size = New System.Drawing.Size(169, 21)
        Me.chkSelectAllMaster.TabIndex = 235
        Me.chkSelectAllMaster.Text = "Pilih Semua Data Master"
        Me.chkSelectAllMaster.UseVisualStyleBackColor = False
        'grpTransaksi
        Me.grpTransaksi.BackColor = System.Drawing.Color.Transparent
        Me.grpTransaksi.Controls.Add(Me.chkJurnal)
        Me.grpTransaksi.Controls.Add(Me.chkStokOpname)
        Me.grpTransaksi.Controls.Add(Me.chkPenggunaanStok)
        Me.grpTransaksi.Controls.Add(Me.chkHutang)
        Me.grpTransaksi.Controls.Add(Me.chkPiutang)
        Me.grpTransaksi.Controls.Add(Me.chkreturBeli)
        Me.grpTransaksi.Controls.Add(Me.chkReturJual)
        Me.grpTransaksi.Controls.Add(Me.chkKasKeluar)
        Me.grpTransaksi.Controls.Add(Me.chkTransferStok)
        Me.grpTransaksi.Controls.Add(Me.chkPecahStok)
        Me.grpTransaksi.Controls.Add(Me.chkPembelian)
        Me.grpTransaksi.Controls.Add(Me.chkSO)
        Me.grpTransaksi.Controls.Add(Me.chkPenjualan)
        Me.grpTransaksi.Location = New System.Drawing.Point(219, 38)
        Me.grpTransaksi.Name = "grpTransaksi"
        Me.grpTransaksi.Size = New System.Drawing.Size(200, 379)
        Me.grpTransaksi.TabIndex = 234
        Me.grpTransaksi.TabStop = False
        Me.grpTransaksi.Text = "Transaksi"
        'chkJurnal
        Me.chkJurnal.AutoSize = True
        Me.chkJurnal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkJurnal.Location = New System.Drawing.Point(17, 345)
        Me.chkJurnal.Name = "chkJurnal"
        Me.chkJurnal.Size = New System.Drawing.Size(139, 21)
        Me.chkJurnal.TabIndex = 247
        Me.chkJurnal.Text = "Transaksi Akuntansi"
        Me.chkJurnal.UseVisualStyleBackColor = True
        'chkStokOpname
        Me.chkStokOpname.AutoSize = True
        Me.chkStokOpname.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStokOpname.Location = New System.Drawing.Point(18, 318)
        Me.chkStokOpname.Name = "chkStokOpname"
        Me.chkStokOpname.Size = New System.Drawing.Size(106, 21)
        Me.chkStokOpname.TabIndex = 246
        Me.chkStokOpname.Text = "Stok Opname"
        Me.chkStokOpname.UseVisualStyleBackColor = True
        'chkPenggunaanStok
        Me.chkPenggunaanStok.AutoSize = True
        Me.chkPenggunaanStok.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPenggunaanStok.Location = New System.Drawing.Point(18, 291)
        Me.chkPenggunaanStok.Name = "chkPenggunaanStok"
        Me.chkPenggunaanStok.Size = New System.Drawing.Size(128, 21)
        Me.chkPenggunaanStok.TabIndex = 245
        Me.chkPenggunaanStok.Text = "Penggunaan Stok"
        Me.chkPenggunaanStok.UseVisualStyleBackColor = True
        'chkHutang
        Me.chkHutang.AutoSize = True
        Me.chkHutang.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHutang.Location = New System.Drawing.Point(18, 264)
        Me.chkHutang.Name = "chkHutang"
        Me.chkHutang.Size = New System.Drawing.Size(69, 21)
        Me.chkHutang.TabIndex = 244
        Me.chkHutang.Text = "Hutang"
        Me.chkHutang.UseVisualStyleBackColor = True
        'chkPiutang
        Me.chkPiutang.AutoSize = True
        Me.chkPiutang.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPiutang.Location = New System.Drawing.Point(18, 237)
        Me.chkPiutang.Name = "chkPiutang"
        Me.chkPiutang.Size = New System.Drawing.Size(70, 21)
        Me.chkPiutang.TabIndex = 243
        Me.chkPiutang.Text = "Piutang"
        Me.chkPiutang.UseVisualStyleBackColor = True
        'chkreturBeli
        Me.chkreturBeli.AutoSize = True
        Me.chkreturBeli.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkreturBeli.Location = New System.Drawing.Point(18, 210)
        Me.chkreturBeli.Name = "chkreturBeli"
        Me.chkreturBeli.Size = New System.Drawing.Size(82, 21)
        Me.chkreturBeli.TabIndex = 242
        Me.chkreturBeli.Text = "Retur Beli"
        Me.chkreturBeli.UseVisualStyleBackColor = True
        'chkReturJual
        Me.chkReturJual.AutoSize = True
        Me.chkReturJual.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReturJual.Location = New System.Drawing.Point(18, 183)
        Me.chkReturJual.Name = "chkReturJual"
        Me.chkReturJual.Size = New System.Drawing.Size(84, 21)
        Me.chkReturJual.TabIndex = 241
        Me.chkReturJual.Text = "Retur Jual"
        Me.chkReturJual.UseVisualStyleBackColor = True
        'chkKasKeluar
        Me.chkKasKeluar.AutoSize = True
        Me.chkKasKeluar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkKasKeluar.Location = New System.Drawing.Point(18, 102)
        Me.chkKasKeluar.Name = "chkKasKeluar"
        Me.chkKasKeluar.Size = New System.Drawing.Size(122, 21)
        Me.chkKasKeluar.TabIndex = 236
        Me.chkKasKeluar.Text = "Kas Keluar Kasir"
        Me.chkKasKeluar.UseVisualStyleBackColor = True
        'chkTransferStok
        Me.chkTransferStok.AutoSize = True
        Me.chkTransferStok.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTransferStok.Location = New System.Drawing.Point(18, 156)
        Me.chkTransferStok.Name = "chkTransferStok"
        Me.chkTransferStok.Size = New System.Drawing.Size(103, 21)
        Me.chkTransferStok.TabIndex = 240
        Me.chkTransferStok.Text = "Transfer Stok"
        Me.chkTransferStok.UseVisualStyleBackColor = True
        'chkPecahStok
        Me.chkPecahStok.AutoSize = True
        Me.chkPecahStok.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPecahStok.Location = New System.Drawing.Point(18, 129)
        Me.chkPecahStok.Name = "chkPecahStok"
        Me.chkPecahStok.Size = New System.Drawing.Size(90, 21)
        Me.chkPecahStok.TabIndex = 239
        Me.chkPecahStok.Text = "Pecah Stok"
        Me.chkPecahStok.UseVisualStyleBackColor = True
        'chkPembelian
        Me.chkPembelian.AutoSize = True
        Me.chkPembelian.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPembelian.Location = New System.Drawing.Point(18, 75)
        Me.chkPembelian.Name = "chkPembelian"
        Me.chkPembelian.Size = New System.Drawing.Size(87, 21)
        Me.chkPembelian.TabIndex = 238
        Me.chkPembelian.Text = "Pembelian"
        Me.chkPembelian.UseVisualStyleBackColor = True
        'chkSO
        Me.chkSO.AutoSize = True
        Me.chkSO.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSO.Location = New System.Drawing.Point(18, 48)
        Me.chkSO.Name = "chkSO"
        Me.chkSO.Size = New System.Drawing.Size(121, 21)
        Me.chkSO.TabIndex = 235
        Me.chkSO.Text = "Order Penjualan"
        Me.chkSO.UseVisualStyleBackColor = True
        'chkPenjualan
        Me.chkPenjualan.AutoSize = True
        Me.chkPenjualan.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPenjualan.Location = New System.Drawing.Point(18, 21)
        Me.chkPenjualan.Name = "chkPenjualan"
        Me.chkPenjualan.Size = New System.Drawing.Size(82, 21)
        Me.chkPenjualan.TabIndex = 234
        Me.chkPenjualan.Text = "Penjualan"
        Me.chkPenjualan.UseVisualStyleBackColor = True
        'grpMaster
        Me.grpMaster.BackColor = System.Drawing.Color.Transparent
        Me.grpMaster.Controls.Add(Me.chkAkun)
        Me.grpMaster.Controls.Add(Me.chkPerusahaan)
        Me.grpMaster.Controls.Add(Me.chkHakAkses)
        Me.grpMaster.Controls.Add(Me.chkUser)
        Me.grpMaster.Controls.Add(Me.chkLokasi)
        Me.grpMaster.Controls.Add(Me.chkSalesman)
        Me.grpMaster.Controls.Add(Me.chkCustomer)
        Me.grpMaster.Controls.Add(Me.chkSupplier)
        Me.grpMaster.Controls.Add(Me.chkPromo)
        Me.grpMaster.Controls.Add(Me.chkJenis)
        Me.grpMaster.Controls.Add(Me.chkBarang)
        Me.grpMaster.Location = New System.Drawing.Point(13, 38)
        Me.grpMaster.Name = "grpMaster"
        Me.grpMaster.Size = New System.Drawing.Size(200, 326)
        Me.grpMaster.TabIndex = 3
        Me.grpMaster.TabStop = False
        Me.grpMaster.Text = "Master Data"
        'chkAkun
        Me.chkAkun.AutoSize = True
        Me.chkAkun.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAkun.Location = New System.Drawing.Point(18, 291)
        Me.chkAkun.Name = "chkAkun"
        Me.chkAkun.Size = New System.Drawing.Size(140, 21)
        Me.chkAkun.TabIndex = 248
        Me.chkAkun.Text = "Perkiraan Akuntansi"
        Me.chkAkun.UseVisualStyleBackColor = True
        'chkPerusahaan
        Me.chkPerusahaan.AutoSize = True
        Me.chkPerusahaan.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPerusahaan.Location = New System.Drawing.Point(18, 264)
        Me.chkPerusahaan.Name = "chkPerusahaan"
        Me.chkPerusahaan.Size = New System.Drawing.Size(125, 21)
        Me.chkPerusahaan.TabIndex = 243
        Me.chkPerusahaan.Text = "Data Perusahaan"
        Me.chkPerusahaan.UseVisualStyleBackColor = True
        'chkHakAkses
        Me.chkHakAkses.AutoSize = True
        Me.chkHakAkses.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHakAkses.Location = New System.Drawing.Point(18, 237)
        Me.chkHakAkses.Name = "chkHakAkses"
        Me.chkHakAkses.Size = New System.Drawing.Size(86, 21)
        Me.chkHakAkses.TabIndex = 242
        Me.chkHakAkses.Text = "Hak Akses"
        Me.chkHakAkses.UseVisualStyleBackColor = True
        'chkUser
        Me.chkUser.AutoSize = True
        Me.chkUser.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUser.Location = New System.Drawing.Point(18, 210)
        Me.chkUser.Name = "chkUser"
        Me.chkUser.Size = New System.Drawing.Size(60, 21)
        Me.chkUser.TabIndex = 241
        Me.chkUser.Text = "Users"
        Me.chkUser.UseVisualStyleBackColor = True
        'chkLokasi
        Me.chkLokasi.AutoSize = True
        Me.chkLokasi.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLokasi.Location = New System.Drawing.Point(18, 183)
        Me.chkLokasi.Name = "chkLokasi"
        Me.chkLokasi.Size = New System.Drawing.Size(114, 21)
        Me.chkLokasi.TabIndex = 240
        Me.chkLokasi.Text = "Lokasi/Gudang"
        Me.chkLokasi.UseVisualStyleBackColor = True
        'chkSalesman
        Me.chkSalesman.AutoSize = True
        Me.chkSalesman.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSalesman.Location = New System.Drawing.Point(18, 156)
        Me.chkSalesman.Name = "chkSalesman"
        Me.chkSalesman.Size = New System.Drawing.Size(82, 21)
        Me.chkSalesman.TabIndex = 239
        Me.chkSalesman.Text = "Salesman"
        Me.chkSalesman.UseVisualStyleBackColor = True
        'chkCustomer
        Me.chkCustomer.AutoSize = True
        Me.chkCustomer.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCustomer.Location = New System.Drawing.Point(18, 102)
        Me.chkCustomer.Name = "chkCustomer"
        Me.chkCustomer.Size = New System.Drawing.Size(83, 21)
        Me.chkCustomer.TabIndex = 238
        Me.chkCustomer.Text = "Customer"
        Me.chkCustomer.UseVisualStyleBackColor = True
        'chkSupplier
        Me.chkSupplier.AutoSize = True
        Me.chkSupplier.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSupplier.Location = New System.Drawing.Point(18, 129)
        Me.chkSupplier.Name = "chkSupplier"
        Me.chkSupplier.Size = New System.Drawing.Size(75, 21)
        Me.chkSupplier.TabIndex = 237
        Me.chkSupplier.Text = "Supplier"
        Me.chkSupplier.UseVisualStyleBackColor = True
        'chkPromo
        Me.chkPromo.AutoSize = True
        Me.chkPromo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPromo.Location = New System.Drawing.Point(18, 75)
        Me.chkPromo.Name = "chkPromo"
        Me.chkPromo.Size = New System.Drawing.Size(153, 21)
        Me.chkPromo.TabIndex = 236
        Me.chkPromo.Text = "Promo Beli X Dapat X"
        Me.chkPromo.UseVisualStyleBackColor = True
        'chkJenis
        Me.chkJenis.AutoSize = True
        Me.chkJenis.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkJenis.Location = New System.Drawing.Point(18, 48)
        Me.chkJenis.Name = "chkJenis"
        Me.chkJenis.Size = New System.Drawing.Size(55, 21)
        Me.chkJenis.TabIndex = 235
        Me.chkJenis.Text = "Jenis"
        Me.chkJenis.UseVisualStyleBackColor = True
        'chkBarang
        Me.chkBarang.AutoSize = True
        Me.chkBarang.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBarang.Location = New System.Drawing.Point(18, 21)
        Me.chkBarang.Name = "chkBarang"
        Me.chkBarang.Size = New System.Drawing.Size(68, 21)
        Me.chkBarang.TabIndex = 234
        Me.chkBarang.Text = "Barang"
        Me.chkBarang.UseVisualStyleBackColor = True
        'GroupBox1
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.btnExport)
        Me.GroupBox1.Controls.Add(Me.dtDari)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.dtSampai)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Location = New System.Drawing.Point(432, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(515, 56)
        Me.GroupBox1.TabIndex = 233
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Periode"
        'btnExport
        Me.btnExport.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExport.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.btnExport.Location = New System.Drawing.Point(365, 19)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(144, 25)
        Me.btnExport.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnExport.TabIndex = 230
        Me.btnExport.Text = "Export"
        'dtDari
        Me.dtDari.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDari.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDari.Location = New System.Drawing.Point(65, 19)
        Me.dtDari.Name = "dtDari"
        Me.dtDari.Size = New System.Drawing.Size(113, 25)
        Me.dtDari.TabIndex = 229
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 25)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 17)
        Me.Label18.TabIndex = 228
        Me.Label18.Text = "Dari"
        'dtSampai
        Me.dtSampai.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtSampai.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtSampai.Location = New System.Drawing.Point(246, 19)
        Me.dtSampai.Name = "dtSampai"
        Me.dtSampai.Size = New System.Drawing.Size(113, 25)
        Me.dtSampai.TabIndex = 151
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(189, 25)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(51, 17)
        Me.Label19.TabIndex = 147
        Me.Label19.Text = "Sampai"
        'tabExport
        Me.tabExport.AttachedControl = Me.SuperTabControlPanel2
        Me.tabExport.GlobalItem = False
        Me.tabExport.Name = "tabExport"
        Me.tabExport.Text = "Export Data"
        'lblProcess
        Me.lblProcess.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblProcess.AutoSize = True
        Me.lblProcess.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProcess.Location = New System.Drawing.Point(81, 440)
        Me.lblProcess.Name = "lblProcess"
        Me.lblProcess.Size = New System.Drawing.Size(71, 17)
        Me.lblProcess.TabIndex = 241
        Me.lblProcess.Text = "Processing"
        'PB
        Me.PB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PB.Location = New System.Drawing.Point(84, 460)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(959, 23)
        Me.PB.TabIndex = 240
        'ImportFileDialog
        Me.ImportFileDialog.Filter = "Microsoft Excel(*.xls)|*.xls| (*.xlsx)|*.xlsx"
        'BackgroundImport
        Me.BackgroundImport.WorkerReportsProgress = True
        'ExportFileDialog
        Me.ExportFileDialog.Filter = "Microsoft Excel(*.xls)|*.xls| (*.xlsx)|*.xlsx"
        'ExportImport
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1043, 495)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.PB)
        Me.Controls.Add(Me.lblProcess)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ExportImport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SETTING"
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        Me.SuperTabControlPanel3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.SuperTabControlPanel2.ResumeLayout(False)
        Me.SuperTabControlPanel2.PerformLayout()
        Me.grpTransaksi.ResumeLayout(False)
        Me.grpTransaksi.PerformLayout()
        Me.grpMaster.ResumeLayout(False)
        Me.grpMaster.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
