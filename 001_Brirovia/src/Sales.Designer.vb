Partial Class Sales
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sales))
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtGrandTotal = New System.Windows.Forms.TextBox()
        Me.txtSatuanGrosir = New System.Windows.Forms.TextBox()
        Me.txtHPP = New System.Windows.Forms.TextBox()
        Me.lblUserName = New System.Windows.Forms.Label()
        Me.lblUserID = New System.Windows.Forms.Label()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BayarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimpanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BatalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UbahQtyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TutupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTukarPoint = New System.Windows.Forms.ToolStripMenuItem()
        Me.PendingTransaksiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CariPendingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoToGridToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CariMemberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoQtyOffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReprintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CariBarangToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenDrawerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PulsaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListrikToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OngkosKerjaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanduanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.txtKodeDokter = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblSalesman = New System.Windows.Forms.Label()
        Me.txtSisa = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtBayar = New System.Windows.Forms.TextBox()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTotalDisc = New System.Windows.Forms.TextBox()
        Me.GrpMember = New System.Windows.Forms.GroupBox()
        Me.btnPoint = New System.Windows.Forms.Button()
        Me.txtPoint = New System.Windows.Forms.TextBox()
        Me.txtNama_C = New System.Windows.Forms.TextBox()
        Me.txtKode_C = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.txtNoFak = New System.Windows.Forms.TextBox()
        Me.cboSalesman = New System.Windows.Forms.ComboBox()
        Me.grpInfo = New System.Windows.Forms.GroupBox()
        Me.txtTotalBrg = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtTotalJasa = New System.Windows.Forms.TextBox()
        Me.txtTotalHPP = New System.Windows.Forms.TextBox()
        Me.cboHarga = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtAlamat = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnPending = New System.Windows.Forms.Button()
        Me.txtNamaBarang = New System.Windows.Forms.ComboBox()
        Me.txtKodeBarang = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDisc2 = New System.Windows.Forms.TextBox()
        Me.chkQty = New System.Windows.Forms.CheckBox()
        Me.chkDisc = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtSatuanStandard = New System.Windows.Forms.TextBox()
        Me.rdoPercent = New System.Windows.Forms.RadioButton()
        Me.rdoRP = New System.Windows.Forms.RadioButton()
        Me.txtDisc = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtHarga = New System.Windows.Forms.TextBox()
        Me.txtQty = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.txtJurnal_ID = New System.Windows.Forms.TextBox()
        Me.lblNaper = New System.Windows.Forms.Label()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.DGX = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.lblSubtotal = New System.Windows.Forms.Label()
        Me.SP = New System.IO.Ports.SerialPort(Me.components)
        Me.SmallStatusStrip = New System.Windows.Forms.StatusStrip()
        Me.StripAutoQty = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StripBatal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StripChangeQty = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StripMember = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StripBarang = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stripOpen = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StripSalesList = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StripCariPending = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StripPending = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StripCash = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StripClose = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StripLain = New System.Windows.Forms.ToolStripDropDownButton()
        Me.StripRetur = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripPiutang = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripKasKeluar = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripSalesAndStock = New System.Windows.Forms.ToolStripMenuItem()
        Me.stripHitungKas = New System.Windows.Forms.ToolStripMenuItem()
        Me.stripLKPenjualan = New System.Windows.Forms.ToolStripMenuItem()
        Me.stripHutang = New System.Windows.Forms.ToolStripMenuItem()
        Me.stripSalesman = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupHead = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cboLocation = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.grpMoPul = New System.Windows.Forms.GroupBox()
        Me.chkAutoShow = New System.Windows.Forms.CheckBox()
        Me.lblExp = New System.Windows.Forms.Label()
        Me.btnFinance = New System.Windows.Forms.Button()
        Me.btnInternetTV = New System.Windows.Forms.Button()
        Me.btnPDAM = New System.Windows.Forms.Button()
        Me.btnPBB = New System.Windows.Forms.Button()
        Me.btnPascaBayar = New System.Windows.Forms.Button()
        Me.btnPrabayar = New System.Windows.Forms.Button()
        Me.btnNewReff_ID_Postpaid = New System.Windows.Forms.Button()
        Me.btnNewReff_ID = New System.Windows.Forms.Button()
        Me.btnReload = New System.Windows.Forms.Button()
        Me.btnDeposit = New System.Windows.Forms.Button()
        Me.cboTipe = New System.Windows.Forms.ComboBox()
        Me.btnCheckBalance = New System.Windows.Forms.Button()
        Me.btnPay = New System.Windows.Forms.Button()
        Me.btnPriceList = New System.Windows.Forms.Button()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.btnTopup = New System.Windows.Forms.Button()
        Me.lblKodePulsa = New System.Windows.Forms.Label()
        Me.btnCek = New System.Windows.Forms.Button()
        Me.txtNumber = New System.Windows.Forms.TextBox()
        Me.txtKodePulsa = New System.Windows.Forms.TextBox()
        Me.txtReff_ID = New System.Windows.Forms.TextBox()
        Me.txtReff_ID_Postpaid = New System.Windows.Forms.TextBox()
        Me.RTBResponse = New System.Windows.Forms.RichTextBox()
        Me.TimerIncoming = New System.Windows.Forms.Timer(Me.components)
        Me.TimerConnection = New System.Windows.Forms.Timer(Me.components)
        Me.grpSales = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.grpDokter = New System.Windows.Forms.GroupBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.btnFindDokter = New System.Windows.Forms.Button()
        Me.txtNamaDokter = New System.Windows.Forms.TextBox()
        Me.cboSatuan = New System.Windows.Forms.ComboBox()
        Me.DGX_Customer = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnCariBarang = New System.Windows.Forms.Button()
        Me.txtAlamatDokter = New System.Windows.Forms.TextBox()
        Me.TimerConnect = New System.Windows.Forms.Timer(Me.components)
        Me.TimerDisconnect = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuListrik = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuReprint = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblPersen = New System.Windows.Forms.Label()
        Me.TimerCekStatus = New System.Windows.Forms.Timer(Me.components)
        Me.BW_Expired = New System.ComponentModel.BackgroundWorker()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip.SuspendLayout()
        Me.GroupBox.SuspendLayout()
        Me.GrpMember.SuspendLayout()
        Me.grpInfo.SuspendLayout()
        CType(Me.DGX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SmallStatusStrip.SuspendLayout()
        Me.GroupHead.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMoPul.SuspendLayout()
        Me.grpSales.SuspendLayout()
        Me.grpDokter.SuspendLayout()
        CType(Me.DGX_Customer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuListrik.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtGrandTotal
        '
        Me.txtGrandTotal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGrandTotal.BackColor = System.Drawing.Color.Black
        Me.txtGrandTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGrandTotal.Font = New System.Drawing.Font("Century Gothic", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrandTotal.ForeColor = System.Drawing.Color.White
        Me.txtGrandTotal.Location = New System.Drawing.Point(572, 12)
        Me.txtGrandTotal.Name = "txtGrandTotal"
        Me.txtGrandTotal.Size = New System.Drawing.Size(527, 59)
        Me.txtGrandTotal.TabIndex = 11
        Me.txtGrandTotal.TabStop = False
        Me.txtGrandTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSatuanGrosir
        '
        Me.txtSatuanGrosir.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSatuanGrosir.Location = New System.Drawing.Point(750, 541)
        Me.txtSatuanGrosir.Name = "txtSatuanGrosir"
        Me.txtSatuanGrosir.Size = New System.Drawing.Size(51, 24)
        Me.txtSatuanGrosir.TabIndex = 15
        Me.txtSatuanGrosir.Text = "Grosir"
        Me.txtSatuanGrosir.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHPP
        '
        Me.txtHPP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHPP.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtHPP.Font = New System.Drawing.Font("Segoe UI", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPP.ForeColor = System.Drawing.Color.DimGray
        Me.txtHPP.Location = New System.Drawing.Point(818, 126)
        Me.txtHPP.Name = "txtHPP"
        Me.txtHPP.ReadOnly = True
        Me.txtHPP.Size = New System.Drawing.Size(118, 29)
        Me.txtHPP.TabIndex = 18
        Me.txtHPP.Tag = ""
        Me.txtHPP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblUserName
        '
        Me.lblUserName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserName.BackColor = System.Drawing.Color.Transparent
        Me.lblUserName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserName.Location = New System.Drawing.Point(994, 105)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(95, 18)
        Me.lblUserName.TabIndex = 21
        Me.lblUserName.Text = "User Name"
        Me.lblUserName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUserID
        '
        Me.lblUserID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserID.BackColor = System.Drawing.Color.Transparent
        Me.lblUserID.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserID.Location = New System.Drawing.Point(341, 727)
        Me.lblUserID.Name = "lblUserID"
        Me.lblUserID.Size = New System.Drawing.Size(98, 18)
        Me.lblUserID.TabIndex = 22
        Me.lblUserID.Text = "AD-01"
        Me.lblUserID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUserID.Visible = False
        '
        'MenuStrip
        '
        Me.MenuStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ItemToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuStrip.Size = New System.Drawing.Size(1111, 24)
        Me.MenuStrip.TabIndex = 117
        Me.MenuStrip.Visible = False
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BayarToolStripMenuItem, Me.SimpanToolStripMenuItem, Me.BatalToolStripMenuItem, Me.UbahQtyToolStripMenuItem, Me.TutupToolStripMenuItem, Me.mnuTukarPoint, Me.PendingTransaksiToolStripMenuItem, Me.CariPendingToolStripMenuItem, Me.GoToGridToolStripMenuItem, Me.CariMemberToolStripMenuItem, Me.AutoQtyOffToolStripMenuItem, Me.ReprintToolStripMenuItem, Me.CariBarangToolStripMenuItem, Me.OpenDrawerToolStripMenuItem, Me.PulsaToolStripMenuItem, Me.ListrikToolStripMenuItem, Me.RefreshDatabaseToolStripMenuItem, Me.OngkosKerjaToolStripMenuItem, Me.PanduanToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'BayarToolStripMenuItem
        '
        Me.BayarToolStripMenuItem.Enabled = False
        Me.BayarToolStripMenuItem.Name = "BayarToolStripMenuItem"
        Me.BayarToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.BayarToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.BayarToolStripMenuItem.Text = "Bayar"
        '
        'SimpanToolStripMenuItem
        '
        Me.SimpanToolStripMenuItem.Enabled = False
        Me.SimpanToolStripMenuItem.Name = "SimpanToolStripMenuItem"
        Me.SimpanToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.SimpanToolStripMenuItem.Text = "Simpan"
        '
        'BatalToolStripMenuItem
        '
        Me.BatalToolStripMenuItem.Name = "BatalToolStripMenuItem"
        Me.BatalToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.BatalToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.BatalToolStripMenuItem.Text = "Batal"
        '
        'UbahQtyToolStripMenuItem
        '
        Me.UbahQtyToolStripMenuItem.Name = "UbahQtyToolStripMenuItem"
        Me.UbahQtyToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.UbahQtyToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.UbahQtyToolStripMenuItem.Text = "Ubah Qty"
        '
        'TutupToolStripMenuItem
        '
        Me.TutupToolStripMenuItem.Name = "TutupToolStripMenuItem"
        Me.TutupToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.TutupToolStripMenuItem.Text = "Tutup"
        '
        'mnuTukarPoint
        '
        Me.mnuTukarPoint.Name = "mnuTukarPoint"
        Me.mnuTukarPoint.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.mnuTukarPoint.Size = New System.Drawing.Size(223, 22)
        Me.mnuTukarPoint.Text = "Tukar Point"
        '
        'PendingTransaksiToolStripMenuItem
        '
        Me.PendingTransaksiToolStripMenuItem.Name = "PendingTransaksiToolStripMenuItem"
        Me.PendingTransaksiToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.PendingTransaksiToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.PendingTransaksiToolStripMenuItem.Text = "Pending Transaksi"
        '
        'CariPendingToolStripMenuItem
        '
        Me.CariPendingToolStripMenuItem.Name = "CariPendingToolStripMenuItem"
        Me.CariPendingToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.CariPendingToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.CariPendingToolStripMenuItem.Text = "Cari Pending"
        '
        'GoToGridToolStripMenuItem
        '
        Me.GoToGridToolStripMenuItem.Name = "GoToGridToolStripMenuItem"
        Me.GoToGridToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.GoToGridToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.GoToGridToolStripMenuItem.Text = "CariDokter"
        '
        'CariMemberToolStripMenuItem
        '
        Me.CariMemberToolStripMenuItem.Name = "CariMemberToolStripMenuItem"
        Me.CariMemberToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.CariMemberToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.CariMemberToolStripMenuItem.Text = "Cari Member"
        '
        'AutoQtyOffToolStripMenuItem
        '
        Me.AutoQtyOffToolStripMenuItem.Name = "AutoQtyOffToolStripMenuItem"
        Me.AutoQtyOffToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.None
        Me.AutoQtyOffToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.AutoQtyOffToolStripMenuItem.Text = "Auto Qty Off"
        '
        'ReprintToolStripMenuItem
        '
        Me.ReprintToolStripMenuItem.Name = "ReprintToolStripMenuItem"
        Me.ReprintToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.ReprintToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ReprintToolStripMenuItem.Text = "Reprint"
        '
        'CariBarangToolStripMenuItem
        '
        Me.CariBarangToolStripMenuItem.Name = "CariBarangToolStripMenuItem"
        Me.CariBarangToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.CariBarangToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.CariBarangToolStripMenuItem.Text = "Cari Barang"
        '
        'OpenDrawerToolStripMenuItem
        '
        Me.OpenDrawerToolStripMenuItem.Name = "OpenDrawerToolStripMenuItem"
        Me.OpenDrawerToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.OpenDrawerToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.OpenDrawerToolStripMenuItem.Text = "Open Drawer"
        '
        'PulsaToolStripMenuItem
        '
        Me.PulsaToolStripMenuItem.Name = "PulsaToolStripMenuItem"
        Me.PulsaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PulsaToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.PulsaToolStripMenuItem.Text = "Pulsa"
        '
        'ListrikToolStripMenuItem
        '
        Me.ListrikToolStripMenuItem.Name = "ListrikToolStripMenuItem"
        Me.ListrikToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.ListrikToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ListrikToolStripMenuItem.Text = "Listrik"
        '
        'RefreshDatabaseToolStripMenuItem
        '
        Me.RefreshDatabaseToolStripMenuItem.Name = "RefreshDatabaseToolStripMenuItem"
        Me.RefreshDatabaseToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.RefreshDatabaseToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.RefreshDatabaseToolStripMenuItem.Text = "RefreshDatabase"
        '
        'OngkosKerjaToolStripMenuItem
        '
        Me.OngkosKerjaToolStripMenuItem.Name = "OngkosKerjaToolStripMenuItem"
        Me.OngkosKerjaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Oemplus), System.Windows.Forms.Keys)
        Me.OngkosKerjaToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.OngkosKerjaToolStripMenuItem.Text = "OngkosKerja"
        '
        'PanduanToolStripMenuItem
        '
        Me.PanduanToolStripMenuItem.Name = "PanduanToolStripMenuItem"
        Me.PanduanToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.PanduanToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.PanduanToolStripMenuItem.Text = "Panduan"
        '
        'ItemToolStripMenuItem
        '
        Me.ItemToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem})
        Me.ItemToolStripMenuItem.Name = "ItemToolStripMenuItem"
        Me.ItemToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.ItemToolStripMenuItem.Text = "Item"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'GroupBox
        '
        Me.GroupBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox.Controls.Add(Me.txtKodeDokter)
        Me.GroupBox.Controls.Add(Me.Label8)
        Me.GroupBox.Controls.Add(Me.lblSalesman)
        Me.GroupBox.Controls.Add(Me.txtSisa)
        Me.GroupBox.Controls.Add(Me.Label7)
        Me.GroupBox.Controls.Add(Me.txtBayar)
        Me.GroupBox.Controls.Add(Me.txtTotal)
        Me.GroupBox.Controls.Add(Me.Label9)
        Me.GroupBox.Controls.Add(Me.Label6)
        Me.GroupBox.Controls.Add(Me.txtTotalDisc)
        Me.GroupBox.Location = New System.Drawing.Point(204, 486)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(258, 133)
        Me.GroupBox.TabIndex = 122
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "Info"
        '
        'txtKodeDokter
        '
        Me.txtKodeDokter.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtKodeDokter.Location = New System.Drawing.Point(176, 88)
        Me.txtKodeDokter.MaxLength = 8
        Me.txtKodeDokter.Name = "txtKodeDokter"
        Me.txtKodeDokter.Size = New System.Drawing.Size(67, 25)
        Me.txtKodeDokter.TabIndex = 256
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(15, 100)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 20)
        Me.Label8.TabIndex = 129
        Me.Label8.Text = "Sisa"
        '
        'lblSalesman
        '
        Me.lblSalesman.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSalesman.AutoSize = True
        Me.lblSalesman.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblSalesman.Location = New System.Drawing.Point(104, 103)
        Me.lblSalesman.Name = "lblSalesman"
        Me.lblSalesman.Size = New System.Drawing.Size(47, 17)
        Me.lblSalesman.TabIndex = 145
        Me.lblSalesman.Text = "Dokter"
        '
        'txtSisa
        '
        Me.txtSisa.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSisa.ForeColor = System.Drawing.Color.Black
        Me.txtSisa.Location = New System.Drawing.Point(107, 99)
        Me.txtSisa.Name = "txtSisa"
        Me.txtSisa.Size = New System.Drawing.Size(145, 27)
        Me.txtSisa.TabIndex = 128
        Me.txtSisa.TabStop = False
        Me.txtSisa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(15, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 20)
        Me.Label7.TabIndex = 127
        Me.Label7.Text = "Bayar"
        '
        'txtBayar
        '
        Me.txtBayar.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBayar.ForeColor = System.Drawing.Color.Black
        Me.txtBayar.Location = New System.Drawing.Point(107, 71)
        Me.txtBayar.Name = "txtBayar"
        Me.txtBayar.Size = New System.Drawing.Size(145, 27)
        Me.txtBayar.TabIndex = 126
        Me.txtBayar.TabStop = False
        Me.txtBayar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotal
        '
        Me.txtTotal.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(107, 15)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(145, 27)
        Me.txtTotal.TabIndex = 125
        Me.txtTotal.TabStop = False
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(15, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 20)
        Me.Label9.TabIndex = 124
        Me.Label9.Text = "Total"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 20)
        Me.Label6.TabIndex = 123
        Me.Label6.Text = "Discount"
        '
        'txtTotalDisc
        '
        Me.txtTotalDisc.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalDisc.ForeColor = System.Drawing.Color.Red
        Me.txtTotalDisc.Location = New System.Drawing.Point(107, 43)
        Me.txtTotalDisc.Name = "txtTotalDisc"
        Me.txtTotalDisc.Size = New System.Drawing.Size(145, 27)
        Me.txtTotalDisc.TabIndex = 122
        Me.txtTotalDisc.TabStop = False
        Me.txtTotalDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GrpMember
        '
        Me.GrpMember.BackColor = System.Drawing.Color.Transparent
        Me.GrpMember.Controls.Add(Me.btnPoint)
        Me.GrpMember.Controls.Add(Me.txtPoint)
        Me.GrpMember.Controls.Add(Me.txtNama_C)
        Me.GrpMember.Controls.Add(Me.txtKode_C)
        Me.GrpMember.Controls.Add(Me.Label16)
        Me.GrpMember.Controls.Add(Me.lblTime)
        Me.GrpMember.Controls.Add(Me.lblDate)
        Me.GrpMember.Controls.Add(Me.txtNoFak)
        Me.GrpMember.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GrpMember.Location = New System.Drawing.Point(3, 435)
        Me.GrpMember.Name = "GrpMember"
        Me.GrpMember.Size = New System.Drawing.Size(1105, 53)
        Me.GrpMember.TabIndex = 135
        Me.GrpMember.TabStop = False
        '
        'btnPoint
        '
        Me.btnPoint.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPoint.BackColor = System.Drawing.Color.OrangeRed
        Me.btnPoint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPoint.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPoint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPoint.Location = New System.Drawing.Point(1142, 8)
        Me.btnPoint.Name = "btnPoint"
        Me.btnPoint.Size = New System.Drawing.Size(0, 42)
        Me.btnPoint.TabIndex = 135
        Me.btnPoint.Text = "F11 : Tukar Point"
        Me.btnPoint.UseVisualStyleBackColor = False
        '
        'txtPoint
        '
        Me.txtPoint.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPoint.BackColor = System.Drawing.SystemColors.Window
        Me.txtPoint.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoint.Location = New System.Drawing.Point(1068, 16)
        Me.txtPoint.Name = "txtPoint"
        Me.txtPoint.ReadOnly = True
        Me.txtPoint.Size = New System.Drawing.Size(1, 29)
        Me.txtPoint.TabIndex = 146
        Me.txtPoint.TabStop = False
        Me.txtPoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNama_C
        '
        Me.txtNama_C.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNama_C.BackColor = System.Drawing.SystemColors.Window
        Me.txtNama_C.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNama_C.Location = New System.Drawing.Point(363, 16)
        Me.txtNama_C.Name = "txtNama_C"
        Me.txtNama_C.ReadOnly = True
        Me.txtNama_C.Size = New System.Drawing.Size(460, 29)
        Me.txtNama_C.TabIndex = 132
        Me.txtNama_C.TabStop = False
        '
        'txtKode_C
        '
        Me.txtKode_C.BackColor = System.Drawing.SystemColors.Window
        Me.txtKode_C.Enabled = False
        Me.txtKode_C.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKode_C.Location = New System.Drawing.Point(204, 16)
        Me.txtKode_C.Name = "txtKode_C"
        Me.txtKode_C.ReadOnly = True
        Me.txtKode_C.Size = New System.Drawing.Size(153, 29)
        Me.txtKode_C.TabIndex = 130
        Me.txtKode_C.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Enabled = False
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label16.Location = New System.Drawing.Point(138, 21)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 17)
        Me.Label16.TabIndex = 129
        Me.Label16.Text = "Member"
        '
        'lblTime
        '
        Me.lblTime.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTime.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.Location = New System.Drawing.Point(1245, 29)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(0, 21)
        Me.lblTime.TabIndex = 2
        Me.lblTime.Text = "12:00:00 AM"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDate
        '
        Me.lblDate.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(1257, 8)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(0, 21)
        Me.lblDate.TabIndex = 1
        Me.lblDate.Text = "2014-01-01"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNoFak
        '
        Me.txtNoFak.BackColor = System.Drawing.SystemColors.Window
        Me.txtNoFak.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold)
        Me.txtNoFak.Location = New System.Drawing.Point(4, 16)
        Me.txtNoFak.Name = "txtNoFak"
        Me.txtNoFak.ReadOnly = True
        Me.txtNoFak.Size = New System.Drawing.Size(128, 29)
        Me.txtNoFak.TabIndex = 22
        Me.txtNoFak.Text = "SC1508220001"
        '
        'cboSalesman
        '
        Me.cboSalesman.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSalesman.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboSalesman.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSalesman.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSalesman.FormattingEnabled = True
        Me.cboSalesman.Location = New System.Drawing.Point(451, 701)
        Me.cboSalesman.MaxDropDownItems = 20
        Me.cboSalesman.Name = "cboSalesman"
        Me.cboSalesman.Size = New System.Drawing.Size(117, 31)
        Me.cboSalesman.TabIndex = 144
        Me.cboSalesman.Visible = False
        '
        'grpInfo
        '
        Me.grpInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpInfo.BackColor = System.Drawing.Color.Transparent
        Me.grpInfo.Controls.Add(Me.txtTotalBrg)
        Me.grpInfo.Controls.Add(Me.Label19)
        Me.grpInfo.Controls.Add(Me.Label20)
        Me.grpInfo.Controls.Add(Me.txtTotalJasa)
        Me.grpInfo.Location = New System.Drawing.Point(526, 676)
        Me.grpInfo.Name = "grpInfo"
        Me.grpInfo.Size = New System.Drawing.Size(219, 70)
        Me.grpInfo.TabIndex = 140
        Me.grpInfo.TabStop = False
        Me.grpInfo.Text = "Info"
        '
        'txtTotalBrg
        '
        Me.txtTotalBrg.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalBrg.Location = New System.Drawing.Point(68, 19)
        Me.txtTotalBrg.Name = "txtTotalBrg"
        Me.txtTotalBrg.Size = New System.Drawing.Size(137, 27)
        Me.txtTotalBrg.TabIndex = 125
        Me.txtTotalBrg.TabStop = False
        Me.txtTotalBrg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 22)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(56, 20)
        Me.Label19.TabIndex = 124
        Me.Label19.Text = "Barang"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(6, 48)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(36, 20)
        Me.Label20.TabIndex = 123
        Me.Label20.Text = "Jasa"
        '
        'txtTotalJasa
        '
        Me.txtTotalJasa.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalJasa.ForeColor = System.Drawing.Color.Red
        Me.txtTotalJasa.Location = New System.Drawing.Point(68, 47)
        Me.txtTotalJasa.Name = "txtTotalJasa"
        Me.txtTotalJasa.Size = New System.Drawing.Size(137, 27)
        Me.txtTotalJasa.TabIndex = 122
        Me.txtTotalJasa.TabStop = False
        Me.txtTotalJasa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalHPP
        '
        Me.txtTotalHPP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalHPP.Enabled = False
        Me.txtTotalHPP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalHPP.Location = New System.Drawing.Point(550, 652)
        Me.txtTotalHPP.MaximumSize = New System.Drawing.Size(165, 4)
        Me.txtTotalHPP.Name = "txtTotalHPP"
        Me.txtTotalHPP.Size = New System.Drawing.Size(1, 29)
        Me.txtTotalHPP.TabIndex = 136
        Me.txtTotalHPP.TabStop = False
        Me.txtTotalHPP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cboHarga
        '
        Me.cboHarga.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHarga.Enabled = False
        Me.cboHarga.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHarga.FormattingEnabled = True
        Me.cboHarga.Location = New System.Drawing.Point(580, 701)
        Me.cboHarga.Name = "cboHarga"
        Me.cboHarga.Size = New System.Drawing.Size(164, 25)
        Me.cboHarga.TabIndex = 250
        Me.cboHarga.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label11.Location = New System.Drawing.Point(566, 702)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(73, 17)
        Me.Label11.TabIndex = 249
        Me.Label11.Text = "Tipe Harga"
        Me.Label11.Visible = False
        '
        'txtAlamat
        '
        Me.txtAlamat.Enabled = False
        Me.txtAlamat.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAlamat.Location = New System.Drawing.Point(677, 701)
        Me.txtAlamat.Name = "txtAlamat"
        Me.txtAlamat.Size = New System.Drawing.Size(164, 25)
        Me.txtAlamat.TabIndex = 134
        Me.txtAlamat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAlamat.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label14.Location = New System.Drawing.Point(577, 654)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 17)
        Me.Label14.TabIndex = 133
        Me.Label14.Text = "Alamat"
        Me.Label14.Visible = False
        '
        'btnPending
        '
        Me.btnPending.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPending.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPending.Location = New System.Drawing.Point(750, 705)
        Me.btnPending.Name = "btnPending"
        Me.btnPending.Size = New System.Drawing.Size(128, 26)
        Me.btnPending.TabIndex = 140
        Me.btnPending.Text = "F9 : Panggil Pending"
        Me.btnPending.UseVisualStyleBackColor = True
        Me.btnPending.Visible = False
        '
        'txtNamaBarang
        '
        Me.txtNamaBarang.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNamaBarang.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtNamaBarang.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtNamaBarang.BackColor = System.Drawing.SystemColors.MenuText
        Me.txtNamaBarang.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNamaBarang.ForeColor = System.Drawing.Color.White
        Me.txtNamaBarang.FormattingEnabled = True
        Me.txtNamaBarang.Location = New System.Drawing.Point(288, 31)
        Me.txtNamaBarang.MaxDropDownItems = 20
        Me.txtNamaBarang.Name = "txtNamaBarang"
        Me.txtNamaBarang.Size = New System.Drawing.Size(360, 31)
        Me.txtNamaBarang.TabIndex = 3
        '
        'txtKodeBarang
        '
        Me.txtKodeBarang.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtKodeBarang.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtKodeBarang.BackColor = System.Drawing.SystemColors.MenuText
        Me.txtKodeBarang.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKodeBarang.ForeColor = System.Drawing.Color.White
        Me.txtKodeBarang.FormattingEnabled = True
        Me.txtKodeBarang.Location = New System.Drawing.Point(108, 31)
        Me.txtKodeBarang.MaxDropDownItems = 20
        Me.txtKodeBarang.Name = "txtKodeBarang"
        Me.txtKodeBarang.Size = New System.Drawing.Size(174, 31)
        Me.txtKodeBarang.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(1020, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(25, 25)
        Me.Label10.TabIndex = 138
        Me.Label10.Text = "+"
        '
        'txtDisc2
        '
        Me.txtDisc2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDisc2.BackColor = System.Drawing.SystemColors.MenuText
        Me.txtDisc2.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisc2.ForeColor = System.Drawing.Color.White
        Me.txtDisc2.Location = New System.Drawing.Point(1050, 31)
        Me.txtDisc2.Name = "txtDisc2"
        Me.txtDisc2.Size = New System.Drawing.Size(57, 31)
        Me.txtDisc2.TabIndex = 137
        Me.txtDisc2.TabStop = False
        '
        'chkQty
        '
        Me.chkQty.AutoSize = True
        Me.chkQty.Enabled = False
        Me.chkQty.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkQty.Location = New System.Drawing.Point(813, 550)
        Me.chkQty.Name = "chkQty"
        Me.chkQty.Size = New System.Drawing.Size(112, 17)
        Me.chkQty.TabIndex = 0
        Me.chkQty.Text = "/ : Auto Qty = 1"
        Me.chkQty.UseVisualStyleBackColor = True
        Me.chkQty.Visible = False
        '
        'chkDisc
        '
        Me.chkDisc.AutoSize = True
        Me.chkDisc.Enabled = False
        Me.chkDisc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisc.Location = New System.Drawing.Point(750, 548)
        Me.chkDisc.Name = "chkDisc"
        Me.chkDisc.Size = New System.Drawing.Size(103, 17)
        Me.chkDisc.TabIndex = 1
        Me.chkDisc.Text = "Auto Discount "
        Me.chkDisc.UseVisualStyleBackColor = True
        Me.chkDisc.Visible = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(887, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 16)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Harga"
        '
        'txtSatuanStandard
        '
        Me.txtSatuanStandard.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSatuanStandard.BackColor = System.Drawing.SystemColors.MenuText
        Me.txtSatuanStandard.Enabled = False
        Me.txtSatuanStandard.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold)
        Me.txtSatuanStandard.ForeColor = System.Drawing.Color.White
        Me.txtSatuanStandard.Location = New System.Drawing.Point(718, 31)
        Me.txtSatuanStandard.Name = "txtSatuanStandard"
        Me.txtSatuanStandard.Size = New System.Drawing.Size(118, 31)
        Me.txtSatuanStandard.TabIndex = 33
        Me.txtSatuanStandard.Visible = False
        '
        'rdoPercent
        '
        Me.rdoPercent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoPercent.AutoSize = True
        Me.rdoPercent.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoPercent.Location = New System.Drawing.Point(1021, 9)
        Me.rdoPercent.Name = "rdoPercent"
        Me.rdoPercent.Size = New System.Drawing.Size(36, 20)
        Me.rdoPercent.TabIndex = 32
        Me.rdoPercent.TabStop = True
        Me.rdoPercent.Text = "%"
        Me.rdoPercent.UseVisualStyleBackColor = True
        '
        'rdoRP
        '
        Me.rdoRP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoRP.AutoSize = True
        Me.rdoRP.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoRP.Location = New System.Drawing.Point(1064, 10)
        Me.rdoRP.Name = "rdoRP"
        Me.rdoRP.Size = New System.Drawing.Size(46, 20)
        Me.rdoRP.TabIndex = 31
        Me.rdoRP.TabStop = True
        Me.rdoRP.Text = "Rp."
        Me.rdoRP.UseVisualStyleBackColor = True
        '
        'txtDisc
        '
        Me.txtDisc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDisc.BackColor = System.Drawing.SystemColors.MenuText
        Me.txtDisc.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisc.ForeColor = System.Drawing.Color.White
        Me.txtDisc.Location = New System.Drawing.Point(951, 31)
        Me.txtDisc.Name = "txtDisc"
        Me.txtDisc.Size = New System.Drawing.Size(63, 31)
        Me.txtDisc.TabIndex = 30
        Me.txtDisc.TabStop = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(951, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 16)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Discount"
        '
        'txtHarga
        '
        Me.txtHarga.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHarga.BackColor = System.Drawing.SystemColors.MenuText
        Me.txtHarga.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHarga.ForeColor = System.Drawing.Color.White
        Me.txtHarga.Location = New System.Drawing.Point(842, 31)
        Me.txtHarga.Name = "txtHarga"
        Me.txtHarga.Size = New System.Drawing.Size(103, 31)
        Me.txtHarga.TabIndex = 28
        Me.txtHarga.TabStop = False
        Me.txtHarga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtQty
        '
        Me.txtQty.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQty.BackColor = System.Drawing.SystemColors.MenuText
        Me.txtQty.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQty.ForeColor = System.Drawing.Color.White
        Me.txtQty.Location = New System.Drawing.Point(654, 31)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(58, 31)
        Me.txtQty.TabIndex = 27
        Me.txtQty.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(659, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 16)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Qty"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(105, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 16)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Kode Brg/Jasa"
        '
        'Timer
        '
        Me.Timer.Enabled = True
        '
        'txtJurnal_ID
        '
        Me.txtJurnal_ID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtJurnal_ID.Enabled = False
        Me.txtJurnal_ID.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJurnal_ID.Location = New System.Drawing.Point(479, 667)
        Me.txtJurnal_ID.MaximumSize = New System.Drawing.Size(165, 4)
        Me.txtJurnal_ID.Name = "txtJurnal_ID"
        Me.txtJurnal_ID.Size = New System.Drawing.Size(1, 27)
        Me.txtJurnal_ID.TabIndex = 126
        Me.txtJurnal_ID.TabStop = False
        Me.txtJurnal_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblNaper
        '
        Me.lblNaper.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNaper.BackColor = System.Drawing.Color.Transparent
        Me.lblNaper.Font = New System.Drawing.Font("Century Gothic", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNaper.Location = New System.Drawing.Point(3, 113)
        Me.lblNaper.Name = "lblNaper"
        Me.lblNaper.Size = New System.Drawing.Size(565, 48)
        Me.lblNaper.TabIndex = 137
        Me.lblNaper.Text = "NAPER"
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'DGX
        '
        Me.DGX.AllowUserToAddRows = False
        Me.DGX.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGX.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGX.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGX.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGX.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGX.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGX.ColumnHeadersHeight = 30
        Me.DGX.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGX.DefaultCellStyle = DataGridViewCellStyle4
        Me.DGX.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.DGX.EnableHeadersVisualStyles = False
        Me.DGX.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DGX.Location = New System.Drawing.Point(6, 70)
        Me.DGX.Name = "DGX"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGX.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGX.RowHeadersWidth = 35
        Me.DGX.RowTemplate.Height = 27
        Me.DGX.Size = New System.Drawing.Size(1105, 365)
        Me.DGX.StandardTab = True
        Me.DGX.TabIndex = 4
        '
        'lblSubtotal
        '
        Me.lblSubtotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSubtotal.BackColor = System.Drawing.Color.Transparent
        Me.lblSubtotal.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtotal.Location = New System.Drawing.Point(951, 119)
        Me.lblSubtotal.Name = "lblSubtotal"
        Me.lblSubtotal.Size = New System.Drawing.Size(160, 39)
        Me.lblSubtotal.TabIndex = 152
        Me.lblSubtotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SP
        '
        Me.SP.PortName = "COM7"
        '
        'SmallStatusStrip
        '
        Me.SmallStatusStrip.AutoSize = False
        Me.SmallStatusStrip.BackColor = System.Drawing.Color.Transparent
        Me.SmallStatusStrip.Dock = System.Windows.Forms.DockStyle.Top
        Me.SmallStatusStrip.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SmallStatusStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.SmallStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StripAutoQty, Me.StripBatal, Me.StripChangeQty, Me.StripMember, Me.StripBarang, Me.stripOpen, Me.StripSalesList, Me.StripCariPending, Me.StripPending, Me.StripCash, Me.StripClose, Me.StripLain})
        Me.SmallStatusStrip.Location = New System.Drawing.Point(0, 0)
        Me.SmallStatusStrip.Name = "SmallStatusStrip"
        Me.SmallStatusStrip.ShowItemToolTips = True
        Me.SmallStatusStrip.Size = New System.Drawing.Size(1111, 35)
        Me.SmallStatusStrip.TabIndex = 153
        '
        'StripAutoQty
        '
        Me.StripAutoQty.AutoToolTip = True
        Me.StripAutoQty.BackColor = System.Drawing.Color.DarkViolet
        Me.StripAutoQty.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StripAutoQty.ForeColor = System.Drawing.Color.Black
        Me.StripAutoQty.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.StripAutoQty.Name = "StripAutoQty"
        Me.StripAutoQty.Size = New System.Drawing.Size(88, 31)
        Me.StripAutoQty.Text = "/: Auto Qty Off"
        Me.StripAutoQty.ToolTipText = "Mematikan/menghidupkan fitur Kuantiti Otomatis=1"
        '
        'StripBatal
        '
        Me.StripBatal.AutoToolTip = True
        Me.StripBatal.BackColor = System.Drawing.Color.Maroon
        Me.StripBatal.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StripBatal.ForeColor = System.Drawing.Color.Black
        Me.StripBatal.Margin = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.StripBatal.Name = "StripBatal"
        Me.StripBatal.Size = New System.Drawing.Size(55, 31)
        Me.StripBatal.Text = "F2: Batal"
        Me.StripBatal.ToolTipText = "Batalkan Transaksi"
        '
        'StripChangeQty
        '
        Me.StripChangeQty.AutoToolTip = True
        Me.StripChangeQty.BackColor = System.Drawing.SystemColors.Highlight
        Me.StripChangeQty.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StripChangeQty.ForeColor = System.Drawing.Color.Black
        Me.StripChangeQty.Margin = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.StripChangeQty.Name = "StripChangeQty"
        Me.StripChangeQty.Size = New System.Drawing.Size(121, 31)
        Me.StripChangeQty.Text = "F3/+: Ubah Quantity"
        Me.StripChangeQty.ToolTipText = "Ubah Kuantiti, Satuan, dan Atau Harga"
        '
        'StripMember
        '
        Me.StripMember.AutoToolTip = True
        Me.StripMember.BackColor = System.Drawing.Color.Orange
        Me.StripMember.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StripMember.ForeColor = System.Drawing.Color.Black
        Me.StripMember.Margin = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.StripMember.Name = "StripMember"
        Me.StripMember.Size = New System.Drawing.Size(103, 31)
        Me.StripMember.Text = "F4: Cari Member"
        Me.StripMember.ToolTipText = "Cari Member/Customer"
        '
        'StripBarang
        '
        Me.StripBarang.AutoToolTip = True
        Me.StripBarang.BackColor = System.Drawing.Color.LightCoral
        Me.StripBarang.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StripBarang.ForeColor = System.Drawing.Color.Black
        Me.StripBarang.Margin = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.StripBarang.Name = "StripBarang"
        Me.StripBarang.Size = New System.Drawing.Size(95, 31)
        Me.StripBarang.Text = "F5: Cari Barang"
        '
        'stripOpen
        '
        Me.stripOpen.AutoToolTip = True
        Me.stripOpen.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.stripOpen.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stripOpen.ForeColor = System.Drawing.Color.Black
        Me.stripOpen.Margin = New System.Windows.Forms.Padding(5, 3, 0, 2)
        Me.stripOpen.Name = "stripOpen"
        Me.stripOpen.Size = New System.Drawing.Size(82, 30)
        Me.stripOpen.Text = "F6: Buka Laci"
        '
        'StripSalesList
        '
        Me.StripSalesList.AutoToolTip = True
        Me.StripSalesList.BackColor = System.Drawing.Color.Orange
        Me.StripSalesList.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StripSalesList.ForeColor = System.Drawing.Color.Black
        Me.StripSalesList.Margin = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.StripSalesList.Name = "StripSalesList"
        Me.StripSalesList.Size = New System.Drawing.Size(75, 31)
        Me.StripSalesList.Text = "F7: Sales List"
        Me.StripSalesList.ToolTipText = "Daftar Penjualan" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "*Reprint" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "*Hapus" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "*Edit Transaksi"
        '
        'StripCariPending
        '
        Me.StripCariPending.AutoToolTip = True
        Me.StripCariPending.BackColor = System.Drawing.Color.YellowGreen
        Me.StripCariPending.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StripCariPending.ForeColor = System.Drawing.Color.Black
        Me.StripCariPending.Margin = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.StripCariPending.Name = "StripCariPending"
        Me.StripCariPending.Size = New System.Drawing.Size(124, 31)
        Me.StripCariPending.Text = "F9: Panggil  Pending"
        Me.StripCariPending.ToolTipText = "Panggil Daftar Transaksi yang Dipending"
        '
        'StripPending
        '
        Me.StripPending.AutoToolTip = True
        Me.StripPending.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StripPending.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StripPending.ForeColor = System.Drawing.Color.Black
        Me.StripPending.Margin = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.StripPending.Name = "StripPending"
        Me.StripPending.Size = New System.Drawing.Size(81, 31)
        Me.StripPending.Text = "F10: Pending"
        Me.StripPending.ToolTipText = "Pending transaksi saat ini"
        '
        'StripCash
        '
        Me.StripCash.AutoToolTip = True
        Me.StripCash.BackColor = System.Drawing.Color.Sienna
        Me.StripCash.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StripCash.ForeColor = System.Drawing.Color.Black
        Me.StripCash.Margin = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.StripCash.Name = "StripCash"
        Me.StripCash.Size = New System.Drawing.Size(116, 31)
        Me.StripCash.Text = "F12: Bayar/Simpan"
        '
        'StripClose
        '
        Me.StripClose.AutoToolTip = True
        Me.StripClose.BackColor = System.Drawing.Color.Red
        Me.StripClose.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StripClose.ForeColor = System.Drawing.Color.Black
        Me.StripClose.Margin = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.StripClose.Name = "StripClose"
        Me.StripClose.Size = New System.Drawing.Size(63, 31)
        Me.StripClose.Text = "Esc: Tutup"
        '
        'StripLain
        '
        Me.StripLain.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.StripLain.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.StripLain.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StripRetur, Me.StripPiutang, Me.StripKasKeluar, Me.StripSalesAndStock, Me.stripHitungKas, Me.stripLKPenjualan, Me.stripHutang, Me.stripSalesman})
        Me.StripLain.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.StripLain.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StripLain.Name = "StripLain"
        Me.StripLain.Size = New System.Drawing.Size(69, 33)
        Me.StripLain.Text = "Lain Lain"
        '
        'StripRetur
        '
        Me.StripRetur.Name = "StripRetur"
        Me.StripRetur.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.StripRetur.Size = New System.Drawing.Size(380, 22)
        Me.StripRetur.Text = "Retur Jual"
        '
        'StripPiutang
        '
        Me.StripPiutang.Name = "StripPiutang"
        Me.StripPiutang.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.StripPiutang.Size = New System.Drawing.Size(380, 22)
        Me.StripPiutang.Text = "Terima Piutang"
        '
        'StripKasKeluar
        '
        Me.StripKasKeluar.Name = "StripKasKeluar"
        Me.StripKasKeluar.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.StripKasKeluar.Size = New System.Drawing.Size(380, 22)
        Me.StripKasKeluar.Text = "Kas Keluar"
        '
        'StripSalesAndStock
        '
        Me.StripSalesAndStock.Name = "StripSalesAndStock"
        Me.StripSalesAndStock.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.StripSalesAndStock.Size = New System.Drawing.Size(380, 22)
        Me.StripSalesAndStock.Text = "Sales And Stock (Referensi Order Ke Supplier)"
        '
        'stripHitungKas
        '
        Me.stripHitungKas.Name = "stripHitungKas"
        Me.stripHitungKas.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.stripHitungKas.Size = New System.Drawing.Size(380, 22)
        Me.stripHitungKas.Text = "Hitung Kas"
        '
        'stripLKPenjualan
        '
        Me.stripLKPenjualan.Name = "stripLKPenjualan"
        Me.stripLKPenjualan.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.stripLKPenjualan.Size = New System.Drawing.Size(380, 22)
        Me.stripLKPenjualan.Text = "Rekap Kasir"
        '
        'stripHutang
        '
        Me.stripHutang.Name = "stripHutang"
        Me.stripHutang.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.stripHutang.Size = New System.Drawing.Size(380, 22)
        Me.stripHutang.Text = "Bayar Hutang"
        '
        'stripSalesman
        '
        Me.stripSalesman.Name = "stripSalesman"
        Me.stripSalesman.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.stripSalesman.Size = New System.Drawing.Size(380, 22)
        Me.stripSalesman.Text = "Salesman"
        '
        'GroupHead
        '
        Me.GroupHead.BackColor = System.Drawing.Color.Black
        Me.GroupHead.Controls.Add(Me.PictureBox1)
        Me.GroupHead.Controls.Add(Me.txtGrandTotal)
        Me.GroupHead.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupHead.Location = New System.Drawing.Point(0, 35)
        Me.GroupHead.Name = "GroupHead"
        Me.GroupHead.Size = New System.Drawing.Size(1111, 82)
        Me.GroupHead.TabIndex = 162
        Me.GroupHead.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Logo
        Me.PictureBox1.Location = New System.Drawing.Point(9, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(76, 76)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 164
        Me.PictureBox1.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(285, 10)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(109, 16)
        Me.Label21.TabIndex = 163
        Me.Label21.Text = "Nama Brg/Jasa"
        '
        'cboLocation
        '
        Me.cboLocation.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboLocation.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLocation.BackColor = System.Drawing.SystemColors.MenuText
        Me.cboLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLocation.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLocation.ForeColor = System.Drawing.Color.White
        Me.cboLocation.FormattingEnabled = True
        Me.cboLocation.Location = New System.Drawing.Point(7, 31)
        Me.cboLocation.MaxDropDownItems = 20
        Me.cboLocation.Name = "cboLocation"
        Me.cboLocation.Size = New System.Drawing.Size(91, 31)
        Me.cboLocation.TabIndex = 251
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(577, 610)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 17)
        Me.Label12.TabIndex = 252
        Me.Label12.Text = "Lokasi"
        '
        'grpMoPul
        '
        Me.grpMoPul.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpMoPul.Controls.Add(Me.chkAutoShow)
        Me.grpMoPul.Controls.Add(Me.lblExp)
        Me.grpMoPul.Controls.Add(Me.btnFinance)
        Me.grpMoPul.Controls.Add(Me.btnInternetTV)
        Me.grpMoPul.Controls.Add(Me.btnPDAM)
        Me.grpMoPul.Controls.Add(Me.btnPBB)
        Me.grpMoPul.Controls.Add(Me.btnPascaBayar)
        Me.grpMoPul.Controls.Add(Me.btnPrabayar)
        Me.grpMoPul.Controls.Add(Me.btnNewReff_ID_Postpaid)
        Me.grpMoPul.Controls.Add(Me.btnNewReff_ID)
        Me.grpMoPul.Controls.Add(Me.btnReload)
        Me.grpMoPul.Controls.Add(Me.btnDeposit)
        Me.grpMoPul.Controls.Add(Me.cboTipe)
        Me.grpMoPul.Controls.Add(Me.btnCheckBalance)
        Me.grpMoPul.Controls.Add(Me.btnPay)
        Me.grpMoPul.Controls.Add(Me.btnPriceList)
        Me.grpMoPul.Controls.Add(Me.lblPhone)
        Me.grpMoPul.Controls.Add(Me.btnTopup)
        Me.grpMoPul.Controls.Add(Me.lblKodePulsa)
        Me.grpMoPul.Controls.Add(Me.btnCek)
        Me.grpMoPul.Controls.Add(Me.txtNumber)
        Me.grpMoPul.Controls.Add(Me.txtKodePulsa)
        Me.grpMoPul.Controls.Add(Me.txtReff_ID)
        Me.grpMoPul.Controls.Add(Me.txtReff_ID_Postpaid)
        Me.grpMoPul.Controls.Add(Me.RTBResponse)
        Me.grpMoPul.Location = New System.Drawing.Point(0, 161)
        Me.grpMoPul.Name = "grpMoPul"
        Me.grpMoPul.Size = New System.Drawing.Size(386, 488)
        Me.grpMoPul.TabIndex = 263
        Me.grpMoPul.TabStop = False
        '
        'chkAutoShow
        '
        Me.chkAutoShow.AutoSize = True
        Me.chkAutoShow.Location = New System.Drawing.Point(208, 44)
        Me.chkAutoShow.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.chkAutoShow.Name = "chkAutoShow"
        Me.chkAutoShow.Size = New System.Drawing.Size(119, 17)
        Me.chkAutoShow.TabIndex = 280
        Me.chkAutoShow.Text = "Tampilkan Otomatis"
        Me.chkAutoShow.UseVisualStyleBackColor = True
        '
        'lblExp
        '
        Me.lblExp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblExp.BackColor = System.Drawing.Color.Black
        Me.lblExp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblExp.ForeColor = System.Drawing.Color.White
        Me.lblExp.Location = New System.Drawing.Point(271, 418)
        Me.lblExp.Name = "lblExp"
        Me.lblExp.Size = New System.Drawing.Size(100, 17)
        Me.lblExp.TabIndex = 279
        Me.lblExp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnFinance
        '
        Me.btnFinance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFinance.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinance.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnFinance.FlatAppearance.BorderSize = 2
        Me.btnFinance.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnFinance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinance.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinance.Location = New System.Drawing.Point(205, 63)
        Me.btnFinance.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnFinance.Name = "btnFinance"
        Me.btnFinance.Size = New System.Drawing.Size(79, 64)
        Me.btnFinance.TabIndex = 278
        Me.btnFinance.Text = "Finance"
        Me.btnFinance.UseVisualStyleBackColor = True
        '
        'btnInternetTV
        '
        Me.btnInternetTV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInternetTV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInternetTV.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnInternetTV.FlatAppearance.BorderSize = 2
        Me.btnInternetTV.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnInternetTV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInternetTV.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInternetTV.Location = New System.Drawing.Point(118, 63)
        Me.btnInternetTV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnInternetTV.Name = "btnInternetTV"
        Me.btnInternetTV.Size = New System.Drawing.Size(79, 64)
        Me.btnInternetTV.TabIndex = 277
        Me.btnInternetTV.Text = "Internet" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "TV"
        Me.btnInternetTV.UseVisualStyleBackColor = True
        '
        'btnPDAM
        '
        Me.btnPDAM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPDAM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPDAM.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPDAM.FlatAppearance.BorderSize = 2
        Me.btnPDAM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPDAM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPDAM.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPDAM.Location = New System.Drawing.Point(292, 63)
        Me.btnPDAM.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnPDAM.Name = "btnPDAM"
        Me.btnPDAM.Size = New System.Drawing.Size(81, 30)
        Me.btnPDAM.TabIndex = 276
        Me.btnPDAM.Text = "PDAM"
        Me.btnPDAM.UseVisualStyleBackColor = True
        '
        'btnPBB
        '
        Me.btnPBB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPBB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPBB.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPBB.FlatAppearance.BorderSize = 2
        Me.btnPBB.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPBB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPBB.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPBB.Location = New System.Drawing.Point(292, 97)
        Me.btnPBB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnPBB.Name = "btnPBB"
        Me.btnPBB.Size = New System.Drawing.Size(81, 30)
        Me.btnPBB.TabIndex = 275
        Me.btnPBB.Text = "PBB"
        Me.btnPBB.UseVisualStyleBackColor = True
        '
        'btnPascaBayar
        '
        Me.btnPascaBayar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPascaBayar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPascaBayar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPascaBayar.FlatAppearance.BorderSize = 2
        Me.btnPascaBayar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPascaBayar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPascaBayar.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPascaBayar.Location = New System.Drawing.Point(6, 97)
        Me.btnPascaBayar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnPascaBayar.Name = "btnPascaBayar"
        Me.btnPascaBayar.Size = New System.Drawing.Size(102, 30)
        Me.btnPascaBayar.TabIndex = 274
        Me.btnPascaBayar.Text = "Pascabayar"
        Me.btnPascaBayar.UseVisualStyleBackColor = True
        '
        'btnPrabayar
        '
        Me.btnPrabayar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrabayar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrabayar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPrabayar.FlatAppearance.BorderSize = 2
        Me.btnPrabayar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPrabayar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrabayar.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrabayar.Location = New System.Drawing.Point(7, 63)
        Me.btnPrabayar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnPrabayar.Name = "btnPrabayar"
        Me.btnPrabayar.Size = New System.Drawing.Size(101, 30)
        Me.btnPrabayar.TabIndex = 273
        Me.btnPrabayar.Text = "Prabayar"
        Me.btnPrabayar.UseVisualStyleBackColor = True
        '
        'btnNewReff_ID_Postpaid
        '
        Me.btnNewReff_ID_Postpaid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNewReff_ID_Postpaid.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNewReff_ID_Postpaid.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnNewReff_ID_Postpaid.FlatAppearance.BorderSize = 2
        Me.btnNewReff_ID_Postpaid.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnNewReff_ID_Postpaid.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewReff_ID_Postpaid.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewReff_ID_Postpaid.Image = CType(resources.GetObject("btnNewReff_ID_Postpaid.Image"), System.Drawing.Image)
        Me.btnNewReff_ID_Postpaid.Location = New System.Drawing.Point(194, 454)
        Me.btnNewReff_ID_Postpaid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnNewReff_ID_Postpaid.Name = "btnNewReff_ID_Postpaid"
        Me.btnNewReff_ID_Postpaid.Size = New System.Drawing.Size(42, 27)
        Me.btnNewReff_ID_Postpaid.TabIndex = 259
        Me.btnNewReff_ID_Postpaid.UseVisualStyleBackColor = True
        '
        'btnNewReff_ID
        '
        Me.btnNewReff_ID.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNewReff_ID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNewReff_ID.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnNewReff_ID.FlatAppearance.BorderSize = 2
        Me.btnNewReff_ID.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnNewReff_ID.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewReff_ID.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewReff_ID.Image = CType(resources.GetObject("btnNewReff_ID.Image"), System.Drawing.Image)
        Me.btnNewReff_ID.Location = New System.Drawing.Point(142, 454)
        Me.btnNewReff_ID.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnNewReff_ID.Name = "btnNewReff_ID"
        Me.btnNewReff_ID.Size = New System.Drawing.Size(42, 27)
        Me.btnNewReff_ID.TabIndex = 258
        Me.btnNewReff_ID.UseVisualStyleBackColor = True
        '
        'btnReload
        '
        Me.btnReload.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReload.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.btnReload.FlatAppearance.BorderSize = 2
        Me.btnReload.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.btnReload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReload.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReload.Location = New System.Drawing.Point(204, 15)
        Me.btnReload.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnReload.Name = "btnReload"
        Me.btnReload.Size = New System.Drawing.Size(170, 28)
        Me.btnReload.TabIndex = 256
        Me.btnReload.Text = "Relaod Pricelist"
        Me.btnReload.UseVisualStyleBackColor = True
        '
        'btnDeposit
        '
        Me.btnDeposit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeposit.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.btnDeposit.FlatAppearance.BorderSize = 2
        Me.btnDeposit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.btnDeposit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeposit.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeposit.Location = New System.Drawing.Point(7, 15)
        Me.btnDeposit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnDeposit.Name = "btnDeposit"
        Me.btnDeposit.Size = New System.Drawing.Size(190, 28)
        Me.btnDeposit.TabIndex = 23
        Me.btnDeposit.Text = "Topup Deposit"
        Me.btnDeposit.UseVisualStyleBackColor = True
        '
        'cboTipe
        '
        Me.cboTipe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipe.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTipe.FormattingEnabled = True
        Me.cboTipe.Location = New System.Drawing.Point(6, 138)
        Me.cboTipe.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cboTipe.Name = "cboTipe"
        Me.cboTipe.Size = New System.Drawing.Size(368, 27)
        Me.cboTipe.TabIndex = 13
        '
        'btnCheckBalance
        '
        Me.btnCheckBalance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCheckBalance.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCheckBalance.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCheckBalance.FlatAppearance.BorderSize = 2
        Me.btnCheckBalance.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCheckBalance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCheckBalance.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckBalance.Location = New System.Drawing.Point(213, 225)
        Me.btnCheckBalance.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCheckBalance.Name = "btnCheckBalance"
        Me.btnCheckBalance.Size = New System.Drawing.Size(160, 42)
        Me.btnCheckBalance.TabIndex = 0
        Me.btnCheckBalance.Text = "Check Balance"
        Me.btnCheckBalance.UseVisualStyleBackColor = True
        '
        'btnPay
        '
        Me.btnPay.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPay.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPay.FlatAppearance.BorderSize = 2
        Me.btnPay.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPay.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPay.Location = New System.Drawing.Point(163, 277)
        Me.btnPay.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnPay.Name = "btnPay"
        Me.btnPay.Size = New System.Drawing.Size(211, 34)
        Me.btnPay.TabIndex = 19
        Me.btnPay.Text = "Bayar/Cek Status Postpaid"
        Me.btnPay.UseVisualStyleBackColor = True
        '
        'btnPriceList
        '
        Me.btnPriceList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPriceList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPriceList.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPriceList.FlatAppearance.BorderSize = 2
        Me.btnPriceList.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPriceList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPriceList.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPriceList.Image = CType(resources.GetObject("btnPriceList.Image"), System.Drawing.Image)
        Me.btnPriceList.Location = New System.Drawing.Point(331, 192)
        Me.btnPriceList.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnPriceList.Name = "btnPriceList"
        Me.btnPriceList.Size = New System.Drawing.Size(42, 28)
        Me.btnPriceList.TabIndex = 2
        Me.btnPriceList.UseVisualStyleBackColor = True
        '
        'lblPhone
        '
        Me.lblPhone.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhone.Location = New System.Drawing.Point(6, 170)
        Me.lblPhone.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(191, 21)
        Me.lblPhone.TabIndex = 16
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnTopup
        '
        Me.btnTopup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTopup.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnTopup.FlatAppearance.BorderSize = 2
        Me.btnTopup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnTopup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTopup.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTopup.Location = New System.Drawing.Point(6, 225)
        Me.btnTopup.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnTopup.Name = "btnTopup"
        Me.btnTopup.Size = New System.Drawing.Size(199, 42)
        Me.btnTopup.TabIndex = 6
        Me.btnTopup.Text = "Beli"
        Me.btnTopup.UseVisualStyleBackColor = True
        '
        'lblKodePulsa
        '
        Me.lblKodePulsa.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKodePulsa.Location = New System.Drawing.Point(219, 169)
        Me.lblKodePulsa.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblKodePulsa.Name = "lblKodePulsa"
        Me.lblKodePulsa.Size = New System.Drawing.Size(144, 21)
        Me.lblKodePulsa.TabIndex = 15
        Me.lblKodePulsa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCek
        '
        Me.btnCek.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCek.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCek.FlatAppearance.BorderSize = 2
        Me.btnCek.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCek.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCek.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCek.Location = New System.Drawing.Point(6, 277)
        Me.btnCek.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCek.Name = "btnCek"
        Me.btnCek.Size = New System.Drawing.Size(149, 34)
        Me.btnCek.TabIndex = 9
        Me.btnCek.Text = "Cek Status Prepaid"
        Me.btnCek.UseVisualStyleBackColor = True
        '
        'txtNumber
        '
        Me.txtNumber.BackColor = System.Drawing.Color.Black
        Me.txtNumber.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumber.ForeColor = System.Drawing.Color.White
        Me.txtNumber.Location = New System.Drawing.Point(6, 192)
        Me.txtNumber.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(199, 27)
        Me.txtNumber.TabIndex = 10
        '
        'txtKodePulsa
        '
        Me.txtKodePulsa.BackColor = System.Drawing.Color.Black
        Me.txtKodePulsa.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKodePulsa.ForeColor = System.Drawing.Color.White
        Me.txtKodePulsa.Location = New System.Drawing.Point(213, 192)
        Me.txtKodePulsa.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtKodePulsa.Name = "txtKodePulsa"
        Me.txtKodePulsa.Size = New System.Drawing.Size(110, 27)
        Me.txtKodePulsa.TabIndex = 11
        '
        'txtReff_ID
        '
        Me.txtReff_ID.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtReff_ID.Enabled = False
        Me.txtReff_ID.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReff_ID.Location = New System.Drawing.Point(6, 454)
        Me.txtReff_ID.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtReff_ID.Name = "txtReff_ID"
        Me.txtReff_ID.Size = New System.Drawing.Size(130, 27)
        Me.txtReff_ID.TabIndex = 8
        Me.txtReff_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtReff_ID_Postpaid
        '
        Me.txtReff_ID_Postpaid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReff_ID_Postpaid.Enabled = False
        Me.txtReff_ID_Postpaid.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReff_ID_Postpaid.Location = New System.Drawing.Point(244, 454)
        Me.txtReff_ID_Postpaid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtReff_ID_Postpaid.Name = "txtReff_ID_Postpaid"
        Me.txtReff_ID_Postpaid.Size = New System.Drawing.Size(130, 27)
        Me.txtReff_ID_Postpaid.TabIndex = 20
        Me.txtReff_ID_Postpaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RTBResponse
        '
        Me.RTBResponse.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTBResponse.BackColor = System.Drawing.Color.Black
        Me.RTBResponse.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTBResponse.ForeColor = System.Drawing.Color.White
        Me.RTBResponse.Location = New System.Drawing.Point(4, 320)
        Me.RTBResponse.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RTBResponse.Name = "RTBResponse"
        Me.RTBResponse.Size = New System.Drawing.Size(372, 118)
        Me.RTBResponse.TabIndex = 3
        Me.RTBResponse.TabStop = False
        Me.RTBResponse.Text = ""
        '
        'TimerConnection
        '
        Me.TimerConnection.Interval = 500
        '
        'grpSales
        '
        Me.grpSales.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSales.Controls.Add(Me.DGX)
        Me.grpSales.Controls.Add(Me.Label13)
        Me.grpSales.Controls.Add(Me.grpDokter)
        Me.grpSales.Controls.Add(Me.GrpMember)
        Me.grpSales.Controls.Add(Me.cboSatuan)
        Me.grpSales.Controls.Add(Me.Label2)
        Me.grpSales.Controls.Add(Me.chkQty)
        Me.grpSales.Controls.Add(Me.cboLocation)
        Me.grpSales.Controls.Add(Me.chkDisc)
        Me.grpSales.Controls.Add(Me.txtQty)
        Me.grpSales.Controls.Add(Me.txtSatuanGrosir)
        Me.grpSales.Controls.Add(Me.Label3)
        Me.grpSales.Controls.Add(Me.txtHarga)
        Me.grpSales.Controls.Add(Me.Label5)
        Me.grpSales.Controls.Add(Me.Label4)
        Me.grpSales.Controls.Add(Me.txtKodeBarang)
        Me.grpSales.Controls.Add(Me.txtDisc)
        Me.grpSales.Controls.Add(Me.Label10)
        Me.grpSales.Controls.Add(Me.txtNamaBarang)
        Me.grpSales.Controls.Add(Me.Label21)
        Me.grpSales.Controls.Add(Me.rdoPercent)
        Me.grpSales.Controls.Add(Me.rdoRP)
        Me.grpSales.Controls.Add(Me.txtSatuanStandard)
        Me.grpSales.Controls.Add(Me.txtDisc2)
        Me.grpSales.Controls.Add(Me.DGX_Customer)
        Me.grpSales.Controls.Add(Me.lblUserName)
        Me.grpSales.Controls.Add(Me.GroupBox)
        Me.grpSales.Controls.Add(Me.btnClose)
        Me.grpSales.Controls.Add(Me.btnCancel)
        Me.grpSales.Controls.Add(Me.btnCariBarang)
        Me.grpSales.Controls.Add(Me.Label12)
        Me.grpSales.Controls.Add(Me.Label11)
        Me.grpSales.Controls.Add(Me.Label14)
        Me.grpSales.Controls.Add(Me.lblUserID)
        Me.grpSales.Controls.Add(Me.grpInfo)
        Me.grpSales.Controls.Add(Me.txtAlamatDokter)
        Me.grpSales.Location = New System.Drawing.Point(0, 161)
        Me.grpSales.Name = "grpSales"
        Me.grpSales.Size = New System.Drawing.Size(1111, 491)
        Me.grpSales.TabIndex = 253
        Me.grpSales.TabStop = False
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(715, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 16)
        Me.Label13.TabIndex = 257
        Me.Label13.Text = "Satuan"
        '
        'grpDokter
        '
        Me.grpDokter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDokter.BackColor = System.Drawing.Color.White
        Me.grpDokter.Controls.Add(Me.Label29)
        Me.grpDokter.Controls.Add(Me.btnFindDokter)
        Me.grpDokter.Controls.Add(Me.txtNamaDokter)
        Me.grpDokter.Location = New System.Drawing.Point(729, 383)
        Me.grpDokter.Name = "grpDokter"
        Me.grpDokter.Size = New System.Drawing.Size(376, 46)
        Me.grpDokter.TabIndex = 148
        Me.grpDokter.TabStop = False
        '
        'Label29
        '
        Me.Label29.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label29.Location = New System.Drawing.Point(6, 17)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(47, 17)
        Me.Label29.TabIndex = 149
        Me.Label29.Text = "Dokter"
        '
        'btnFindDokter
        '
        Me.btnFindDokter.BackColor = System.Drawing.Color.OrangeRed
        Me.btnFindDokter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFindDokter.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindDokter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFindDokter.Location = New System.Drawing.Point(259, 9)
        Me.btnFindDokter.Name = "btnFindDokter"
        Me.btnFindDokter.Size = New System.Drawing.Size(108, 31)
        Me.btnFindDokter.TabIndex = 148
        Me.btnFindDokter.Text = "F8 : Cari Dokter"
        Me.btnFindDokter.UseVisualStyleBackColor = False
        '
        'txtNamaDokter
        '
        Me.txtNamaDokter.Enabled = False
        Me.txtNamaDokter.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold)
        Me.txtNamaDokter.Location = New System.Drawing.Point(67, 11)
        Me.txtNamaDokter.MaxLength = 8
        Me.txtNamaDokter.Name = "txtNamaDokter"
        Me.txtNamaDokter.Size = New System.Drawing.Size(186, 29)
        Me.txtNamaDokter.TabIndex = 147
        '
        'cboSatuan
        '
        Me.cboSatuan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSatuan.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboSatuan.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSatuan.BackColor = System.Drawing.SystemColors.MenuText
        Me.cboSatuan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSatuan.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold)
        Me.cboSatuan.ForeColor = System.Drawing.Color.White
        Me.cboSatuan.FormattingEnabled = True
        Me.cboSatuan.Location = New System.Drawing.Point(718, 31)
        Me.cboSatuan.MaxDropDownItems = 20
        Me.cboSatuan.Name = "cboSatuan"
        Me.cboSatuan.Size = New System.Drawing.Size(118, 31)
        Me.cboSatuan.TabIndex = 256
        '
        'DGX_Customer
        '
        Me.DGX_Customer.AllowUserToAddRows = False
        Me.DGX_Customer.AllowUserToDeleteRows = False
        Me.DGX_Customer.AllowUserToOrderColumns = True
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGX_Customer.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle15
        Me.DGX_Customer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGX_Customer.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGX_Customer.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGX_Customer.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.DGX_Customer.ColumnHeadersHeight = 30
        Me.DGX_Customer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGX_Customer.DefaultCellStyle = DataGridViewCellStyle17
        Me.DGX_Customer.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DGX_Customer.Location = New System.Drawing.Point(857, 70)
        Me.DGX_Customer.Name = "DGX_Customer"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGX_Customer.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.DGX_Customer.RowHeadersVisible = False
        Me.DGX_Customer.RowHeadersWidth = 35
        Me.DGX_Customer.Size = New System.Drawing.Size(254, 365)
        Me.DGX_Customer.TabIndex = 253
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(412, 540)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(45, 44)
        Me.btnClose.TabIndex = 112
        Me.btnClose.Text = "&Tutup"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(536, 571)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(45, 20)
        Me.btnCancel.TabIndex = 132
        Me.btnCancel.Text = "Batal"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Visible = False
        '
        'btnCariBarang
        '
        Me.btnCariBarang.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCariBarang.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCariBarang.Image = CType(resources.GetObject("btnCariBarang.Image"), System.Drawing.Image)
        Me.btnCariBarang.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCariBarang.Location = New System.Drawing.Point(548, 678)
        Me.btnCariBarang.Name = "btnCariBarang"
        Me.btnCariBarang.Size = New System.Drawing.Size(77, 26)
        Me.btnCariBarang.TabIndex = 136
        Me.btnCariBarang.Text = "F5 : Cari"
        Me.btnCariBarang.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCariBarang.UseVisualStyleBackColor = True
        Me.btnCariBarang.Visible = False
        '
        'txtAlamatDokter
        '
        Me.txtAlamatDokter.Enabled = False
        Me.txtAlamatDokter.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAlamatDokter.Location = New System.Drawing.Point(664, 851)
        Me.txtAlamatDokter.Name = "txtAlamatDokter"
        Me.txtAlamatDokter.Size = New System.Drawing.Size(184, 25)
        Me.txtAlamatDokter.TabIndex = 255
        Me.txtAlamatDokter.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TimerConnect
        '
        Me.TimerConnect.Interval = 500
        '
        'TimerDisconnect
        '
        Me.TimerDisconnect.Interval = 500
        '
        'ContextMenuListrik
        '
        Me.ContextMenuListrik.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuListrik.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReprint})
        Me.ContextMenuListrik.Name = "ContextMenuListrik"
        Me.ContextMenuListrik.Size = New System.Drawing.Size(113, 26)
        '
        'mnuReprint
        '
        Me.mnuReprint.Name = "mnuReprint"
        Me.mnuReprint.Size = New System.Drawing.Size(112, 22)
        Me.mnuReprint.Text = "Reprint"
        '
        'lblPersen
        '
        Me.lblPersen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPersen.Font = New System.Drawing.Font("Segoe UI", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPersen.Location = New System.Drawing.Point(709, 128)
        Me.lblPersen.Name = "lblPersen"
        Me.lblPersen.Size = New System.Drawing.Size(103, 25)
        Me.lblPersen.TabIndex = 254
        Me.lblPersen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TimerCekStatus
        '
        Me.TimerCekStatus.Interval = 2000
        '
        'ToolTip
        '
        Me.ToolTip.UseAnimation = False
        Me.ToolTip.UseFading = False
        '
        'Sales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(1111, 654)
        Me.Controls.Add(Me.GroupHead)
        Me.Controls.Add(Me.SmallStatusStrip)
        Me.Controls.Add(Me.cboSalesman)
        Me.Controls.Add(Me.btnPending)
        Me.Controls.Add(Me.lblNaper)
        Me.Controls.Add(Me.cboHarga)
        Me.Controls.Add(Me.txtTotalHPP)
        Me.Controls.Add(Me.txtAlamat)
        Me.Controls.Add(Me.txtJurnal_ID)
        Me.Controls.Add(Me.txtHPP)
        Me.Controls.Add(Me.lblSubtotal)
        Me.Controls.Add(Me.lblPersen)
        Me.Controls.Add(Me.grpMoPul)
        Me.Controls.Add(Me.grpSales)
        Me.Controls.Add(Me.MenuStrip)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "Sales"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PENJUALAN"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.GrpMember.ResumeLayout(False)
        Me.GrpMember.PerformLayout()
        Me.grpInfo.ResumeLayout(False)
        Me.grpInfo.PerformLayout()
        CType(Me.DGX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SmallStatusStrip.ResumeLayout(False)
        Me.SmallStatusStrip.PerformLayout()
        Me.GroupHead.ResumeLayout(False)
        Me.GroupHead.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMoPul.ResumeLayout(False)
        Me.grpMoPul.PerformLayout()
        Me.grpSales.ResumeLayout(False)
        Me.grpSales.PerformLayout()
        Me.grpDokter.ResumeLayout(False)
        Me.grpDokter.PerformLayout()
        CType(Me.DGX_Customer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuListrik.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
