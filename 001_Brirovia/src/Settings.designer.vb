Partial Class Settings
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.txtTheme = New System.Windows.Forms.TextBox()
        Me.txtTerminal = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.SwitchMultiLocation = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cboAkun = New System.Windows.Forms.ComboBox()
        Me.SwitchUpdate = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.lblUpdate = New System.Windows.Forms.Label()
        Me.cboFaktur = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.cboLocation = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cboLayout = New System.Windows.Forms.ComboBox()
        Me.btnTest = New System.Windows.Forms.Button()
        Me.SwitchPD = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.txtPortName = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cboPrinterFaktur = New System.Windows.Forms.ComboBox()
        Me.SwitchDisc = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.SwitchQty = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.SwitchPrice = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.SwitchPrint = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.SwitchCust_Based = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.SwitchPPN = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.SwitchJasa = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.chkDrawer = New System.Windows.Forms.CheckBox()
        Me.txtDrawCode = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cboPrinter = New System.Windows.Forms.ComboBox()
        Me.btnOpen3 = New System.Windows.Forms.Button()
        Me.txtBackImage = New System.Windows.Forms.TextBox()
        Me.txtWidth = New System.Windows.Forms.Label()
        Me.cboWidth = New System.Windows.Forms.ComboBox()
        Me.btnOpen2 = New System.Windows.Forms.Button()
        Me.txtBackup = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMaxDisc = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtRatio_HG = New System.Windows.Forms.TextBox()
        Me.txtRatio_HJ = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cboStyle = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboDisc = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.cboNota = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtUsaha = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnColor = New System.Windows.Forms.Button()
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.txtDatasource = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.SP = New System.IO.Ports.SerialPort(Me.components)
        Me.TabSetting = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.chkPrintPPNBefore = New System.Windows.Forms.CheckBox()
        Me.chkLokasiNotaPos = New System.Windows.Forms.CheckBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtPPN = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.SwitchKasir = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.SwitchDSN = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.SwitchCS = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.cboDataAwal = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.SwitchAutoUpdate = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.SwitchSatuan = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.SwitchPrice2 = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.cboSaleEmptyStock = New System.Windows.Forms.ComboBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.SwitchSplitBKP = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.txtPembulatan = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.cboReset = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtRatio_HGS = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.SwitchSales_Under_HPP = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.SwitchCSP = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.SwitchHPP = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.txtLimitSalesList = New System.Windows.Forms.TextBox()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.SwitchShow_CustList_Sales = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.SwitchRemind_Piutang = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.SwitchOtorizeOnCancel = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.switchDiscount_Akhir = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.SwitchCustomer_Search = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.SwitchImage = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.switchAuto_Grosir = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtCharge = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtJT_POS = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.cboTagWidth = New System.Windows.Forms.ComboBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.cboPrinterPriceTag = New System.Windows.Forms.ComboBox()
        Me.chkAutocut = New System.Windows.Forms.CheckBox()
        Me.chkOpenDrawer = New System.Windows.Forms.CheckBox()
        Me.chkDirectPrint2 = New System.Windows.Forms.CheckBox()
        Me.chkDirectPrint = New System.Windows.Forms.CheckBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.cboBarcodeFont = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.cboPrinterBarcode = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.SwitchDouble = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.SwitchRelayServer = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.btnSync = New System.Windows.Forms.Button()
        Me.btnOnlineServer = New System.Windows.Forms.Button()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.SwitchAutoUpload = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.SwitchSemiOnlineDB = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.lblBatas = New System.Windows.Forms.Label()
        Me.txtBatas_Pencarian = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.SwitchBatasi_Pencarian = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.SwitchStock = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.SwitchPopulateCombo = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.SwitchFaster = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.txtOnlineDatabase = New System.Windows.Forms.TextBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.btnCari = New System.Windows.Forms.Button()
        Me.txtKodePerpanjang = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.chkPoint = New System.Windows.Forms.CheckBox()
        Me.txtPoint_Conversion = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.chkTelegramReportPerTransaksi = New System.Windows.Forms.CheckBox()
        Me.chkTelegramAutorizeTukarPoint = New System.Windows.Forms.CheckBox()
        Me.chkTelegram_CardPiutang = New System.Windows.Forms.CheckBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.chkTelegramAutorizeStockOpname = New System.Windows.Forms.CheckBox()
        Me.txtTelegramInterval = New System.Windows.Forms.TextBox()
        Me.chkTelegramAutorizePenggunaanStock = New System.Windows.Forms.CheckBox()
        Me.chkHistoryCancel = New System.Windows.Forms.CheckBox()
        Me.btnInstallBOT = New System.Windows.Forms.Button()
        Me.chkTelegramAutorizeKredit = New System.Windows.Forms.CheckBox()
        Me.chkTelegramAutorize = New System.Windows.Forms.CheckBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.btnReciever = New System.Windows.Forms.Button()
        Me.chkTelegram_Report = New System.Windows.Forms.CheckBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.txtTelegramUser = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.txtTelegramToken = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.txtEMoneyUpselling = New System.Windows.Forms.TextBox()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.txtMoPulUser = New System.Windows.Forms.TextBox()
        Me.txtMoPulKey = New System.Windows.Forms.TextBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.txtPulsaUpselling = New System.Windows.Forms.TextBox()
        Me.txtPostpaidUpselling = New System.Windows.Forms.TextBox()
        Me.txtPLNUpselling = New System.Windows.Forms.TextBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.cboProviderPPOB = New System.Windows.Forms.ComboBox()
        Me.txtOtherUpselling = New System.Windows.Forms.TextBox()
        Me.grpServerPulsa = New System.Windows.Forms.GroupBox()
        Me.LabelSPUrl = New System.Windows.Forms.Label()
        Me.txtServerPulsaURL = New System.Windows.Forms.TextBox()
        Me.LabelSPAgen = New System.Windows.Forms.Label()
        Me.txtServerPulsaKodeAgen = New System.Windows.Forms.TextBox()
        Me.LabelSPAkses = New System.Windows.Forms.Label()
        Me.txtServerPulsaKodeAkses = New System.Windows.Forms.TextBox()
        Me.btnAktifkanPPOB = New System.Windows.Forms.Button()
        Me.btnSetorSaldo = New System.Windows.Forms.Button()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.txtPPNPrintVal = New System.Windows.Forms.TextBox()
        Me.chkPrintPPN = New System.Windows.Forms.CheckBox()
        Me.chkKTPNPWP = New System.Windows.Forms.CheckBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.txtPageLenght = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtLF_Medium = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.txtCPL_Medium = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.txtIPPSO = New System.Windows.Forms.TextBox()
        Me.txtLenNama_Medium = New System.Windows.Forms.TextBox()
        Me.txtIPP_Medium = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtLF_MediumSmall = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.txtCPL_M_Small = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.txtIPP_M_Small = New System.Windows.Forms.TextBox()
        Me.txtLenNama_M_Small = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.txtCPL_Small = New System.Windows.Forms.TextBox()
        Me.TabOther = New System.Windows.Forms.TabPage()
        Me.chkKomisi = New System.Windows.Forms.CheckBox()
        Me.chkProduksi = New System.Windows.Forms.CheckBox()
        Me.chkKontraktor = New System.Windows.Forms.CheckBox()
        Me.cboJamTutup = New System.Windows.Forms.ComboBox()
        Me.chkApotek = New System.Windows.Forms.CheckBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.TabSetting.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.grpServerPulsa.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabOther.SuspendLayout()
        Me.SuspendLayout()
        'txtTheme
        Me.txtTheme.Enabled = False
        Me.txtTheme.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTheme.Location = New System.Drawing.Point(227, 224)
        Me.txtTheme.Name = "txtTheme"
        Me.txtTheme.Size = New System.Drawing.Size(162, 22)
        Me.txtTheme.TabIndex = 257
        'txtTerminal
        Me.txtTerminal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTerminal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTerminal.Location = New System.Drawing.Point(164, 69)
        Me.txtTerminal.MaxLength = 2
        Me.txtTerminal.Name = "txtTerminal"
        Me.txtTerminal.Size = New System.Drawing.Size(45, 22)
        Me.txtTerminal.TabIndex = 255
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(16, 69)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(73, 17)
        Me.Label34.TabIndex = 254
        Me.Label34.Text = "Terminal ID"
        'SwitchMultiLocation
        Me.SwitchMultiLocation.BackgroundStyle.Class = ""
        Me.SwitchMultiLocation.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchMultiLocation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchMultiLocation.Location = New System.Drawing.Point(164, 146)
        Me.SwitchMultiLocation.Name = "SwitchMultiLocation"
        Me.SwitchMultiLocation.Size = New System.Drawing.Size(55, 17)
        Me.SwitchMultiLocation.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchMultiLocation.TabIndex = 253
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(16, 149)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(90, 17)
        Me.Label19.TabIndex = 252
        Me.Label19.Text = "Multi Location"
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(15, 121)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(74, 17)
        Me.Label18.TabIndex = 251
        Me.Label18.Text = "Default Kas"
        'cboAkun
        Me.cboAkun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAkun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAkun.FormattingEnabled = True
        Me.cboAkun.Location = New System.Drawing.Point(164, 117)
        Me.cboAkun.Name = "cboAkun"
        Me.cboAkun.Size = New System.Drawing.Size(162, 21)
        Me.cboAkun.TabIndex = 250
        'SwitchUpdate
        Me.SwitchUpdate.BackgroundStyle.Class = ""
        Me.SwitchUpdate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchUpdate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchUpdate.Location = New System.Drawing.Point(217, 191)
        Me.SwitchUpdate.Name = "SwitchUpdate"
        Me.SwitchUpdate.Size = New System.Drawing.Size(55, 17)
        Me.SwitchUpdate.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchUpdate.TabIndex = 249
        'lblUpdate
        Me.lblUpdate.AutoSize = True
        Me.lblUpdate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdate.Location = New System.Drawing.Point(6, 191)
        Me.lblUpdate.Name = "lblUpdate"
        Me.lblUpdate.Size = New System.Drawing.Size(146, 17)
        Me.lblUpdate.TabIndex = 248
        Me.lblUpdate.Text = "Update Harga On Sales"
        'cboFaktur
        Me.cboFaktur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFaktur.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFaktur.FormattingEnabled = True
        Me.cboFaktur.Location = New System.Drawing.Point(129, 66)
        Me.cboFaktur.Name = "cboFaktur"
        Me.cboFaktur.Size = New System.Drawing.Size(91, 21)
        Me.cboFaktur.TabIndex = 247
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(7, 68)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(84, 17)
        Me.Label33.TabIndex = 246
        Me.Label33.Text = "Kertas Faktur"
        'cboLocation
        Me.cboLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLocation.FormattingEnabled = True
        Me.cboLocation.Location = New System.Drawing.Point(164, 169)
        Me.cboLocation.Name = "cboLocation"
        Me.cboLocation.Size = New System.Drawing.Size(94, 21)
        Me.cboLocation.TabIndex = 245
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(16, 176)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(102, 17)
        Me.Label32.TabIndex = 244
        Me.Label32.Text = "Default Location"
        'cboLayout
        Me.cboLayout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLayout.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLayout.FormattingEnabled = True
        Me.cboLayout.Location = New System.Drawing.Point(395, 251)
        Me.cboLayout.Name = "cboLayout"
        Me.cboLayout.Size = New System.Drawing.Size(83, 21)
        Me.cboLayout.TabIndex = 241
        'btnTest
        Me.btnTest.AutoSize = True
        Me.btnTest.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTest.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTest.Location = New System.Drawing.Point(226, 265)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(81, 23)
        Me.btnTest.TabIndex = 240
        Me.btnTest.Text = "Test Port"
        Me.btnTest.UseVisualStyleBackColor = True
        'SwitchPD
        Me.SwitchPD.BackgroundStyle.Class = ""
        Me.SwitchPD.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchPD.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchPD.Location = New System.Drawing.Point(129, 244)
        Me.SwitchPD.Name = "SwitchPD"
        Me.SwitchPD.Size = New System.Drawing.Size(55, 17)
        Me.SwitchPD.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchPD.TabIndex = 239
        'txtPortName
        Me.txtPortName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPortName.Location = New System.Drawing.Point(129, 266)
        Me.txtPortName.MaxLength = 50
        Me.txtPortName.Name = "txtPortName"
        Me.txtPortName.Size = New System.Drawing.Size(91, 22)
        Me.txtPortName.TabIndex = 238
        'Label30
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(5, 271)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(66, 17)
        Me.Label30.TabIndex = 237
        Me.Label30.Text = "COM Port"
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(6, 244)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(79, 17)
        Me.Label31.TabIndex = 236
        Me.Label31.Text = "Pole Display"
        'Label29
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(6, 283)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(114, 17)
        Me.Label29.TabIndex = 229
        Me.Label29.Text = "Jual Stock Kosong"
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(6, 121)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(85, 17)
        Me.Label28.TabIndex = 228
        Me.Label28.Text = "Printer Faktur"
        'cboPrinterFaktur
        Me.cboPrinterFaktur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrinterFaktur.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPrinterFaktur.FormattingEnabled = True
        Me.cboPrinterFaktur.Location = New System.Drawing.Point(129, 120)
        Me.cboPrinterFaktur.Name = "cboPrinterFaktur"
        Me.cboPrinterFaktur.Size = New System.Drawing.Size(215, 21)
        Me.cboPrinterFaktur.TabIndex = 227
        'SwitchDisc
        Me.SwitchDisc.BackgroundStyle.Class = ""
        Me.SwitchDisc.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchDisc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchDisc.Location = New System.Drawing.Point(217, 139)
        Me.SwitchDisc.Name = "SwitchDisc"
        Me.SwitchDisc.Size = New System.Drawing.Size(55, 17)
        Me.SwitchDisc.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchDisc.TabIndex = 226
        'SwitchQty
        Me.SwitchQty.BackgroundStyle.Class = ""
        Me.SwitchQty.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchQty.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchQty.Location = New System.Drawing.Point(217, 116)
        Me.SwitchQty.Name = "SwitchQty"
        Me.SwitchQty.Size = New System.Drawing.Size(55, 17)
        Me.SwitchQty.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchQty.TabIndex = 225
        'SwitchPrice
        Me.SwitchPrice.BackgroundStyle.Class = ""
        Me.SwitchPrice.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchPrice.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchPrice.Location = New System.Drawing.Point(217, 91)
        Me.SwitchPrice.Name = "SwitchPrice"
        Me.SwitchPrice.Size = New System.Drawing.Size(55, 17)
        Me.SwitchPrice.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchPrice.TabIndex = 224
        'SwitchPrint
        Me.SwitchPrint.BackgroundStyle.Class = ""
        Me.SwitchPrint.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchPrint.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchPrint.Location = New System.Drawing.Point(217, 66)
        Me.SwitchPrint.Name = "SwitchPrint"
        Me.SwitchPrint.Size = New System.Drawing.Size(55, 17)
        Me.SwitchPrint.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchPrint.TabIndex = 223
        'SwitchCust_Based
        Me.SwitchCust_Based.BackgroundStyle.Class = ""
        Me.SwitchCust_Based.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchCust_Based.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchCust_Based.Location = New System.Drawing.Point(217, 20)
        Me.SwitchCust_Based.Name = "SwitchCust_Based"
        Me.SwitchCust_Based.Size = New System.Drawing.Size(55, 17)
        Me.SwitchCust_Based.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchCust_Based.TabIndex = 222
        'SwitchPPN
        Me.SwitchPPN.BackgroundStyle.Class = ""
        Me.SwitchPPN.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchPPN.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchPPN.Location = New System.Drawing.Point(164, 46)
        Me.SwitchPPN.Name = "SwitchPPN"
        Me.SwitchPPN.Size = New System.Drawing.Size(55, 17)
        Me.SwitchPPN.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchPPN.TabIndex = 221
        'SwitchJasa
        Me.SwitchJasa.BackgroundStyle.Class = ""
        Me.SwitchJasa.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchJasa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchJasa.Location = New System.Drawing.Point(164, 94)
        Me.SwitchJasa.Name = "SwitchJasa"
        Me.SwitchJasa.Size = New System.Drawing.Size(55, 17)
        Me.SwitchJasa.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchJasa.TabIndex = 181
        'chkDrawer
        Me.chkDrawer.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDrawer.Location = New System.Drawing.Point(130, 294)
        Me.chkDrawer.Name = "chkDrawer"
        Me.chkDrawer.Size = New System.Drawing.Size(191, 36)
        Me.chkDrawer.TabIndex = 220
        Me.chkDrawer.Text = "Buka Cash Drawer Tanpa Cetak"
        Me.chkDrawer.UseVisualStyleBackColor = True
        'txtDrawCode
        Me.txtDrawCode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDrawCode.Location = New System.Drawing.Point(187, 482)
        Me.txtDrawCode.Name = "txtDrawCode"
        Me.txtDrawCode.Size = New System.Drawing.Size(67, 22)
        Me.txtDrawCode.TabIndex = 216
        Me.txtDrawCode.Visible = False
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(6, 94)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(74, 17)
        Me.Label24.TabIndex = 215
        Me.Label24.Text = "Printer POS"
        'cboPrinter
        Me.cboPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrinter.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPrinter.FormattingEnabled = True
        Me.cboPrinter.Location = New System.Drawing.Point(129, 93)
        Me.cboPrinter.Name = "cboPrinter"
        Me.cboPrinter.Size = New System.Drawing.Size(215, 21)
        Me.cboPrinter.TabIndex = 214
        'btnOpen3
        Me.btnOpen3.Location = New System.Drawing.Point(359, 250)
        Me.btnOpen3.Name = "btnOpen3"
        Me.btnOpen3.Size = New System.Drawing.Size(30, 22)
        Me.btnOpen3.TabIndex = 213
        Me.btnOpen3.Text = "..."
        Me.btnOpen3.UseVisualStyleBackColor = True
        'txtBackImage
        Me.txtBackImage.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBackImage.Location = New System.Drawing.Point(164, 250)
        Me.txtBackImage.Name = "txtBackImage"
        Me.txtBackImage.Size = New System.Drawing.Size(189, 22)
        Me.txtBackImage.TabIndex = 212
        'txtWidth
        Me.txtWidth.AutoSize = True
        Me.txtWidth.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidth.Location = New System.Drawing.Point(313, 18)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(30, 17)
        Me.txtWidth.TabIndex = 201
        Me.txtWidth.Text = "mm"
        'cboWidth
        Me.cboWidth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWidth.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboWidth.FormattingEnabled = True
        Me.cboWidth.Location = New System.Drawing.Point(226, 16)
        Me.cboWidth.Name = "cboWidth"
        Me.cboWidth.Size = New System.Drawing.Size(81, 21)
        Me.cboWidth.TabIndex = 200
        'btnOpen2
        Me.btnOpen2.Location = New System.Drawing.Point(484, 196)
        Me.btnOpen2.Name = "btnOpen2"
        Me.btnOpen2.Size = New System.Drawing.Size(30, 22)
        Me.btnOpen2.TabIndex = 199
        Me.btnOpen2.Text = "..."
        Me.btnOpen2.UseVisualStyleBackColor = True
        'txtBackup
        Me.txtBackup.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBackup.Location = New System.Drawing.Point(164, 196)
        Me.txtBackup.Name = "txtBackup"
        Me.txtBackup.Size = New System.Drawing.Size(314, 22)
        Me.txtBackup.TabIndex = 198
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(17, 198)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 17)
        Me.Label3.TabIndex = 197
        Me.Label3.Text = "Backup Location"
        'txtMaxDisc
        Me.txtMaxDisc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxDisc.Location = New System.Drawing.Point(626, 20)
        Me.txtMaxDisc.Name = "txtMaxDisc"
        Me.txtMaxDisc.Size = New System.Drawing.Size(45, 22)
        Me.txtMaxDisc.TabIndex = 195
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(454, 20)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(119, 17)
        Me.Label22.TabIndex = 194
        Me.Label22.Text = "Maximum Discount"
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(676, 51)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 17)
        Me.Label21.TabIndex = 193
        Me.Label21.Text = "X HPP"
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(675, 79)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(43, 17)
        Me.Label20.TabIndex = 192
        Me.Label20.Text = "X HPP"
        'txtRatio_HG
        Me.txtRatio_HG.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRatio_HG.Location = New System.Drawing.Point(626, 76)
        Me.txtRatio_HG.Name = "txtRatio_HG"
        Me.txtRatio_HG.Size = New System.Drawing.Size(45, 22)
        Me.txtRatio_HG.TabIndex = 189
        'txtRatio_HJ
        Me.txtRatio_HJ.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRatio_HJ.Location = New System.Drawing.Point(626, 48)
        Me.txtRatio_HJ.Name = "txtRatio_HJ"
        Me.txtRatio_HJ.Size = New System.Drawing.Size(45, 22)
        Me.txtRatio_HJ.TabIndex = 188
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(454, 79)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(118, 17)
        Me.Label17.TabIndex = 187
        Me.Label17.Text = "Ratio Harga Grosir"
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(454, 51)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(104, 17)
        Me.Label16.TabIndex = 186
        Me.Label16.Text = "Ratio Harga Jual"
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(16, 94)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(73, 17)
        Me.Label15.TabIndex = 184
        Me.Label15.Text = "Usaha Jasa"
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(17, 46)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(138, 17)
        Me.Label12.TabIndex = 182
        Me.Label12.Text = "Pengusaha Kena Pajak"
        'cboStyle
        Me.cboStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStyle.FormattingEnabled = True
        Me.cboStyle.Location = New System.Drawing.Point(164, 224)
        Me.cboStyle.Name = "cboStyle"
        Me.cboStyle.Size = New System.Drawing.Size(55, 21)
        Me.cboStyle.TabIndex = 181
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 91)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 17)
        Me.Label10.TabIndex = 178
        Me.Label10.Text = "Auto Price"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(17, 251)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 17)
        Me.Label9.TabIndex = 176
        Me.Label9.Text = "Background"
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(17, 228)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 17)
        Me.Label7.TabIndex = 170
        Me.Label7.Text = "Thema"
        'cboDisc
        Me.cboDisc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDisc.FormattingEnabled = True
        Me.cboDisc.Location = New System.Drawing.Point(626, 160)
        Me.cboDisc.Name = "cboDisc"
        Me.cboDisc.Size = New System.Drawing.Size(92, 21)
        Me.cboDisc.TabIndex = 169
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(454, 161)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(115, 17)
        Me.Label4.TabIndex = 168
        Me.Label4.Text = "Standard Discount"
        'btnClose
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.Location = New System.Drawing.Point(718, 456)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(50, 37)
        Me.btnClose.TabIndex = 165
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnClose.UseVisualStyleBackColor = True
        'btnSave
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.Location = New System.Drawing.Point(658, 456)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(54, 37)
        Me.btnSave.TabIndex = 163
        Me.btnSave.Text = "Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSave.UseVisualStyleBackColor = True
        'cboNota
        Me.cboNota.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNota.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNota.FormattingEnabled = True
        Me.cboNota.Location = New System.Drawing.Point(129, 16)
        Me.cboNota.Name = "cboNota"
        Me.cboNota.Size = New System.Drawing.Size(91, 21)
        Me.cboNota.TabIndex = 162
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 139)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 17)
        Me.Label2.TabIndex = 157
        Me.Label2.Text = "Auto Discount"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 116)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 17)
        Me.Label1.TabIndex = 155
        Me.Label1.Text = "Auto Qty"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 17)
        Me.Label5.TabIndex = 147
        Me.Label5.Text = "Kertas Nota POS"
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(6, 66)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 17)
        Me.Label14.TabIndex = 145
        Me.Label14.Text = "Auto Print"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(103, 17)
        Me.Label6.TabIndex = 143
        Me.Label6.Text = "Customer Based"
        'txtUsaha
        Me.txtUsaha.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUsaha.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsaha.Location = New System.Drawing.Point(164, 18)
        Me.txtUsaha.Name = "txtUsaha"
        Me.txtUsaha.Size = New System.Drawing.Size(148, 22)
        Me.txtUsaha.TabIndex = 142
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(123, 17)
        Me.Label13.TabIndex = 141
        Me.Label13.Text = "Nama/Alias Aplikasi"
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(-160, 522)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 17)
        Me.Label11.TabIndex = 180
        Me.Label11.Text = "Atau Pilih tema"
        Me.Label11.Visible = False
        'btnColor
        Me.btnColor.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnColor.Location = New System.Drawing.Point(-173, 520)
        Me.btnColor.Name = "btnColor"
        Me.btnColor.Size = New System.Drawing.Size(107, 23)
        Me.btnColor.TabIndex = 172
        Me.btnColor.Text = "Atur Warna Form"
        Me.btnColor.UseVisualStyleBackColor = True
        Me.btnColor.Visible = False
        'btnOpen
        Me.btnOpen.Location = New System.Drawing.Point(125, 522)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(30, 25)
        Me.btnOpen.TabIndex = 175
        Me.btnOpen.Text = "..."
        Me.btnOpen.UseVisualStyleBackColor = True
        Me.btnOpen.Visible = False
        'txtDatasource
        Me.txtDatasource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDatasource.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDatasource.Location = New System.Drawing.Point(-168, 522)
        Me.txtDatasource.Name = "txtDatasource"
        Me.txtDatasource.Size = New System.Drawing.Size(1032, 25)
        Me.txtDatasource.TabIndex = 174
        Me.txtDatasource.Visible = False
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(-305, 525)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 17)
        Me.Label8.TabIndex = 173
        Me.Label8.Text = "Main Database"
        Me.Label8.Visible = False
        'StyleManager
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        'TabSetting
        Me.TabSetting.Controls.Add(Me.TabPage1)
        Me.TabSetting.Controls.Add(Me.TabPage2)
        Me.TabSetting.Controls.Add(Me.TabPage5)
        Me.TabSetting.Controls.Add(Me.TabPage3)
        Me.TabSetting.Controls.Add(Me.TabPage4)
        Me.TabSetting.Controls.Add(Me.TabPage6)
        Me.TabSetting.Controls.Add(Me.TabPage7)
        Me.TabSetting.Controls.Add(Me.TabPage9)
        Me.TabSetting.Controls.Add(Me.TabPage8)
        Me.TabSetting.Controls.Add(Me.TabOther)
        Me.TabSetting.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabSetting.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabSetting.Location = New System.Drawing.Point(0, 0)
        Me.TabSetting.Name = "TabSetting"
        Me.TabSetting.SelectedIndex = 0
        Me.TabSetting.Size = New System.Drawing.Size(780, 446)
        Me.TabSetting.TabIndex = 258
        'TabPage1
        Me.TabPage1.Controls.Add(Me.chkPrintPPNBefore)
        Me.TabPage1.Controls.Add(Me.chkLokasiNotaPos)
        Me.TabPage1.Controls.Add(Me.Label62)
        Me.TabPage1.Controls.Add(Me.txtPPN)
        Me.TabPage1.Controls.Add(Me.Label63)
        Me.TabPage1.Controls.Add(Me.SwitchKasir)
        Me.TabPage1.Controls.Add(Me.Label52)
        Me.TabPage1.Controls.Add(Me.SwitchDSN)
        Me.TabPage1.Controls.Add(Me.Label51)
        Me.TabPage1.Controls.Add(Me.SwitchCS)
        Me.TabPage1.Controls.Add(Me.Label46)
        Me.TabPage1.Controls.Add(Me.cboDataAwal)
        Me.TabPage1.Controls.Add(Me.Label39)
        Me.TabPage1.Controls.Add(Me.SwitchAutoUpdate)
        Me.TabPage1.Controls.Add(Me.Label38)
        Me.TabPage1.Controls.Add(Me.txtTheme)
        Me.TabPage1.Controls.Add(Me.txtUsaha)
        Me.TabPage1.Controls.Add(Me.SwitchMultiLocation)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.txtTerminal)
        Me.TabPage1.Controls.Add(Me.Label34)
        Me.TabPage1.Controls.Add(Me.SwitchPPN)
        Me.TabPage1.Controls.Add(Me.cboLayout)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.cboAkun)
        Me.TabPage1.Controls.Add(Me.cboLocation)
        Me.TabPage1.Controls.Add(Me.SwitchJasa)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txtBackup)
        Me.TabPage1.Controls.Add(Me.btnOpen2)
        Me.TabPage1.Controls.Add(Me.cboStyle)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.btnOpen3)
        Me.TabPage1.Controls.Add(Me.txtBackImage)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(772, 420)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        'chkPrintPPNBefore
        Me.chkPrintPPNBefore.AutoSize = True
        Me.chkPrintPPNBefore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintPPNBefore.Location = New System.Drawing.Point(339, 48)
        Me.chkPrintPPNBefore.Name = "chkPrintPPNBefore"
        Me.chkPrintPPNBefore.Size = New System.Drawing.Size(152, 17)
        Me.chkPrintPPNBefore.TabIndex = 284
        Me.chkPrintPPNBefore.Text = "Cetak PPN Sebelum Total"
        Me.chkPrintPPNBefore.UseVisualStyleBackColor = True
        'chkLokasiNotaPos
        Me.chkLokasiNotaPos.AutoSize = True
        Me.chkLokasiNotaPos.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLokasiNotaPos.Location = New System.Drawing.Point(239, 146)
        Me.chkLokasiNotaPos.Name = "chkLokasiNotaPos"
        Me.chkLokasiNotaPos.Size = New System.Drawing.Size(193, 17)
        Me.chkLokasiNotaPos.TabIndex = 283
        Me.chkLokasiNotaPos.Text = "Tampilkan Lokasi pada Nota POS"
        Me.chkLokasiNotaPos.UseVisualStyleBackColor = True
        'Label62
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(314, 51)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(19, 17)
        Me.Label62.TabIndex = 270
        Me.Label62.Text = "%"
        'txtPPN
        Me.txtPPN.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPPN.Location = New System.Drawing.Point(263, 46)
        Me.txtPPN.Name = "txtPPN"
        Me.txtPPN.Size = New System.Drawing.Size(45, 22)
        Me.txtPPN.TabIndex = 269
        'Label63
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(225, 46)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(32, 17)
        Me.Label63.TabIndex = 268
        Me.Label63.Text = "PPN"
        'SwitchKasir
        Me.SwitchKasir.BackgroundStyle.Class = ""
        Me.SwitchKasir.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchKasir.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchKasir.Location = New System.Drawing.Point(318, 307)
        Me.SwitchKasir.Name = "SwitchKasir"
        Me.SwitchKasir.Size = New System.Drawing.Size(55, 17)
        Me.SwitchKasir.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchKasir.TabIndex = 267
        'Label52
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(236, 307)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(76, 17)
        Me.Label52.TabIndex = 266
        Me.Label52.Text = "Mode Kasir"
        'SwitchDSN
        Me.SwitchDSN.BackgroundStyle.Class = ""
        Me.SwitchDSN.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchDSN.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchDSN.Location = New System.Drawing.Point(164, 330)
        Me.SwitchDSN.Name = "SwitchDSN"
        Me.SwitchDSN.Size = New System.Drawing.Size(55, 17)
        Me.SwitchDSN.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchDSN.TabIndex = 265
        'Label51
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(17, 330)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(141, 17)
        Me.Label51.TabIndex = 264
        Me.Label51.Text = "Create DSN Every Print"
        'SwitchCS
        Me.SwitchCS.BackgroundStyle.Class = ""
        Me.SwitchCS.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchCS.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchCS.Location = New System.Drawing.Point(383, 94)
        Me.SwitchCS.Name = "SwitchCS"
        Me.SwitchCS.Size = New System.Drawing.Size(55, 17)
        Me.SwitchCS.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchCS.TabIndex = 263
        'Label46
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(236, 94)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(142, 17)
        Me.Label46.TabIndex = 262
        Me.Label46.Text = "Tampilkan Transaksi CS"
        'cboDataAwal
        Me.cboDataAwal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDataAwal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDataAwal.FormattingEnabled = True
        Me.cboDataAwal.Location = New System.Drawing.Point(164, 278)
        Me.cboDataAwal.Name = "cboDataAwal"
        Me.cboDataAwal.Size = New System.Drawing.Size(249, 23)
        Me.cboDataAwal.TabIndex = 261
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(17, 279)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(105, 17)
        Me.Label39.TabIndex = 260
        Me.Label39.Text = "Status Data Awal"
        'SwitchAutoUpdate
        Me.SwitchAutoUpdate.BackgroundStyle.Class = ""
        Me.SwitchAutoUpdate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchAutoUpdate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchAutoUpdate.Location = New System.Drawing.Point(164, 307)
        Me.SwitchAutoUpdate.Name = "SwitchAutoUpdate"
        Me.SwitchAutoUpdate.Size = New System.Drawing.Size(55, 17)
        Me.SwitchAutoUpdate.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchAutoUpdate.TabIndex = 259
        'Label38
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(17, 307)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(113, 17)
        Me.Label38.TabIndex = 258
        Me.Label38.Text = "Automatic Update"
        'TabPage2
        Me.TabPage2.Controls.Add(Me.Label114)
        Me.TabPage2.Controls.Add(Me.SwitchSatuan)
        Me.TabPage2.Controls.Add(Me.SwitchPrice2)
        Me.TabPage2.Controls.Add(Me.cboSaleEmptyStock)
        Me.TabPage2.Controls.Add(Me.Label58)
        Me.TabPage2.Controls.Add(Me.SwitchSplitBKP)
        Me.TabPage2.Controls.Add(Me.txtPembulatan)
        Me.TabPage2.Controls.Add(Me.Label55)
        Me.TabPage2.Controls.Add(Me.Label50)
        Me.TabPage2.Controls.Add(Me.cboReset)
        Me.TabPage2.Controls.Add(Me.Label49)
        Me.TabPage2.Controls.Add(Me.Label41)
        Me.TabPage2.Controls.Add(Me.txtRatio_HGS)
        Me.TabPage2.Controls.Add(Me.Label42)
        Me.TabPage2.Controls.Add(Me.Label40)
        Me.TabPage2.Controls.Add(Me.SwitchSales_Under_HPP)
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.TabPage2.Controls.Add(Me.SwitchCSP)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.SwitchHPP)
        Me.TabPage2.Controls.Add(Me.SwitchUpdate)
        Me.TabPage2.Controls.Add(Me.lblUpdate)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.txtRatio_HG)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.txtRatio_HJ)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.SwitchCust_Based)
        Me.TabPage2.Controls.Add(Me.SwitchPrint)
        Me.TabPage2.Controls.Add(Me.SwitchPrice)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.SwitchQty)
        Me.TabPage2.Controls.Add(Me.SwitchDisc)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.txtMaxDisc)
        Me.TabPage2.Controls.Add(Me.cboDisc)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(772, 420)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Penjualan"
        Me.TabPage2.UseVisualStyleBackColor = True
        'Label114
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.Location = New System.Drawing.Point(6, 164)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(78, 17)
        Me.Label114.TabIndex = 280
        Me.Label114.Text = "Auto Satuan"
        'SwitchSatuan
        Me.SwitchSatuan.BackgroundStyle.Class = ""
        Me.SwitchSatuan.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchSatuan.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchSatuan.Location = New System.Drawing.Point(217, 164)
        Me.SwitchSatuan.Name = "SwitchSatuan"
        Me.SwitchSatuan.Size = New System.Drawing.Size(55, 17)
        Me.SwitchSatuan.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchSatuan.TabIndex = 281
        'SwitchPrice2
        Me.SwitchPrice2.BackgroundStyle.Class = ""
        Me.SwitchPrice2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchPrice2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchPrice2.Location = New System.Drawing.Point(278, 91)
        Me.SwitchPrice2.Name = "SwitchPrice2"
        Me.SwitchPrice2.Size = New System.Drawing.Size(55, 17)
        Me.SwitchPrice2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchPrice2.TabIndex = 279
        'cboSaleEmptyStock
        Me.cboSaleEmptyStock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSaleEmptyStock.FormattingEnabled = True
        Me.cboSaleEmptyStock.Location = New System.Drawing.Point(217, 283)
        Me.cboSaleEmptyStock.Name = "cboSaleEmptyStock"
        Me.cboSaleEmptyStock.Size = New System.Drawing.Size(171, 21)
        Me.cboSaleEmptyStock.TabIndex = 276
        'Label58
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(6, 260)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(195, 17)
        Me.Label58.TabIndex = 274
        Me.Label58.Text = "Cetak Faktur Terpisah Untuk BKP"
        'SwitchSplitBKP
        Me.SwitchSplitBKP.BackgroundStyle.Class = ""
        Me.SwitchSplitBKP.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchSplitBKP.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchSplitBKP.Location = New System.Drawing.Point(217, 260)
        Me.SwitchSplitBKP.Name = "SwitchSplitBKP"
        Me.SwitchSplitBKP.Size = New System.Drawing.Size(55, 17)
        Me.SwitchSplitBKP.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchSplitBKP.TabIndex = 275
        'txtPembulatan
        Me.txtPembulatan.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPembulatan.Location = New System.Drawing.Point(626, 132)
        Me.txtPembulatan.Name = "txtPembulatan"
        Me.txtPembulatan.Size = New System.Drawing.Size(45, 22)
        Me.txtPembulatan.TabIndex = 271
        'Label55
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(454, 132)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(142, 17)
        Me.Label55.TabIndex = 270
        Me.Label55.Text = "Pembulatan Harga Jual"
        'Label50
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(454, 188)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(125, 17)
        Me.Label50.TabIndex = 265
        Me.Label50.Text = "Reset Nomor Faktur"
        'cboReset
        Me.cboReset.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReset.FormattingEnabled = True
        Me.cboReset.Location = New System.Drawing.Point(626, 187)
        Me.cboReset.Name = "cboReset"
        Me.cboReset.Size = New System.Drawing.Size(92, 21)
        Me.cboReset.TabIndex = 266
        'Label49
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(676, 25)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(19, 17)
        Me.Label49.TabIndex = 264
        Me.Label49.Text = "%"
        'Label41
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(675, 107)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(43, 17)
        Me.Label41.TabIndex = 260
        Me.Label41.Text = "X HPP"
        'txtRatio_HGS
        Me.txtRatio_HGS.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRatio_HGS.Location = New System.Drawing.Point(626, 104)
        Me.txtRatio_HGS.Name = "txtRatio_HGS"
        Me.txtRatio_HGS.Size = New System.Drawing.Size(45, 22)
        Me.txtRatio_HGS.TabIndex = 259
        'Label42
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(454, 107)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(163, 17)
        Me.Label42.TabIndex = 258
        Me.Label42.Text = "Ratio Harga Grosir Special"
        'Label40
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(6, 237)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(144, 17)
        Me.Label40.TabIndex = 256
        Me.Label40.Text = "Penjualan Dibawah HPP"
        'SwitchSales_Under_HPP
        Me.SwitchSales_Under_HPP.BackgroundStyle.Class = ""
        Me.SwitchSales_Under_HPP.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchSales_Under_HPP.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchSales_Under_HPP.Location = New System.Drawing.Point(217, 237)
        Me.SwitchSales_Under_HPP.Name = "SwitchSales_Under_HPP"
        Me.SwitchSales_Under_HPP.Size = New System.Drawing.Size(55, 17)
        Me.SwitchSales_Under_HPP.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchSales_Under_HPP.TabIndex = 257
        'Label35
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(6, 43)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(141, 17)
        Me.Label35.TabIndex = 254
        Me.Label35.Text = "Customer Special Price"
        'SwitchCSP
        Me.SwitchCSP.BackgroundStyle.Class = ""
        Me.SwitchCSP.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchCSP.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchCSP.Location = New System.Drawing.Point(217, 43)
        Me.SwitchCSP.Name = "SwitchCSP"
        Me.SwitchCSP.Size = New System.Drawing.Size(55, 17)
        Me.SwitchCSP.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchCSP.TabIndex = 255
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(6, 214)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(121, 17)
        Me.Label25.TabIndex = 250
        Me.Label25.Text = "Show HPP On Sales"
        'SwitchHPP
        Me.SwitchHPP.BackgroundStyle.Class = ""
        Me.SwitchHPP.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchHPP.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchHPP.Location = New System.Drawing.Point(217, 214)
        Me.SwitchHPP.Name = "SwitchHPP"
        Me.SwitchHPP.Size = New System.Drawing.Size(55, 17)
        Me.SwitchHPP.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchHPP.TabIndex = 251
        'TabPage5
        Me.TabPage5.Controls.Add(Me.txtLimitSalesList)
        Me.TabPage5.Controls.Add(Me.Label116)
        Me.TabPage5.Controls.Add(Me.Label103)
        Me.TabPage5.Controls.Add(Me.SwitchShow_CustList_Sales)
        Me.TabPage5.Controls.Add(Me.Label89)
        Me.TabPage5.Controls.Add(Me.Label71)
        Me.TabPage5.Controls.Add(Me.SwitchRemind_Piutang)
        Me.TabPage5.Controls.Add(Me.SwitchOtorizeOnCancel)
        Me.TabPage5.Controls.Add(Me.Label61)
        Me.TabPage5.Controls.Add(Me.switchDiscount_Akhir)
        Me.TabPage5.Controls.Add(Me.Label59)
        Me.TabPage5.Controls.Add(Me.SwitchCustomer_Search)
        Me.TabPage5.Controls.Add(Me.Label60)
        Me.TabPage5.Controls.Add(Me.SwitchImage)
        Me.TabPage5.Controls.Add(Me.Label53)
        Me.TabPage5.Controls.Add(Me.switchAuto_Grosir)
        Me.TabPage5.Controls.Add(Me.Label26)
        Me.TabPage5.Controls.Add(Me.txtCharge)
        Me.TabPage5.Controls.Add(Me.Label54)
        Me.TabPage5.Controls.Add(Me.txtJT_POS)
        Me.TabPage5.Controls.Add(Me.Label48)
        Me.TabPage5.Controls.Add(Me.Label47)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(772, 420)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Penjualan POS"
        Me.TabPage5.UseVisualStyleBackColor = True
        'txtLimitSalesList
        Me.txtLimitSalesList.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLimitSalesList.Location = New System.Drawing.Point(285, 235)
        Me.txtLimitSalesList.Name = "txtLimitSalesList"
        Me.txtLimitSalesList.Size = New System.Drawing.Size(55, 22)
        Me.txtLimitSalesList.TabIndex = 287
        'Label116
        Me.Label116.AutoSize = True
        Me.Label116.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.Location = New System.Drawing.Point(8, 235)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(249, 17)
        Me.Label116.TabIndex = 286
        Me.Label116.Text = "Batas Daftar Penjualan Kasir (0 Unlimited)"
        'Label103
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(8, 212)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(153, 17)
        Me.Label103.TabIndex = 284
        Me.Label103.Text = "Tampilkan Daftar Piutang"
        'SwitchShow_CustList_Sales
        Me.SwitchShow_CustList_Sales.BackgroundStyle.Class = ""
        Me.SwitchShow_CustList_Sales.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchShow_CustList_Sales.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchShow_CustList_Sales.Location = New System.Drawing.Point(285, 212)
        Me.SwitchShow_CustList_Sales.Name = "SwitchShow_CustList_Sales"
        Me.SwitchShow_CustList_Sales.Size = New System.Drawing.Size(55, 17)
        Me.SwitchShow_CustList_Sales.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchShow_CustList_Sales.TabIndex = 285
        'Label89
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(8, 189)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(132, 17)
        Me.Label89.TabIndex = 277
        Me.Label89.Text = "Otorisasi Pembatalan"
        'Label71
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(8, 166)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(177, 17)
        Me.Label71.TabIndex = 282
        Me.Label71.Text = "Peringatan Piutang Customer"
        'SwitchRemind_Piutang
        Me.SwitchRemind_Piutang.BackgroundStyle.Class = ""
        Me.SwitchRemind_Piutang.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchRemind_Piutang.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchRemind_Piutang.Location = New System.Drawing.Point(285, 166)
        Me.SwitchRemind_Piutang.Name = "SwitchRemind_Piutang"
        Me.SwitchRemind_Piutang.Size = New System.Drawing.Size(55, 17)
        Me.SwitchRemind_Piutang.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchRemind_Piutang.TabIndex = 283
        'SwitchOtorizeOnCancel
        Me.SwitchOtorizeOnCancel.BackgroundStyle.Class = ""
        Me.SwitchOtorizeOnCancel.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchOtorizeOnCancel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchOtorizeOnCancel.Location = New System.Drawing.Point(285, 189)
        Me.SwitchOtorizeOnCancel.Name = "SwitchOtorizeOnCancel"
        Me.SwitchOtorizeOnCancel.Size = New System.Drawing.Size(55, 17)
        Me.SwitchOtorizeOnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchOtorizeOnCancel.TabIndex = 278
        'Label61
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(8, 87)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(178, 17)
        Me.Label61.TabIndex = 280
        Me.Label61.Text = "Cari Customer Penjualan POS"
        'switchDiscount_Akhir
        Me.switchDiscount_Akhir.BackgroundStyle.Class = ""
        Me.switchDiscount_Akhir.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.switchDiscount_Akhir.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.switchDiscount_Akhir.Location = New System.Drawing.Point(285, 21)
        Me.switchDiscount_Akhir.Name = "switchDiscount_Akhir"
        Me.switchDiscount_Akhir.Size = New System.Drawing.Size(55, 17)
        Me.switchDiscount_Akhir.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.switchDiscount_Akhir.TabIndex = 277
        'Label59
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(6, 21)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(134, 17)
        Me.Label59.TabIndex = 276
        Me.Label59.Text = "Izinkan Discount Akhir"
        'SwitchCustomer_Search
        Me.SwitchCustomer_Search.BackgroundStyle.Class = ""
        Me.SwitchCustomer_Search.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchCustomer_Search.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchCustomer_Search.Location = New System.Drawing.Point(285, 87)
        Me.SwitchCustomer_Search.Name = "SwitchCustomer_Search"
        Me.SwitchCustomer_Search.Size = New System.Drawing.Size(55, 17)
        Me.SwitchCustomer_Search.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchCustomer_Search.TabIndex = 281
        'Label60
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(8, 64)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(266, 17)
        Me.Label60.TabIndex = 278
        Me.Label60.Text = "Matikan Auto Price dan Qty Penjualan Grosir"
        'SwitchImage
        Me.SwitchImage.BackgroundStyle.Class = ""
        Me.SwitchImage.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchImage.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchImage.Location = New System.Drawing.Point(285, 44)
        Me.SwitchImage.Name = "SwitchImage"
        Me.SwitchImage.Size = New System.Drawing.Size(55, 17)
        Me.SwitchImage.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchImage.TabIndex = 253
        'Label53
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(356, 143)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(19, 17)
        Me.Label53.TabIndex = 269
        Me.Label53.Text = "%"
        'switchAuto_Grosir
        Me.switchAuto_Grosir.BackgroundStyle.Class = ""
        Me.switchAuto_Grosir.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.switchAuto_Grosir.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.switchAuto_Grosir.Location = New System.Drawing.Point(285, 64)
        Me.switchAuto_Grosir.Name = "switchAuto_Grosir"
        Me.switchAuto_Grosir.Size = New System.Drawing.Size(55, 17)
        Me.switchAuto_Grosir.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.switchAuto_Grosir.TabIndex = 279
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(8, 44)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(119, 17)
        Me.Label26.TabIndex = 252
        Me.Label26.Text = "Show Images Sales"
        'txtCharge
        Me.txtCharge.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCharge.Location = New System.Drawing.Point(285, 138)
        Me.txtCharge.Name = "txtCharge"
        Me.txtCharge.Size = New System.Drawing.Size(55, 22)
        Me.txtCharge.TabIndex = 268
        'Label54
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(8, 138)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(124, 17)
        Me.Label54.TabIndex = 267
        Me.Label54.Text = "Charge Kartu Kredit"
        'txtJT_POS
        Me.txtJT_POS.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJT_POS.Location = New System.Drawing.Point(285, 110)
        Me.txtJT_POS.Name = "txtJT_POS"
        Me.txtJT_POS.Size = New System.Drawing.Size(55, 22)
        Me.txtJT_POS.TabIndex = 262
        'Label48
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(356, 110)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(32, 17)
        Me.Label48.TabIndex = 263
        Me.Label48.Text = "Hari"
        'Label47
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(8, 110)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(169, 17)
        Me.Label47.TabIndex = 261
        Me.Label47.Text = "Jatuh Tempo Penjualan POS"
        'TabPage3
        Me.TabPage3.Controls.Add(Me.cboTagWidth)
        Me.TabPage3.Controls.Add(Me.Label109)
        Me.TabPage3.Controls.Add(Me.cboPrinterPriceTag)
        Me.TabPage3.Controls.Add(Me.chkAutocut)
        Me.TabPage3.Controls.Add(Me.chkOpenDrawer)
        Me.TabPage3.Controls.Add(Me.chkDirectPrint2)
        Me.TabPage3.Controls.Add(Me.chkDirectPrint)
        Me.TabPage3.Controls.Add(Me.Label45)
        Me.TabPage3.Controls.Add(Me.Label44)
        Me.TabPage3.Controls.Add(Me.cboBarcodeFont)
        Me.TabPage3.Controls.Add(Me.Label43)
        Me.TabPage3.Controls.Add(Me.cboPrinterBarcode)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.SwitchDouble)
        Me.TabPage3.Controls.Add(Me.btnTest)
        Me.TabPage3.Controls.Add(Me.cboFaktur)
        Me.TabPage3.Controls.Add(Me.SwitchPD)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.txtPortName)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Controls.Add(Me.Label30)
        Me.TabPage3.Controls.Add(Me.cboNota)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.cboWidth)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.txtWidth)
        Me.TabPage3.Controls.Add(Me.cboPrinterFaktur)
        Me.TabPage3.Controls.Add(Me.cboPrinter)
        Me.TabPage3.Controls.Add(Me.chkDrawer)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(772, 420)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Peralatan Kasir"
        Me.TabPage3.UseVisualStyleBackColor = True
        'cboTagWidth
        Me.cboTagWidth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTagWidth.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTagWidth.FormattingEnabled = True
        Me.cboTagWidth.Location = New System.Drawing.Point(128, 175)
        Me.cboTagWidth.Name = "cboTagWidth"
        Me.cboTagWidth.Size = New System.Drawing.Size(56, 21)
        Me.cboTagWidth.TabIndex = 261
        'Label109
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(6, 175)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(103, 17)
        Me.Label109.TabIndex = 260
        Me.Label109.Text = "Printer Price Tag"
        'cboPrinterPriceTag
        Me.cboPrinterPriceTag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrinterPriceTag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPrinterPriceTag.FormattingEnabled = True
        Me.cboPrinterPriceTag.Location = New System.Drawing.Point(190, 175)
        Me.cboPrinterPriceTag.Name = "cboPrinterPriceTag"
        Me.cboPrinterPriceTag.Size = New System.Drawing.Size(153, 21)
        Me.cboPrinterPriceTag.TabIndex = 259
        'chkAutocut
        Me.chkAutocut.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutocut.Location = New System.Drawing.Point(592, 6)
        Me.chkAutocut.Name = "chkAutocut"
        Me.chkAutocut.Size = New System.Drawing.Size(90, 36)
        Me.chkAutocut.TabIndex = 258
        Me.chkAutocut.Text = "Autocut"
        Me.chkAutocut.UseVisualStyleBackColor = True
        'chkOpenDrawer
        Me.chkOpenDrawer.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOpenDrawer.Location = New System.Drawing.Point(130, 321)
        Me.chkOpenDrawer.Name = "chkOpenDrawer"
        Me.chkOpenDrawer.Size = New System.Drawing.Size(191, 36)
        Me.chkOpenDrawer.TabIndex = 257
        Me.chkOpenDrawer.Text = "Buka Cash Drawer dengan F6"
        Me.chkOpenDrawer.UseVisualStyleBackColor = True
        'chkDirectPrint2
        Me.chkDirectPrint2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDirectPrint2.Location = New System.Drawing.Point(225, 63)
        Me.chkDirectPrint2.Name = "chkDirectPrint2"
        Me.chkDirectPrint2.Size = New System.Drawing.Size(391, 27)
        Me.chkDirectPrint2.TabIndex = 256
        Me.chkDirectPrint2.Text = "Coba Gunakan Direct Printing (Lebih Cepat Pada Printer Dot Matrix)"
        Me.chkDirectPrint2.UseVisualStyleBackColor = True
        'chkDirectPrint
        Me.chkDirectPrint.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDirectPrint.Location = New System.Drawing.Point(361, 10)
        Me.chkDirectPrint.Name = "chkDirectPrint"
        Me.chkDirectPrint.Size = New System.Drawing.Size(225, 36)
        Me.chkDirectPrint.TabIndex = 255
        Me.chkDirectPrint.Text = "Coba Gunakan Direct Printing (Lebih Cepat Pada Printer Dot Matrix)"
        Me.chkDirectPrint.UseVisualStyleBackColor = True
        'Label45
        Me.Label45.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(245, 217)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(271, 45)
        Me.Label45.TabIndex = 254
        Me.Label45.Text = "* Font Elfring kemungkinan tidak terbaca jika OS Windows 7 Kebawah"
        'Label44
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(6, 217)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(85, 17)
        Me.Label44.TabIndex = 253
        Me.Label44.Text = "Barcode Font"
        'cboBarcodeFont
        Me.cboBarcodeFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBarcodeFont.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBarcodeFont.FormattingEnabled = True
        Me.cboBarcodeFont.Location = New System.Drawing.Point(129, 217)
        Me.cboBarcodeFont.Name = "cboBarcodeFont"
        Me.cboBarcodeFont.Size = New System.Drawing.Size(110, 21)
        Me.cboBarcodeFont.TabIndex = 252
        'Label43
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(5, 148)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(98, 17)
        Me.Label43.TabIndex = 251
        Me.Label43.Text = "Printer Barcode"
        'cboPrinterBarcode
        Me.cboPrinterBarcode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrinterBarcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPrinterBarcode.FormattingEnabled = True
        Me.cboPrinterBarcode.Location = New System.Drawing.Point(128, 147)
        Me.cboPrinterBarcode.Name = "cboPrinterBarcode"
        Me.cboPrinterBarcode.Size = New System.Drawing.Size(215, 21)
        Me.cboPrinterBarcode.TabIndex = 250
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(7, 43)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(107, 17)
        Me.Label23.TabIndex = 249
        Me.Label23.Text = "Cetak Nota Copy"
        'SwitchDouble
        Me.SwitchDouble.BackgroundStyle.Class = ""
        Me.SwitchDouble.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchDouble.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchDouble.Location = New System.Drawing.Point(129, 43)
        Me.SwitchDouble.Name = "SwitchDouble"
        Me.SwitchDouble.Size = New System.Drawing.Size(55, 17)
        Me.SwitchDouble.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchDouble.TabIndex = 248
        'TabPage4
        Me.TabPage4.Controls.Add(Me.Label112)
        Me.TabPage4.Controls.Add(Me.SwitchRelayServer)
        Me.TabPage4.Controls.Add(Me.btnSync)
        Me.TabPage4.Controls.Add(Me.btnOnlineServer)
        Me.TabPage4.Controls.Add(Me.Label111)
        Me.TabPage4.Controls.Add(Me.SwitchAutoUpload)
        Me.TabPage4.Controls.Add(Me.Label110)
        Me.TabPage4.Controls.Add(Me.SwitchSemiOnlineDB)
        Me.TabPage4.Controls.Add(Me.lblBatas)
        Me.TabPage4.Controls.Add(Me.txtBatas_Pencarian)
        Me.TabPage4.Controls.Add(Me.Label56)
        Me.TabPage4.Controls.Add(Me.SwitchBatasi_Pencarian)
        Me.TabPage4.Controls.Add(Me.Label37)
        Me.TabPage4.Controls.Add(Me.Label36)
        Me.TabPage4.Controls.Add(Me.SwitchStock)
        Me.TabPage4.Controls.Add(Me.SwitchPopulateCombo)
        Me.TabPage4.Controls.Add(Me.Label27)
        Me.TabPage4.Controls.Add(Me.SwitchFaster)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(772, 420)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "DB Performance"
        Me.TabPage4.UseVisualStyleBackColor = True
        'Label112
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(8, 69)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(187, 17)
        Me.Label112.TabIndex = 293
        Me.Label112.Text = "Direct Connect To Relay Server"
        'SwitchRelayServer
        Me.SwitchRelayServer.BackgroundStyle.Class = ""
        Me.SwitchRelayServer.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchRelayServer.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchRelayServer.Location = New System.Drawing.Point(254, 69)
        Me.SwitchRelayServer.Name = "SwitchRelayServer"
        Me.SwitchRelayServer.Size = New System.Drawing.Size(55, 17)
        Me.SwitchRelayServer.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchRelayServer.TabIndex = 292
        'btnSync
        Me.btnSync.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSync.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSync.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSync.Location = New System.Drawing.Point(581, 42)
        Me.btnSync.Name = "btnSync"
        Me.btnSync.Size = New System.Drawing.Size(124, 26)
        Me.btnSync.TabIndex = 291
        Me.btnSync.Text = "Launch Brirovia Sync"
        Me.btnSync.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSync.UseVisualStyleBackColor = True
        'btnOnlineServer
        Me.btnOnlineServer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOnlineServer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOnlineServer.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOnlineServer.Location = New System.Drawing.Point(451, 42)
        Me.btnOnlineServer.Name = "btnOnlineServer"
        Me.btnOnlineServer.Size = New System.Drawing.Size(124, 26)
        Me.btnOnlineServer.TabIndex = 290
        Me.btnOnlineServer.Text = "Online Server Setting"
        Me.btnOnlineServer.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOnlineServer.UseVisualStyleBackColor = True
        Me.btnOnlineServer.Visible = False
        'Label111
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(8, 46)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(183, 17)
        Me.Label111.TabIndex = 289
        Me.Label111.Text = "Auto Upload Ke Online Server"
        'SwitchAutoUpload
        Me.SwitchAutoUpload.BackgroundStyle.Class = ""
        Me.SwitchAutoUpload.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchAutoUpload.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchAutoUpload.Location = New System.Drawing.Point(254, 46)
        Me.SwitchAutoUpload.Name = "SwitchAutoUpload"
        Me.SwitchAutoUpload.Size = New System.Drawing.Size(55, 17)
        Me.SwitchAutoUpload.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchAutoUpload.TabIndex = 288
        'Label110
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(8, 23)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(136, 17)
        Me.Label110.TabIndex = 287
        Me.Label110.Text = "Semi Online Database"
        'SwitchSemiOnlineDB
        Me.SwitchSemiOnlineDB.BackgroundStyle.Class = ""
        Me.SwitchSemiOnlineDB.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchSemiOnlineDB.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchSemiOnlineDB.Location = New System.Drawing.Point(254, 23)
        Me.SwitchSemiOnlineDB.Name = "SwitchSemiOnlineDB"
        Me.SwitchSemiOnlineDB.Size = New System.Drawing.Size(55, 17)
        Me.SwitchSemiOnlineDB.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchSemiOnlineDB.TabIndex = 286
        'lblBatas
        Me.lblBatas.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBatas.Location = New System.Drawing.Point(251, 250)
        Me.lblBatas.Name = "lblBatas"
        Me.lblBatas.Size = New System.Drawing.Size(259, 23)
        Me.lblBatas.TabIndex = 267
        Me.lblBatas.Text = "*Jenis Produk yang bisa dicari (coma separated)"
        'txtBatas_Pencarian
        Me.txtBatas_Pencarian.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBatas_Pencarian.Location = New System.Drawing.Point(254, 202)
        Me.txtBatas_Pencarian.Multiline = True
        Me.txtBatas_Pencarian.Name = "txtBatas_Pencarian"
        Me.txtBatas_Pencarian.Size = New System.Drawing.Size(256, 45)
        Me.txtBatas_Pencarian.TabIndex = 266
        'Label56
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(8, 179)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(230, 17)
        Me.Label56.TabIndex = 265
        Me.Label56.Text = "Batasi Pencarian Produk Jenis Tertentu"
        'SwitchBatasi_Pencarian
        Me.SwitchBatasi_Pencarian.BackgroundStyle.Class = ""
        Me.SwitchBatasi_Pencarian.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchBatasi_Pencarian.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchBatasi_Pencarian.Location = New System.Drawing.Point(254, 179)
        Me.SwitchBatasi_Pencarian.Name = "SwitchBatasi_Pencarian"
        Me.SwitchBatasi_Pencarian.Size = New System.Drawing.Size(55, 17)
        Me.SwitchBatasi_Pencarian.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchBatasi_Pencarian.TabIndex = 264
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(8, 156)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(240, 17)
        Me.Label37.TabIndex = 263
        Me.Label37.Text = "Perlihatkan Stock Saat Pencarian Produk"
        'Label36
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(8, 133)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(173, 17)
        Me.Label36.TabIndex = 262
        Me.Label36.Text = "Load Barang Ke Combo Box"
        'SwitchStock
        Me.SwitchStock.BackgroundStyle.Class = ""
        Me.SwitchStock.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchStock.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchStock.Location = New System.Drawing.Point(254, 156)
        Me.SwitchStock.Name = "SwitchStock"
        Me.SwitchStock.Size = New System.Drawing.Size(55, 17)
        Me.SwitchStock.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchStock.TabIndex = 261
        'SwitchPopulateCombo
        Me.SwitchPopulateCombo.BackgroundStyle.Class = ""
        Me.SwitchPopulateCombo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchPopulateCombo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchPopulateCombo.Location = New System.Drawing.Point(254, 133)
        Me.SwitchPopulateCombo.Name = "SwitchPopulateCombo"
        Me.SwitchPopulateCombo.Size = New System.Drawing.Size(55, 17)
        Me.SwitchPopulateCombo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchPopulateCombo.TabIndex = 260
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(8, 110)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(138, 17)
        Me.Label27.TabIndex = 257
        Me.Label27.Text = "Make Database Faster"
        'SwitchFaster
        Me.SwitchFaster.BackgroundStyle.Class = ""
        Me.SwitchFaster.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchFaster.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchFaster.Location = New System.Drawing.Point(254, 110)
        Me.SwitchFaster.Name = "SwitchFaster"
        Me.SwitchFaster.Size = New System.Drawing.Size(55, 17)
        Me.SwitchFaster.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchFaster.TabIndex = 258
        'TabPage6
        Me.TabPage6.Controls.Add(Me.txtOnlineDatabase)
        Me.TabPage6.Controls.Add(Me.Label102)
        Me.TabPage6.Controls.Add(Me.btnCari)
        Me.TabPage6.Controls.Add(Me.txtKodePerpanjang)
        Me.TabPage6.Controls.Add(Me.Label64)
        Me.TabPage6.Controls.Add(Me.chkPoint)
        Me.TabPage6.Controls.Add(Me.txtPoint_Conversion)
        Me.TabPage6.Controls.Add(Me.Label57)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(772, 420)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Member Point"
        Me.TabPage6.UseVisualStyleBackColor = True
        'txtOnlineDatabase
        Me.txtOnlineDatabase.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOnlineDatabase.Location = New System.Drawing.Point(128, 380)
        Me.txtOnlineDatabase.Name = "txtOnlineDatabase"
        Me.txtOnlineDatabase.Size = New System.Drawing.Size(590, 22)
        Me.txtOnlineDatabase.TabIndex = 289
        'Label102
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(18, 381)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(104, 17)
        Me.Label102.TabIndex = 288
        Me.Label102.Text = "Online Database"
        'btnCari
        Me.btnCari.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCari.Image = CType(resources.GetObject("btnCari.Image"), System.Drawing.Image)
        Me.btnCari.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCari.Location = New System.Drawing.Point(398, 73)
        Me.btnCari.Name = "btnCari"
        Me.btnCari.Size = New System.Drawing.Size(56, 32)
        Me.btnCari.TabIndex = 287
        Me.btnCari.Text = "Cari"
        Me.btnCari.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCari.UseVisualStyleBackColor = True
        'txtKodePerpanjang
        Me.txtKodePerpanjang.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKodePerpanjang.Location = New System.Drawing.Point(246, 79)
        Me.txtKodePerpanjang.Name = "txtKodePerpanjang"
        Me.txtKodePerpanjang.Size = New System.Drawing.Size(146, 22)
        Me.txtKodePerpanjang.TabIndex = 286
        'Label64
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(18, 80)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(222, 17)
        Me.Label64.TabIndex = 285
        Me.Label64.Text = "Kode Barang Perpanjangan Member"
        'chkPoint
        Me.chkPoint.AutoSize = True
        Me.chkPoint.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPoint.Location = New System.Drawing.Point(246, 28)
        Me.chkPoint.Name = "chkPoint"
        Me.chkPoint.Size = New System.Drawing.Size(146, 17)
        Me.chkPoint.TabIndex = 284
        Me.chkPoint.Text = "Jalankan Point Member"
        Me.chkPoint.UseVisualStyleBackColor = True
        'txtPoint_Conversion
        Me.txtPoint_Conversion.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoint_Conversion.Location = New System.Drawing.Point(246, 51)
        Me.txtPoint_Conversion.Name = "txtPoint_Conversion"
        Me.txtPoint_Conversion.Size = New System.Drawing.Size(146, 22)
        Me.txtPoint_Conversion.TabIndex = 273
        'Label57
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(18, 52)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(169, 17)
        Me.Label57.TabIndex = 272
        Me.Label57.Text = "1 Point = Pembelanjaan Rp."
        'TabPage7
        Me.TabPage7.Controls.Add(Me.GroupBox5)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(772, 420)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Telegram Report"
        Me.TabPage7.UseVisualStyleBackColor = True
        'GroupBox5
        Me.GroupBox5.Controls.Add(Me.chkTelegramReportPerTransaksi)
        Me.GroupBox5.Controls.Add(Me.chkTelegramAutorizeTukarPoint)
        Me.GroupBox5.Controls.Add(Me.chkTelegram_CardPiutang)
        Me.GroupBox5.Controls.Add(Me.Label69)
        Me.GroupBox5.Controls.Add(Me.Label68)
        Me.GroupBox5.Controls.Add(Me.chkTelegramAutorizeStockOpname)
        Me.GroupBox5.Controls.Add(Me.txtTelegramInterval)
        Me.GroupBox5.Controls.Add(Me.chkTelegramAutorizePenggunaanStock)
        Me.GroupBox5.Controls.Add(Me.chkHistoryCancel)
        Me.GroupBox5.Controls.Add(Me.txtDatasource)
        Me.GroupBox5.Controls.Add(Me.btnInstallBOT)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.chkTelegramAutorizeKredit)
        Me.GroupBox5.Controls.Add(Me.btnOpen)
        Me.GroupBox5.Controls.Add(Me.chkTelegramAutorize)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.Label97)
        Me.GroupBox5.Controls.Add(Me.btnColor)
        Me.GroupBox5.Controls.Add(Me.btnReciever)
        Me.GroupBox5.Controls.Add(Me.txtDrawCode)
        Me.GroupBox5.Controls.Add(Me.chkTelegram_Report)
        Me.GroupBox5.Controls.Add(Me.Label94)
        Me.GroupBox5.Controls.Add(Me.txtTelegramUser)
        Me.GroupBox5.Controls.Add(Me.Label95)
        Me.GroupBox5.Controls.Add(Me.txtTelegramToken)
        Me.GroupBox5.Controls.Add(Me.Label96)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(761, 408)
        Me.GroupBox5.TabIndex = 260
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Telegram BOT"
        'chkTelegramReportPerTransaksi
        Me.chkTelegramReportPerTransaksi.AutoSize = True
        Me.chkTelegramReportPerTransaksi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTelegramReportPerTransaksi.Location = New System.Drawing.Point(280, 95)
        Me.chkTelegramReportPerTransaksi.Name = "chkTelegramReportPerTransaksi"
        Me.chkTelegramReportPerTransaksi.Size = New System.Drawing.Size(164, 17)
        Me.chkTelegramReportPerTransaksi.TabIndex = 296
        Me.chkTelegramReportPerTransaksi.Text = "Kirim Laporan Per Transaksi"
        Me.chkTelegramReportPerTransaksi.UseVisualStyleBackColor = True
        'chkTelegramAutorizeTukarPoint
        Me.chkTelegramAutorizeTukarPoint.AutoSize = True
        Me.chkTelegramAutorizeTukarPoint.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTelegramAutorizeTukarPoint.Location = New System.Drawing.Point(14, 230)
        Me.chkTelegramAutorizeTukarPoint.Name = "chkTelegramAutorizeTukarPoint"
        Me.chkTelegramAutorizeTukarPoint.Size = New System.Drawing.Size(227, 17)
        Me.chkTelegramAutorizeTukarPoint.TabIndex = 295
        Me.chkTelegramAutorizeTukarPoint.Text = "Otorisasi Penukaran Point Via Telegram"
        Me.chkTelegramAutorizeTukarPoint.UseVisualStyleBackColor = True
        'chkTelegram_CardPiutang
        Me.chkTelegram_CardPiutang.AutoSize = True
        Me.chkTelegram_CardPiutang.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTelegram_CardPiutang.Location = New System.Drawing.Point(280, 72)
        Me.chkTelegram_CardPiutang.Name = "chkTelegram_CardPiutang"
        Me.chkTelegram_CardPiutang.Size = New System.Drawing.Size(100, 17)
        Me.chkTelegram_CardPiutang.TabIndex = 259
        Me.chkTelegram_CardPiutang.Text = "Card / Piutang"
        Me.chkTelegram_CardPiutang.UseVisualStyleBackColor = True
        'Label69
        Me.Label69.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(280, 336)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(82, 22)
        Me.Label69.TabIndex = 257
        Me.Label69.Text = "Menit"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label68
        Me.Label68.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(9, 336)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(195, 17)
        Me.Label68.TabIndex = 255
        Me.Label68.Text = "Interval Pengiriman Laporan :"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'chkTelegramAutorizeStockOpname
        Me.chkTelegramAutorizeStockOpname.AutoSize = True
        Me.chkTelegramAutorizeStockOpname.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTelegramAutorizeStockOpname.Location = New System.Drawing.Point(7, 121)
        Me.chkTelegramAutorizeStockOpname.Name = "chkTelegramAutorizeStockOpname"
        Me.chkTelegramAutorizeStockOpname.Size = New System.Drawing.Size(217, 17)
        Me.chkTelegramAutorizeStockOpname.TabIndex = 294
        Me.chkTelegramAutorizeStockOpname.Text = "Otorisasi Stock Opname Via Telegram"
        Me.chkTelegramAutorizeStockOpname.UseVisualStyleBackColor = True
        'txtTelegramInterval
        Me.txtTelegramInterval.Location = New System.Drawing.Point(210, 336)
        Me.txtTelegramInterval.Name = "txtTelegramInterval"
        Me.txtTelegramInterval.Size = New System.Drawing.Size(64, 22)
        Me.txtTelegramInterval.TabIndex = 256
        'chkTelegramAutorizePenggunaanStock
        Me.chkTelegramAutorizePenggunaanStock.AutoSize = True
        Me.chkTelegramAutorizePenggunaanStock.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTelegramAutorizePenggunaanStock.Location = New System.Drawing.Point(7, 98)
        Me.chkTelegramAutorizePenggunaanStock.Name = "chkTelegramAutorizePenggunaanStock"
        Me.chkTelegramAutorizePenggunaanStock.Size = New System.Drawing.Size(239, 17)
        Me.chkTelegramAutorizePenggunaanStock.TabIndex = 293
        Me.chkTelegramAutorizePenggunaanStock.Text = "Otorisasi Penggunaan Stock Via Telegram"
        Me.chkTelegramAutorizePenggunaanStock.UseVisualStyleBackColor = True
        'chkHistoryCancel
        Me.chkHistoryCancel.AutoSize = True
        Me.chkHistoryCancel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHistoryCancel.Location = New System.Drawing.Point(280, 49)
        Me.chkHistoryCancel.Name = "chkHistoryCancel"
        Me.chkHistoryCancel.Size = New System.Drawing.Size(208, 17)
        Me.chkHistoryCancel.TabIndex = 258
        Me.chkHistoryCancel.Text = "Kirim Laporan Pembatalan Transaksi"
        Me.chkHistoryCancel.UseVisualStyleBackColor = True
        'btnInstallBOT
        Me.btnInstallBOT.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInstallBOT.Location = New System.Drawing.Point(274, 16)
        Me.btnInstallBOT.Name = "btnInstallBOT"
        Me.btnInstallBOT.Size = New System.Drawing.Size(140, 22)
        Me.btnInstallBOT.TabIndex = 292
        Me.btnInstallBOT.Text = "Install Telegram BOT"
        Me.btnInstallBOT.UseVisualStyleBackColor = True
        'chkTelegramAutorizeKredit
        Me.chkTelegramAutorizeKredit.AutoSize = True
        Me.chkTelegramAutorizeKredit.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTelegramAutorizeKredit.Location = New System.Drawing.Point(7, 75)
        Me.chkTelegramAutorizeKredit.Name = "chkTelegramAutorizeKredit"
        Me.chkTelegramAutorizeKredit.Size = New System.Drawing.Size(195, 17)
        Me.chkTelegramAutorizeKredit.TabIndex = 291
        Me.chkTelegramAutorizeKredit.Text = "Otorisasi Jual Kredit Via Telegram"
        Me.chkTelegramAutorizeKredit.UseVisualStyleBackColor = True
        'chkTelegramAutorize
        Me.chkTelegramAutorize.AutoSize = True
        Me.chkTelegramAutorize.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTelegramAutorize.Location = New System.Drawing.Point(7, 52)
        Me.chkTelegramAutorize.Name = "chkTelegramAutorize"
        Me.chkTelegramAutorize.Size = New System.Drawing.Size(202, 17)
        Me.chkTelegramAutorize.TabIndex = 290
        Me.chkTelegramAutorize.Text = "Otorisasi Pembatalan Via Telegram"
        Me.chkTelegramAutorize.UseVisualStyleBackColor = True
        'Label97
        Me.Label97.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(2, 361)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(403, 47)
        Me.Label97.TabIndex = 289
        Me.Label97.Text = "*Untuk Registrasi BOT Silahkan Chat @BotFather di Aplikasi Telegram Anda"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btnReciever
        Me.btnReciever.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReciever.Location = New System.Drawing.Point(471, 315)
        Me.btnReciever.Name = "btnReciever"
        Me.btnReciever.Size = New System.Drawing.Size(42, 22)
        Me.btnReciever.TabIndex = 288
        Me.btnReciever.Text = "...."
        Me.btnReciever.UseVisualStyleBackColor = True
        Me.btnReciever.Visible = False
        'chkTelegram_Report
        Me.chkTelegram_Report.AutoSize = True
        Me.chkTelegram_Report.Location = New System.Drawing.Point(6, 21)
        Me.chkTelegram_Report.Name = "chkTelegram_Report"
        Me.chkTelegram_Report.Size = New System.Drawing.Size(68, 17)
        Me.chkTelegram_Report.TabIndex = 254
        Me.chkTelegram_Report.Text = "Enabled"
        Me.chkTelegram_Report.UseVisualStyleBackColor = True
        'Label94
        Me.Label94.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(352, 259)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(100, 17)
        Me.Label94.TabIndex = 14
        Me.Label94.Text = "Bot UserName"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label94.Visible = False
        'txtTelegramUser
        Me.txtTelegramUser.Location = New System.Drawing.Point(471, 259)
        Me.txtTelegramUser.Name = "txtTelegramUser"
        Me.txtTelegramUser.Size = New System.Drawing.Size(284, 22)
        Me.txtTelegramUser.TabIndex = 15
        Me.txtTelegramUser.Visible = False
        'Label95
        Me.Label95.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(352, 315)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(122, 17)
        Me.Label95.TabIndex = 19
        Me.Label95.Text = "Daftar Penerima"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label95.Visible = False
        'txtTelegramToken
        Me.txtTelegramToken.Location = New System.Drawing.Point(471, 287)
        Me.txtTelegramToken.Name = "txtTelegramToken"
        Me.txtTelegramToken.Size = New System.Drawing.Size(284, 22)
        Me.txtTelegramToken.TabIndex = 16
        Me.txtTelegramToken.Visible = False
        'Label96
        Me.Label96.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(352, 290)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(100, 17)
        Me.Label96.TabIndex = 17
        Me.Label96.Text = "Token"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label96.Visible = False
        'TabPage9
        Me.TabPage9.Controls.Add(Me.txtEMoneyUpselling)
        Me.TabPage9.Controls.Add(Me.Label113)
        Me.TabPage9.Controls.Add(Me.Label108)
        Me.TabPage9.Controls.Add(Me.GroupBox6)
        Me.TabPage9.Controls.Add(Me.Label101)
        Me.TabPage9.Controls.Add(Me.txtPulsaUpselling)
        Me.TabPage9.Controls.Add(Me.txtPostpaidUpselling)
        Me.TabPage9.Controls.Add(Me.txtPLNUpselling)
        Me.TabPage9.Controls.Add(Me.Label107)
        Me.TabPage9.Controls.Add(Me.Label99)
        Me.TabPage9.Controls.Add(Me.Label105)
        Me.TabPage9.Controls.Add(Me.Label106)
        Me.TabPage9.Controls.Add(Me.cboProviderPPOB)
        Me.TabPage9.Controls.Add(Me.txtOtherUpselling)
        Me.TabPage9.Controls.Add(Me.grpServerPulsa)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(772, 420)
        Me.TabPage9.TabIndex = 9
        Me.TabPage9.Text = "PPOB"
        Me.TabPage9.UseVisualStyleBackColor = True
        'txtEMoneyUpselling
        Me.txtEMoneyUpselling.Location = New System.Drawing.Point(132, 250)
        Me.txtEMoneyUpselling.Name = "txtEMoneyUpselling"
        Me.txtEMoneyUpselling.Size = New System.Drawing.Size(165, 22)
        Me.txtEMoneyUpselling.TabIndex = 273
        'Label113
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(5, 255)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(118, 17)
        Me.Label113.TabIndex = 274
        Me.Label113.Text = "E-Money Upselling"
        Me.Label113.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label108
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(9, 166)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(96, 17)
        Me.Label108.TabIndex = 272
        Me.Label108.Text = "Pulsa Upselling"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'GroupBox6
        Me.GroupBox6.Controls.Add(Me.Label98)
        Me.GroupBox6.Controls.Add(Me.txtMoPulUser)
        Me.GroupBox6.Controls.Add(Me.txtMoPulKey)
        Me.GroupBox6.Controls.Add(Me.Label100)
        Me.GroupBox6.Location = New System.Drawing.Point(464, 14)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(289, 110)
        Me.GroupBox6.TabIndex = 261
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Mobile Pulsa/IAK API"
        'Label98
        Me.Label98.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(11, 33)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(100, 17)
        Me.Label98.TabIndex = 14
        Me.Label98.Text = "Username"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtMoPulUser
        Me.txtMoPulUser.Location = New System.Drawing.Point(117, 33)
        Me.txtMoPulUser.Name = "txtMoPulUser"
        Me.txtMoPulUser.Size = New System.Drawing.Size(152, 22)
        Me.txtMoPulUser.TabIndex = 15
        'txtMoPulKey
        Me.txtMoPulKey.Location = New System.Drawing.Point(117, 61)
        Me.txtMoPulKey.Name = "txtMoPulKey"
        Me.txtMoPulKey.Size = New System.Drawing.Size(152, 22)
        Me.txtMoPulKey.TabIndex = 16
        'Label100
        Me.Label100.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(11, 64)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(100, 17)
        Me.Label100.TabIndex = 17
        Me.Label100.Text = "API Key"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label101
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(6, 194)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(117, 17)
        Me.Label101.TabIndex = 265
        Me.Label101.Text = "Postpaid Upselling"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtPulsaUpselling
        Me.txtPulsaUpselling.Location = New System.Drawing.Point(132, 166)
        Me.txtPulsaUpselling.Name = "txtPulsaUpselling"
        Me.txtPulsaUpselling.Size = New System.Drawing.Size(165, 22)
        Me.txtPulsaUpselling.TabIndex = 271
        'txtPostpaidUpselling
        Me.txtPostpaidUpselling.Location = New System.Drawing.Point(132, 194)
        Me.txtPostpaidUpselling.Name = "txtPostpaidUpselling"
        Me.txtPostpaidUpselling.Size = New System.Drawing.Size(165, 22)
        Me.txtPostpaidUpselling.TabIndex = 264
        'txtPLNUpselling
        Me.txtPLNUpselling.Location = New System.Drawing.Point(132, 222)
        Me.txtPLNUpselling.Name = "txtPLNUpselling"
        Me.txtPLNUpselling.Size = New System.Drawing.Size(165, 22)
        Me.txtPLNUpselling.TabIndex = 266
        'Label107
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(258, 279)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(19, 17)
        Me.Label107.TabIndex = 270
        Me.Label107.Text = "%"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label99
        Me.Label99.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(9, 130)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(100, 17)
        Me.Label99.TabIndex = 263
        Me.Label99.Text = "Provider PPOB"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label105
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(5, 227)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(89, 17)
        Me.Label105.TabIndex = 267
        Me.Label105.Text = "PLN Upselling"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label106
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(5, 279)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(99, 17)
        Me.Label106.TabIndex = 269
        Me.Label106.Text = "Other Upselling"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'cboProviderPPOB
        Me.cboProviderPPOB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProviderPPOB.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboProviderPPOB.FormattingEnabled = True
        Me.cboProviderPPOB.Location = New System.Drawing.Point(132, 130)
        Me.cboProviderPPOB.Name = "cboProviderPPOB"
        Me.cboProviderPPOB.Size = New System.Drawing.Size(165, 21)
        Me.cboProviderPPOB.TabIndex = 262
        'txtOtherUpselling
        Me.txtOtherUpselling.Location = New System.Drawing.Point(132, 278)
        Me.txtOtherUpselling.Name = "txtOtherUpselling"
        Me.txtOtherUpselling.Size = New System.Drawing.Size(120, 22)
        Me.txtOtherUpselling.TabIndex = 268
        'grpServerPulsa
        Me.grpServerPulsa.Controls.Add(Me.LabelSPUrl)
        Me.grpServerPulsa.Controls.Add(Me.txtServerPulsaURL)
        Me.grpServerPulsa.Controls.Add(Me.LabelSPAgen)
        Me.grpServerPulsa.Controls.Add(Me.txtServerPulsaKodeAgen)
        Me.grpServerPulsa.Controls.Add(Me.LabelSPAkses)
        Me.grpServerPulsa.Controls.Add(Me.txtServerPulsaKodeAkses)
        Me.grpServerPulsa.Controls.Add(Me.btnAktifkanPPOB)
        Me.grpServerPulsa.Controls.Add(Me.btnSetorSaldo)
        Me.grpServerPulsa.Location = New System.Drawing.Point(8, 14)
        Me.grpServerPulsa.Name = "grpServerPulsa"
        Me.grpServerPulsa.Size = New System.Drawing.Size(450, 110)
        Me.grpServerPulsa.TabIndex = 275
        Me.grpServerPulsa.TabStop = False
        Me.grpServerPulsa.Text = "Server Pulsa (pengganti IAK, tanpa whitelist IP)"
        'LabelSPUrl
        Me.LabelSPUrl.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSPUrl.Location = New System.Drawing.Point(11, 24)
        Me.LabelSPUrl.Name = "LabelSPUrl"
        Me.LabelSPUrl.Size = New System.Drawing.Size(70, 17)
        Me.LabelSPUrl.TabIndex = 0
        Me.LabelSPUrl.Text = "URL"
        Me.LabelSPUrl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtServerPulsaURL
        Me.txtServerPulsaURL.Location = New System.Drawing.Point(85, 22)
        Me.txtServerPulsaURL.Name = "txtServerPulsaURL"
        Me.txtServerPulsaURL.Size = New System.Drawing.Size(350, 22)
        Me.txtServerPulsaURL.TabIndex = 1
        'LabelSPAgen
        Me.LabelSPAgen.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSPAgen.Location = New System.Drawing.Point(11, 52)
        Me.LabelSPAgen.Name = "LabelSPAgen"
        Me.LabelSPAgen.Size = New System.Drawing.Size(70, 17)
        Me.LabelSPAgen.TabIndex = 2
        Me.LabelSPAgen.Text = "Kode Agen"
        Me.LabelSPAgen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtServerPulsaKodeAgen
        Me.txtServerPulsaKodeAgen.Location = New System.Drawing.Point(85, 50)
        Me.txtServerPulsaKodeAgen.Name = "txtServerPulsaKodeAgen"
        Me.txtServerPulsaKodeAgen.Size = New System.Drawing.Size(120, 22)
        Me.txtServerPulsaKodeAgen.TabIndex = 3
        'LabelSPAkses
        Me.LabelSPAkses.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSPAkses.Location = New System.Drawing.Point(215, 52)
        Me.LabelSPAkses.Name = "LabelSPAkses"
        Me.LabelSPAkses.Size = New System.Drawing.Size(80, 17)
        Me.LabelSPAkses.TabIndex = 4
        Me.LabelSPAkses.Text = "Kode Akses"
        Me.LabelSPAkses.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtServerPulsaKodeAkses
        Me.txtServerPulsaKodeAkses.Location = New System.Drawing.Point(299, 50)
        Me.txtServerPulsaKodeAkses.Name = "txtServerPulsaKodeAkses"
        Me.txtServerPulsaKodeAkses.Size = New System.Drawing.Size(136, 22)
        Me.txtServerPulsaKodeAkses.TabIndex = 5
        Me.txtServerPulsaKodeAkses.UseSystemPasswordChar = True
        'btnAktifkanPPOB
        Me.btnAktifkanPPOB.Location = New System.Drawing.Point(85, 76)
        Me.btnAktifkanPPOB.Name = "btnAktifkanPPOB"
        Me.btnAktifkanPPOB.Size = New System.Drawing.Size(160, 24)
        Me.btnAktifkanPPOB.TabIndex = 6
        Me.btnAktifkanPPOB.Text = "Aktifkan PPOB"
        Me.btnAktifkanPPOB.UseVisualStyleBackColor = True
        'btnSetorSaldo
        Me.btnSetorSaldo.Location = New System.Drawing.Point(255, 76)
        Me.btnSetorSaldo.Name = "btnSetorSaldo"
        Me.btnSetorSaldo.Size = New System.Drawing.Size(180, 24)
        Me.btnSetorSaldo.TabIndex = 7
        Me.btnSetorSaldo.Text = "Setor Saldo"
        Me.btnSetorSaldo.UseVisualStyleBackColor = True
        'TabPage8
        Me.TabPage8.Controls.Add(Me.GroupBox4)
        Me.TabPage8.Controls.Add(Me.GroupBox3)
        Me.TabPage8.Controls.Add(Me.GroupBox2)
        Me.TabPage8.Controls.Add(Me.GroupBox1)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(772, 420)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Direct Print Setup"
        Me.TabPage8.UseVisualStyleBackColor = True
        'GroupBox4
        Me.GroupBox4.Controls.Add(Me.Label117)
        Me.GroupBox4.Controls.Add(Me.txtPPNPrintVal)
        Me.GroupBox4.Controls.Add(Me.chkPrintPPN)
        Me.GroupBox4.Controls.Add(Me.chkKTPNPWP)
        Me.GroupBox4.Controls.Add(Me.Label79)
        Me.GroupBox4.Controls.Add(Me.Label87)
        Me.GroupBox4.Controls.Add(Me.txtPageLenght)
        Me.GroupBox4.Location = New System.Drawing.Point(387, 16)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(328, 166)
        Me.GroupBox4.TabIndex = 297
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Global Setting"
        'Label117
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New System.Drawing.Point(262, 105)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(19, 17)
        Me.Label117.TabIndex = 292
        Me.Label117.Text = "%"
        'txtPPNPrintVal
        Me.txtPPNPrintVal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPPNPrintVal.Location = New System.Drawing.Point(221, 102)
        Me.txtPPNPrintVal.Name = "txtPPNPrintVal"
        Me.txtPPNPrintVal.Size = New System.Drawing.Size(35, 22)
        Me.txtPPNPrintVal.TabIndex = 291
        'chkPrintPPN
        Me.chkPrintPPN.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPrintPPN.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintPPN.Location = New System.Drawing.Point(6, 97)
        Me.chkPrintPPN.Name = "chkPrintPPN"
        Me.chkPrintPPN.Size = New System.Drawing.Size(209, 36)
        Me.chkPrintPPN.TabIndex = 290
        Me.chkPrintPPN.Text = "Hanya Cetak Perhitungan PPN"
        Me.chkPrintPPN.UseVisualStyleBackColor = True
        'chkKTPNPWP
        Me.chkKTPNPWP.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkKTPNPWP.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkKTPNPWP.Location = New System.Drawing.Point(6, 21)
        Me.chkKTPNPWP.Name = "chkKTPNPWP"
        Me.chkKTPNPWP.Size = New System.Drawing.Size(306, 36)
        Me.chkKTPNPWP.TabIndex = 265
        Me.chkKTPNPWP.Text = "Cetak No. KTP dan NPWP Customer Pada Faktur"
        Me.chkKTPNPWP.UseVisualStyleBackColor = True
        'Label79
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(9, 63)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(159, 17)
        Me.Label79.TabIndex = 273
        Me.Label79.Text = "Panjang Halaman (Global)"
        'Label87
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(262, 66)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(36, 17)
        Me.Label87.TabIndex = 289
        Me.Label87.Text = "Baris"
        'txtPageLenght
        Me.txtPageLenght.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPageLenght.Location = New System.Drawing.Point(221, 63)
        Me.txtPageLenght.Name = "txtPageLenght"
        Me.txtPageLenght.Size = New System.Drawing.Size(35, 22)
        Me.txtPageLenght.TabIndex = 281
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.txtLF_Medium)
        Me.GroupBox3.Controls.Add(Me.Label92)
        Me.GroupBox3.Controls.Add(Me.Label93)
        Me.GroupBox3.Controls.Add(Me.Label72)
        Me.GroupBox3.Controls.Add(Me.Label80)
        Me.GroupBox3.Controls.Add(Me.txtCPL_Medium)
        Me.GroupBox3.Controls.Add(Me.Label74)
        Me.GroupBox3.Controls.Add(Me.Label82)
        Me.GroupBox3.Controls.Add(Me.txtIPPSO)
        Me.GroupBox3.Controls.Add(Me.txtLenNama_Medium)
        Me.GroupBox3.Controls.Add(Me.txtIPP_Medium)
        Me.GroupBox3.Controls.Add(Me.Label76)
        Me.GroupBox3.Controls.Add(Me.Label84)
        Me.GroupBox3.Controls.Add(Me.Label78)
        Me.GroupBox3.Controls.Add(Me.Label86)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 233)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(373, 172)
        Me.GroupBox3.TabIndex = 296
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Nota Medium (Epson LX)"
        'txtLF_Medium
        Me.txtLF_Medium.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLF_Medium.Location = New System.Drawing.Point(242, 133)
        Me.txtLF_Medium.Name = "txtLF_Medium"
        Me.txtLF_Medium.Size = New System.Drawing.Size(35, 22)
        Me.txtLF_Medium.TabIndex = 292
        'Label92
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(6, 133)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(145, 17)
        Me.Label92.TabIndex = 291
        Me.Label92.Text = "Line Feed Setelah Cetak"
        'Label93
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(283, 133)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(57, 17)
        Me.Label93.TabIndex = 293
        Me.Label93.Text = "Karakter"
        'Label72
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(6, 21)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(112, 17)
        Me.Label72.TabIndex = 264
        Me.Label72.Text = "Karakter Per Baris"
        'Label80
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(283, 21)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(57, 17)
        Me.Label80.TabIndex = 282
        Me.Label80.Text = "Karakter"
        'txtCPL_Medium
        Me.txtCPL_Medium.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCPL_Medium.Location = New System.Drawing.Point(242, 21)
        Me.txtCPL_Medium.Name = "txtCPL_Medium"
        Me.txtCPL_Medium.Size = New System.Drawing.Size(35, 22)
        Me.txtCPL_Medium.TabIndex = 274
        'Label74
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(6, 49)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(196, 17)
        Me.Label74.TabIndex = 266
        Me.Label74.Text = "Jumlah Baris Produk Per Lembar"
        'Label82
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(283, 49)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(36, 17)
        Me.Label82.TabIndex = 284
        Me.Label82.Text = "Baris"
        'txtIPPSO
        Me.txtIPPSO.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIPPSO.Location = New System.Drawing.Point(242, 77)
        Me.txtIPPSO.Name = "txtIPPSO"
        Me.txtIPPSO.Size = New System.Drawing.Size(35, 22)
        Me.txtIPPSO.TabIndex = 278
        'txtLenNama_Medium
        Me.txtLenNama_Medium.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLenNama_Medium.Location = New System.Drawing.Point(242, 105)
        Me.txtLenNama_Medium.Name = "txtLenNama_Medium"
        Me.txtLenNama_Medium.Size = New System.Drawing.Size(35, 22)
        Me.txtLenNama_Medium.TabIndex = 280
        'txtIPP_Medium
        Me.txtIPP_Medium.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIPP_Medium.Location = New System.Drawing.Point(242, 49)
        Me.txtIPP_Medium.Name = "txtIPP_Medium"
        Me.txtIPP_Medium.Size = New System.Drawing.Size(35, 22)
        Me.txtIPP_Medium.TabIndex = 276
        'Label76
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(6, 77)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(225, 17)
        Me.Label76.TabIndex = 270
        Me.Label76.Text = "Jumlah Baris Produk Per Lembar (SO)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        'Label84
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(284, 77)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(36, 17)
        Me.Label84.TabIndex = 286
        Me.Label84.Text = "Baris"
        'Label78
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(6, 105)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(185, 17)
        Me.Label78.TabIndex = 272
        Me.Label78.Text = "Jumlah Karakter Nama Produk"
        'Label86
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(284, 105)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(57, 17)
        Me.Label86.TabIndex = 288
        Me.Label86.Text = "Karakter"
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.txtLF_MediumSmall)
        Me.GroupBox2.Controls.Add(Me.Label90)
        Me.GroupBox2.Controls.Add(Me.Label91)
        Me.GroupBox2.Controls.Add(Me.Label73)
        Me.GroupBox2.Controls.Add(Me.Label81)
        Me.GroupBox2.Controls.Add(Me.txtCPL_M_Small)
        Me.GroupBox2.Controls.Add(Me.Label75)
        Me.GroupBox2.Controls.Add(Me.txtIPP_M_Small)
        Me.GroupBox2.Controls.Add(Me.txtLenNama_M_Small)
        Me.GroupBox2.Controls.Add(Me.Label83)
        Me.GroupBox2.Controls.Add(Me.Label77)
        Me.GroupBox2.Controls.Add(Me.Label85)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 78)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(373, 149)
        Me.GroupBox2.TabIndex = 295
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Nota Medium Small (Epson LX)"
        'txtLF_MediumSmall
        Me.txtLF_MediumSmall.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLF_MediumSmall.Location = New System.Drawing.Point(242, 105)
        Me.txtLF_MediumSmall.Name = "txtLF_MediumSmall"
        Me.txtLF_MediumSmall.Size = New System.Drawing.Size(35, 22)
        Me.txtLF_MediumSmall.TabIndex = 289
        'Label90
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(6, 105)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(145, 17)
        Me.Label90.TabIndex = 288
        Me.Label90.Text = "Line Feed Setelah Cetak"
        'Label91
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(283, 105)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(57, 17)
        Me.Label91.TabIndex = 290
        Me.Label91.Text = "Karakter"
        'Label73
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(6, 18)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(112, 17)
        Me.Label73.TabIndex = 265
        Me.Label73.Text = "Karakter Per Baris"
        'Label81
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(283, 21)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(57, 17)
        Me.Label81.TabIndex = 283
        Me.Label81.Text = "Karakter"
        'txtCPL_M_Small
        Me.txtCPL_M_Small.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCPL_M_Small.Location = New System.Drawing.Point(242, 21)
        Me.txtCPL_M_Small.Name = "txtCPL_M_Small"
        Me.txtCPL_M_Small.Size = New System.Drawing.Size(35, 22)
        Me.txtCPL_M_Small.TabIndex = 275
        'Label75
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(6, 46)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(196, 17)
        Me.Label75.TabIndex = 269
        Me.Label75.Text = "Jumlah Baris Produk Per Lembar"
        'txtIPP_M_Small
        Me.txtIPP_M_Small.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIPP_M_Small.Location = New System.Drawing.Point(242, 49)
        Me.txtIPP_M_Small.Name = "txtIPP_M_Small"
        Me.txtIPP_M_Small.Size = New System.Drawing.Size(35, 22)
        Me.txtIPP_M_Small.TabIndex = 277
        'txtLenNama_M_Small
        Me.txtLenNama_M_Small.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLenNama_M_Small.Location = New System.Drawing.Point(242, 77)
        Me.txtLenNama_M_Small.Name = "txtLenNama_M_Small"
        Me.txtLenNama_M_Small.Size = New System.Drawing.Size(35, 22)
        Me.txtLenNama_M_Small.TabIndex = 279
        'Label83
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(283, 50)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(36, 17)
        Me.Label83.TabIndex = 285
        Me.Label83.Text = "Baris"
        'Label77
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(6, 77)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(185, 17)
        Me.Label77.TabIndex = 271
        Me.Label77.Text = "Jumlah Karakter Nama Produk"
        'Label85
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(283, 77)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(57, 17)
        Me.Label85.TabIndex = 287
        Me.Label85.Text = "Karakter"
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.Label70)
        Me.GroupBox1.Controls.Add(Me.Label88)
        Me.GroupBox1.Controls.Add(Me.txtCPL_Small)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(373, 53)
        Me.GroupBox1.TabIndex = 294
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Nota Small (POS Printer )"
        'Label70
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(6, 23)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(112, 17)
        Me.Label70.TabIndex = 284
        Me.Label70.Text = "Karakter Per Baris"
        'Label88
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(283, 23)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(57, 17)
        Me.Label88.TabIndex = 286
        Me.Label88.Text = "Karakter"
        'txtCPL_Small
        Me.txtCPL_Small.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCPL_Small.Location = New System.Drawing.Point(242, 23)
        Me.txtCPL_Small.Name = "txtCPL_Small"
        Me.txtCPL_Small.Size = New System.Drawing.Size(35, 22)
        Me.txtCPL_Small.TabIndex = 285
        'TabOther
        Me.TabOther.Controls.Add(Me.chkKomisi)
        Me.TabOther.Controls.Add(Me.chkProduksi)
        Me.TabOther.Controls.Add(Me.chkKontraktor)
        Me.TabOther.Controls.Add(Me.cboJamTutup)
        Me.TabOther.Controls.Add(Me.chkApotek)
        Me.TabOther.Controls.Add(Me.Label104)
        Me.TabOther.Location = New System.Drawing.Point(4, 22)
        Me.TabOther.Name = "TabOther"
        Me.TabOther.Padding = New System.Windows.Forms.Padding(3)
        Me.TabOther.Size = New System.Drawing.Size(772, 420)
        Me.TabOther.TabIndex = 8
        Me.TabOther.Text = "Other"
        Me.TabOther.UseVisualStyleBackColor = True
        'chkKomisi
        Me.chkKomisi.AutoSize = True
        Me.chkKomisi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkKomisi.Location = New System.Drawing.Point(80, 126)
        Me.chkKomisi.Name = "chkKomisi"
        Me.chkKomisi.Size = New System.Drawing.Size(113, 17)
        Me.chkKomisi.TabIndex = 287
        Me.chkKomisi.Text = "Komisi Penjualan"
        Me.chkKomisi.UseVisualStyleBackColor = True
        'chkProduksi
        Me.chkProduksi.AutoSize = True
        Me.chkProduksi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkProduksi.Location = New System.Drawing.Point(80, 103)
        Me.chkProduksi.Name = "chkProduksi"
        Me.chkProduksi.Size = New System.Drawing.Size(106, 17)
        Me.chkProduksi.TabIndex = 286
        Me.chkProduksi.Text = "Usaha Produksi"
        Me.chkProduksi.UseVisualStyleBackColor = True
        'chkKontraktor
        Me.chkKontraktor.AutoSize = True
        Me.chkKontraktor.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkKontraktor.Location = New System.Drawing.Point(80, 80)
        Me.chkKontraktor.Name = "chkKontraktor"
        Me.chkKontraktor.Size = New System.Drawing.Size(116, 17)
        Me.chkKontraktor.TabIndex = 285
        Me.chkKontraktor.Text = "Usaha Kontraktor"
        Me.chkKontraktor.UseVisualStyleBackColor = True
        'cboJamTutup
        Me.cboJamTutup.FormattingEnabled = True
        Me.cboJamTutup.Location = New System.Drawing.Point(80, 15)
        Me.cboJamTutup.Name = "cboJamTutup"
        Me.cboJamTutup.Size = New System.Drawing.Size(72, 21)
        Me.cboJamTutup.TabIndex = 9
        'chkApotek
        Me.chkApotek.AutoSize = True
        Me.chkApotek.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkApotek.Location = New System.Drawing.Point(80, 57)
        Me.chkApotek.Name = "chkApotek"
        Me.chkApotek.Size = New System.Drawing.Size(98, 17)
        Me.chkApotek.TabIndex = 284
        Me.chkApotek.Text = "Usaha Apotek"
        Me.chkApotek.UseVisualStyleBackColor = True
        'Label104
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(13, 18)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(61, 13)
        Me.Label104.TabIndex = 11
        Me.Label104.Text = "Jam Tutup"
        'Settings
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(780, 505)
        Me.Controls.Add(Me.TabSetting)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Settings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setting"
        Me.TransparencyKey = System.Drawing.Color.White
        Me.TabSetting.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.grpServerPulsa.ResumeLayout(False)
        Me.grpServerPulsa.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabOther.ResumeLayout(False)
        Me.TabOther.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
