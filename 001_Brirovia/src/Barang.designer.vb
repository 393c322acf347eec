Partial Class Barang
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Barang))
        Me.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnPPN_Calc = New System.Windows.Forms.Button()
        Me.btnH_Sat_Cal = New System.Windows.Forms.Button()
        Me.btnHPP = New System.Windows.Forms.Button()
        Me.chkShowMemberPrice = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtHPP = New System.Windows.Forms.TextBox()
        Me.lblHarga = New System.Windows.Forms.Label()
        Me.txtHarga = New System.Windows.Forms.TextBox()
        Me.txtHPPIncl = New System.Windows.Forms.TextBox()
        Me.lblInclPPN = New System.Windows.Forms.Label()
        Me.txtMarginH = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.grpHargaMember = New System.Windows.Forms.GroupBox()
        Me.lblDO = New System.Windows.Forms.Label()
        Me.txtHarga_DO = New System.Windows.Forms.TextBox()
        Me.txtMarginHDO = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblHGrosir = New System.Windows.Forms.Label()
        Me.txtHarga_G = New System.Windows.Forms.TextBox()
        Me.lblGrosirS = New System.Windows.Forms.Label()
        Me.txtHarga_GS = New System.Windows.Forms.TextBox()
        Me.txtMarginHG = New System.Windows.Forms.TextBox()
        Me.txtMarginHGS = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnSimpan = New System.Windows.Forms.Button()
        Me.btnHapus = New System.Windows.Forms.Button()
        Me.txtStock = New System.Windows.Forms.TextBox()
        Me.btnTutup = New System.Windows.Forms.Button()
        Me.PB = New System.Windows.Forms.ProgressBar()
        Me.btnBatal = New System.Windows.Forms.Button()
        Me.btnSync = New System.Windows.Forms.Button()
        Me.txtDisc = New System.Windows.Forms.TextBox()
        Me.lblDisc = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtMax = New System.Windows.Forms.TextBox()
        Me.txtMinimum = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtConsignor = New System.Windows.Forms.TextBox()
        Me.txtConsignorName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboLocation = New System.Windows.Forms.ComboBox()
        Me.txtStock_A = New System.Windows.Forms.TextBox()
        Me.btnUpdateStock = New System.Windows.Forms.Button()
        Me.btnBaru = New System.Windows.Forms.Button()
        Me.btnClearInactive = New System.Windows.Forms.Button()
        Me.btnRemoveDuplicate = New System.Windows.Forms.Button()
        Me.btnDeleted = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.btnBarcode = New System.Windows.Forms.Button()
        Me.btmHistoryHPP = New System.Windows.Forms.Button()
        Me.btnTag = New System.Windows.Forms.Button()
        Me.btnAddPoint = New System.Windows.Forms.Button()
        Me.btnKomisi = New System.Windows.Forms.Button()
        Me.btnSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.txtIndikasi = New System.Windows.Forms.TextBox()
        Me.lblIndikasi = New System.Windows.Forms.Label()
        Me.btnMultiSatuan = New System.Windows.Forms.Button()
        Me.chkPointEnabled = New System.Windows.Forms.CheckBox()
        Me.btnBeratSatuan = New System.Windows.Forms.Button()
        Me.btnJenis = New System.Windows.Forms.Button()
        Me.cboJenis = New System.Windows.Forms.ComboBox()
        Me.LblLokasiGambar = New System.Windows.Forms.Label()
        Me.HapusGambarBtn = New System.Windows.Forms.Button()
        Me.AmbilGambarBtn = New System.Windows.Forms.Button()
        Me.PicGambar = New System.Windows.Forms.PictureBox()
        Me.chkBKP = New System.Windows.Forms.CheckBox()
        Me.btnCari = New System.Windows.Forms.Button()
        Me.chkStocked = New System.Windows.Forms.CheckBox()
        Me.chkStatus = New System.Windows.Forms.CheckBox()
        Me.lblKodeBaru = New System.Windows.Forms.Label()
        Me.txtKodeBaru = New System.Windows.Forms.TextBox()
        Me.btnChange_Code = New System.Windows.Forms.Button()
        Me.txtSatuan_G = New System.Windows.Forms.TextBox()
        Me.txtSatuan = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNama = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtKodeBrg = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pictBarcode = New System.Windows.Forms.PictureBox()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.OFDAmbil_Gambar = New System.Windows.Forms.OpenFileDialog()
        Me.ExcelFile = New System.Windows.Forms.SaveFileDialog()
        Me.CSVFile = New System.Windows.Forms.SaveFileDialog()
        Me.ContextMenuImport = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ImportFromCSVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportFromExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToCSVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuExport = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExportFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.ContextMenuBarcode = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackgroundInsert = New System.ComponentModel.BackgroundWorker()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkShowAdvance = New System.Windows.Forms.CheckBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PanelBasicInfo = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.PanelIndikasi = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblDummy = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.PanelAdvance = New System.Windows.Forms.Panel()
        Me.imgButton = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.calcHPP = New System.Windows.Forms.ToolStripMenuItem()
        Me.calcPPN = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnOngkosKerja = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.grpHargaMember.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PicGambar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuImport.SuspendLayout()
        Me.ContextMenuExport.SuspendLayout()
        Me.ContextMenuBarcode.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.PanelBasicInfo.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.PanelIndikasi.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.PanelAdvance.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel
        '
        Me.FlowLayoutPanel.AutoSize = True
        Me.FlowLayoutPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel.Controls.Add(Me.Panel1)
        Me.FlowLayoutPanel.Controls.Add(Me.grpHargaMember)
        Me.FlowLayoutPanel.Controls.Add(Me.Panel2)
        Me.FlowLayoutPanel.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel.Location = New System.Drawing.Point(486, 8)
        Me.FlowLayoutPanel.Name = "FlowLayoutPanel"
        Me.FlowLayoutPanel.Size = New System.Drawing.Size(441, 515)
        Me.FlowLayoutPanel.TabIndex = 302
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel1.Controls.Add(Me.btnHPP)
        Me.Panel1.Controls.Add(Me.chkShowMemberPrice)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtHPP)
        Me.Panel1.Controls.Add(Me.lblHarga)
        Me.Panel1.Controls.Add(Me.txtHarga)
        Me.Panel1.Controls.Add(Me.txtHPPIncl)
        Me.Panel1.Controls.Add(Me.lblInclPPN)
        Me.Panel1.Controls.Add(Me.txtMarginH)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(435, 138)
        Me.Panel1.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnPPN_Calc, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnH_Sat_Cal, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(160, 66)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(272, 34)
        Me.TableLayoutPanel1.TabIndex = 302
        '
        'btnPPN_Calc
        '
        Me.btnPPN_Calc.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnPPN_Calc.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPPN_Calc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPPN_Calc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPPN_Calc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPPN_Calc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPPN_Calc.ForeColor = System.Drawing.Color.Black
        Me.btnPPN_Calc.ImageKey = "Calculator.ico"
        Me.btnPPN_Calc.Location = New System.Drawing.Point(139, 3)
        Me.btnPPN_Calc.Name = "btnPPN_Calc"
        Me.btnPPN_Calc.Padding = New System.Windows.Forms.Padding(3)
        Me.btnPPN_Calc.Size = New System.Drawing.Size(130, 28)
        Me.btnPPN_Calc.TabIndex = 292
        Me.btnPPN_Calc.Text = "Calc HPP+PPN(Ctrl+P)"
        Me.btnPPN_Calc.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPPN_Calc.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip.SetToolTip(Me.btnPPN_Calc, "Menghitung Harga+PPN (Untuk perusahaan Non PKP)")
        Me.btnPPN_Calc.UseVisualStyleBackColor = True
        '
        'btnH_Sat_Cal
        '
        Me.btnH_Sat_Cal.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnH_Sat_Cal.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnH_Sat_Cal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnH_Sat_Cal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnH_Sat_Cal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnH_Sat_Cal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnH_Sat_Cal.ForeColor = System.Drawing.Color.Black
        Me.btnH_Sat_Cal.ImageKey = "calculator.ico"
        Me.btnH_Sat_Cal.Location = New System.Drawing.Point(3, 3)
        Me.btnH_Sat_Cal.Name = "btnH_Sat_Cal"
        Me.btnH_Sat_Cal.Padding = New System.Windows.Forms.Padding(3)
        Me.btnH_Sat_Cal.Size = New System.Drawing.Size(130, 28)
        Me.btnH_Sat_Cal.TabIndex = 293
        Me.btnH_Sat_Cal.Text = "Calc HPP(Ctrl+N)"
        Me.btnH_Sat_Cal.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnH_Sat_Cal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip.SetToolTip(Me.btnH_Sat_Cal, "Kalkulator untuk menghitung Harga Satuan ")
        Me.btnH_Sat_Cal.UseVisualStyleBackColor = True
        '
        'btnHPP
        '
        Me.btnHPP.Location = New System.Drawing.Point(80, 3)
        Me.btnHPP.Name = "btnHPP"
        Me.btnHPP.Size = New System.Drawing.Size(73, 25)
        Me.btnHPP.TabIndex = 56
        Me.btnHPP.Text = "Ubah HPP"
        Me.btnHPP.UseVisualStyleBackColor = True
        '
        'chkShowMemberPrice
        '
        Me.chkShowMemberPrice.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkShowMemberPrice.AutoSize = True
        Me.chkShowMemberPrice.Checked = True
        Me.chkShowMemberPrice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowMemberPrice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkShowMemberPrice.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowMemberPrice.Location = New System.Drawing.Point(160, 110)
        Me.chkShowMemberPrice.Name = "chkShowMemberPrice"
        Me.chkShowMemberPrice.Size = New System.Drawing.Size(156, 25)
        Me.chkShowMemberPrice.TabIndex = 301
        Me.chkShowMemberPrice.Text = "Tampilkan Harga Member"
        Me.ToolTip.SetToolTip(Me.chkShowMemberPrice, "Tampilkan Member" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Harga Khusus (Terhubung d" & _
                "engan Type Harga Pada Customer/Member)")
        Me.chkShowMemberPrice.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(5, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 17)
        Me.Label8.TabIndex = 44
        Me.Label8.Text = "HPP"
        '
        'txtHPP
        '
        Me.txtHPP.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPP.Location = New System.Drawing.Point(159, 3)
        Me.txtHPP.Name = "txtHPP"
        Me.txtHPP.Size = New System.Drawing.Size(93, 25)
        Me.txtHPP.TabIndex = 45
        Me.txtHPP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.txtHPP, "Harga Pokok/Harga Beli")
        '
        'lblHarga
        '
        Me.lblHarga.AutoSize = True
        Me.lblHarga.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHarga.Location = New System.Drawing.Point(3, 37)
        Me.lblHarga.Name = "lblHarga"
        Me.lblHarga.Size = New System.Drawing.Size(44, 17)
        Me.lblHarga.TabIndex = 48
        Me.lblHarga.Text = "Harga"
        '
        'txtHarga
        '
        Me.txtHarga.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHarga.Location = New System.Drawing.Point(160, 34)
        Me.txtHarga.Name = "txtHarga"
        Me.txtHarga.Size = New System.Drawing.Size(93, 25)
        Me.txtHarga.TabIndex = 49
        Me.txtHarga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.txtHarga, "Harga Jual Standard")
        '
        'txtHPPIncl
        '
        Me.txtHPPIncl.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPPIncl.Location = New System.Drawing.Point(316, 3)
        Me.txtHPPIncl.Name = "txtHPPIncl"
        Me.txtHPPIncl.Size = New System.Drawing.Size(92, 25)
        Me.txtHPPIncl.TabIndex = 267
        Me.txtHPPIncl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.txtHPPIncl, "Harga Pokok/Harga Beli+PPN")
        '
        'lblInclPPN
        '
        Me.lblInclPPN.AutoSize = True
        Me.lblInclPPN.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInclPPN.Location = New System.Drawing.Point(255, 6)
        Me.lblInclPPN.Name = "lblInclPPN"
        Me.lblInclPPN.Size = New System.Drawing.Size(55, 17)
        Me.lblInclPPN.TabIndex = 268
        Me.lblInclPPN.Text = "Incl PPN"
        '
        'txtMarginH
        '
        Me.txtMarginH.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMarginH.Location = New System.Drawing.Point(259, 34)
        Me.txtMarginH.Name = "txtMarginH"
        Me.txtMarginH.Size = New System.Drawing.Size(51, 25)
        Me.txtMarginH.TabIndex = 275
        Me.txtMarginH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.txtMarginH, "Margin Laba")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(316, 38)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 17)
        Me.Label11.TabIndex = 278
        Me.Label11.Text = "% Dari HPP"
        '
        'grpHargaMember
        '
        Me.grpHargaMember.Controls.Add(Me.lblDO)
        Me.grpHargaMember.Controls.Add(Me.txtHarga_DO)
        Me.grpHargaMember.Controls.Add(Me.txtMarginHDO)
        Me.grpHargaMember.Controls.Add(Me.Label18)
        Me.grpHargaMember.Controls.Add(Me.lblHGrosir)
        Me.grpHargaMember.Controls.Add(Me.txtHarga_G)
        Me.grpHargaMember.Controls.Add(Me.lblGrosirS)
        Me.grpHargaMember.Controls.Add(Me.txtHarga_GS)
        Me.grpHargaMember.Controls.Add(Me.txtMarginHG)
        Me.grpHargaMember.Controls.Add(Me.txtMarginHGS)
        Me.grpHargaMember.Controls.Add(Me.Label15)
        Me.grpHargaMember.Controls.Add(Me.Label16)
        Me.grpHargaMember.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpHargaMember.Location = New System.Drawing.Point(3, 147)
        Me.grpHargaMember.Name = "grpHargaMember"
        Me.grpHargaMember.Size = New System.Drawing.Size(435, 118)
        Me.grpHargaMember.TabIndex = 290
        Me.grpHargaMember.TabStop = False
        Me.grpHargaMember.Text = "Harga Khusus (Terhubung dengan Type Harga Pada Customer/Member)"
        '
        'lblDO
        '
        Me.lblDO.AutoSize = True
        Me.lblDO.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDO.Location = New System.Drawing.Point(6, 91)
        Me.lblDO.Name = "lblDO"
        Me.lblDO.Size = New System.Drawing.Size(67, 17)
        Me.lblDO.TabIndex = 281
        Me.lblDO.Text = "Grosir DO"
        '
        'txtHarga_DO
        '
        Me.txtHarga_DO.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHarga_DO.Location = New System.Drawing.Point(160, 90)
        Me.txtHarga_DO.Name = "txtHarga_DO"
        Me.txtHarga_DO.Size = New System.Drawing.Size(93, 25)
        Me.txtHarga_DO.TabIndex = 282
        Me.txtHarga_DO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMarginHDO
        '
        Me.txtMarginHDO.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMarginHDO.Location = New System.Drawing.Point(258, 90)
        Me.txtMarginHDO.Name = "txtMarginHDO"
        Me.txtMarginHDO.Size = New System.Drawing.Size(68, 25)
        Me.txtMarginHDO.TabIndex = 283
        Me.txtMarginHDO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.txtMarginHDO, "Margin Laba")
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(335, 91)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(74, 17)
        Me.Label18.TabIndex = 284
        Me.Label18.Text = "% Dari HPP"
        '
        'lblHGrosir
        '
        Me.lblHGrosir.AutoSize = True
        Me.lblHGrosir.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHGrosir.Location = New System.Drawing.Point(6, 29)
        Me.lblHGrosir.Name = "lblHGrosir"
        Me.lblHGrosir.Size = New System.Drawing.Size(44, 17)
        Me.lblHGrosir.TabIndex = 46
        Me.lblHGrosir.Text = "Grosir"
        '
        'txtHarga_G
        '
        Me.txtHarga_G.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHarga_G.Location = New System.Drawing.Point(160, 28)
        Me.txtHarga_G.Name = "txtHarga_G"
        Me.txtHarga_G.Size = New System.Drawing.Size(93, 25)
        Me.txtHarga_G.TabIndex = 47
        Me.txtHarga_G.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblGrosirS
        '
        Me.lblGrosirS.AutoSize = True
        Me.lblGrosirS.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrosirS.Location = New System.Drawing.Point(6, 60)
        Me.lblGrosirS.Name = "lblGrosirS"
        Me.lblGrosirS.Size = New System.Drawing.Size(89, 17)
        Me.lblGrosirS.TabIndex = 265
        Me.lblGrosirS.Text = "Grosir Special"
        '
        'txtHarga_GS
        '
        Me.txtHarga_GS.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHarga_GS.Location = New System.Drawing.Point(160, 59)
        Me.txtHarga_GS.Name = "txtHarga_GS"
        Me.txtHarga_GS.Size = New System.Drawing.Size(93, 25)
        Me.txtHarga_GS.TabIndex = 266
        Me.txtHarga_GS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMarginHG
        '
        Me.txtMarginHG.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMarginHG.Location = New System.Drawing.Point(258, 28)
        Me.txtMarginHG.Name = "txtMarginHG"
        Me.txtMarginHG.Size = New System.Drawing.Size(68, 25)
        Me.txtMarginHG.TabIndex = 276
        Me.txtMarginHG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.txtMarginHG, "Margin Laba")
        '
        'txtMarginHGS
        '
        Me.txtMarginHGS.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMarginHGS.Location = New System.Drawing.Point(258, 59)
        Me.txtMarginHGS.Name = "txtMarginHGS"
        Me.txtMarginHGS.Size = New System.Drawing.Size(68, 25)
        Me.txtMarginHGS.TabIndex = 277
        Me.txtMarginHGS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.txtMarginHGS, "Margin Laba")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(335, 27)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(74, 17)
        Me.Label15.TabIndex = 279
        Me.Label15.Text = "% Dari HPP"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(335, 60)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(74, 17)
        Me.Label16.TabIndex = 280
        Me.Label16.Text = "% Dari HPP"
        '
        'Panel2
        '
        Me.Panel2.AutoSize = True
        Me.Panel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.btnSimpan)
        Me.Panel2.Controls.Add(Me.btnHapus)
        Me.Panel2.Controls.Add(Me.txtStock)
        Me.Panel2.Controls.Add(Me.btnTutup)
        Me.Panel2.Controls.Add(Me.PB)
        Me.Panel2.Controls.Add(Me.btnBatal)
        Me.Panel2.Controls.Add(Me.btnSync)
        Me.Panel2.Controls.Add(Me.txtDisc)
        Me.Panel2.Controls.Add(Me.lblDisc)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.txtMax)
        Me.Panel2.Controls.Add(Me.txtMinimum)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.txtConsignor)
        Me.Panel2.Controls.Add(Me.txtConsignorName)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.cboLocation)
        Me.Panel2.Controls.Add(Me.txtStock_A)
        Me.Panel2.Controls.Add(Me.btnUpdateStock)
        Me.Panel2.Controls.Add(Me.btnBaru)
        Me.Panel2.Location = New System.Drawing.Point(3, 271)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(429, 241)
        Me.Panel2.TabIndex = 291
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(5, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 17)
        Me.Label13.TabIndex = 80
        Me.Label13.Text = "Discount"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 130)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(122, 17)
        Me.Label12.TabIndex = 57
        Me.Label12.Text = "Stock Semua Lokasi"
        '
        'btnSimpan
        '
        Me.btnSimpan.BackColor = System.Drawing.SystemColors.Control
        Me.btnSimpan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSimpan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSimpan.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSimpan.ForeColor = System.Drawing.Color.Black
        Me.btnSimpan.Image = CType(resources.GetObject("btnSimpan.Image"), System.Drawing.Image)
        Me.btnSimpan.Location = New System.Drawing.Point(160, 158)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(60, 49)
        Me.btnSimpan.TabIndex = 76
        Me.btnSimpan.Text = "Simpan"
        Me.btnSimpan.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSimpan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSimpan.UseVisualStyleBackColor = True
        '
        'btnHapus
        '
        Me.btnHapus.BackColor = System.Drawing.SystemColors.Control
        Me.btnHapus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnHapus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHapus.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHapus.ForeColor = System.Drawing.Color.Black
        Me.btnHapus.Image = CType(resources.GetObject("btnHapus.Image"), System.Drawing.Image)
        Me.btnHapus.Location = New System.Drawing.Point(299, 158)
        Me.btnHapus.Name = "btnHapus"
        Me.btnHapus.Size = New System.Drawing.Size(60, 49)
        Me.btnHapus.TabIndex = 77
        Me.btnHapus.Text = "&Hapus"
        Me.btnHapus.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHapus.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnHapus.UseVisualStyleBackColor = True
        '
        'txtStock
        '
        Me.txtStock.Enabled = False
        Me.txtStock.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStock.Location = New System.Drawing.Point(159, 127)
        Me.txtStock.Name = "txtStock"
        Me.txtStock.Size = New System.Drawing.Size(93, 25)
        Me.txtStock.TabIndex = 58
        Me.txtStock.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnTutup
        '
        Me.btnTutup.BackColor = System.Drawing.SystemColors.Control
        Me.btnTutup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnTutup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTutup.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnTutup.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTutup.ForeColor = System.Drawing.Color.Black
        Me.btnTutup.Image = CType(resources.GetObject("btnTutup.Image"), System.Drawing.Image)
        Me.btnTutup.Location = New System.Drawing.Point(365, 158)
        Me.btnTutup.Name = "btnTutup"
        Me.btnTutup.Size = New System.Drawing.Size(60, 49)
        Me.btnTutup.TabIndex = 78
        Me.btnTutup.Text = "&Tutup"
        Me.btnTutup.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTutup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnTutup.UseVisualStyleBackColor = True
        '
        'PB
        '
        Me.PB.Location = New System.Drawing.Point(160, 213)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(266, 25)
        Me.PB.TabIndex = 295
        '
        'btnBatal
        '
        Me.btnBatal.BackColor = System.Drawing.SystemColors.Control
        Me.btnBatal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnBatal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBatal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBatal.ForeColor = System.Drawing.Color.Black
        Me.btnBatal.Image = CType(resources.GetObject("btnBatal.Image"), System.Drawing.Image)
        Me.btnBatal.Location = New System.Drawing.Point(226, 158)
        Me.btnBatal.Name = "btnBatal"
        Me.btnBatal.Size = New System.Drawing.Size(60, 49)
        Me.btnBatal.TabIndex = 75
        Me.btnBatal.Text = "Batal"
        Me.btnBatal.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBatal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnBatal.UseVisualStyleBackColor = True
        '
        'btnSync
        '
        Me.btnSync.BackColor = System.Drawing.SystemColors.Control
        Me.btnSync.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSync.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSync.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSync.ForeColor = System.Drawing.Color.Black
        Me.btnSync.Image = CType(resources.GetObject("btnSync.Image"), System.Drawing.Image)
        Me.btnSync.Location = New System.Drawing.Point(9, 213)
        Me.btnSync.Name = "btnSync"
        Me.btnSync.Size = New System.Drawing.Size(139, 25)
        Me.btnSync.TabIndex = 294
        Me.btnSync.Text = "Upload Pulsa"
        Me.btnSync.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSync.UseVisualStyleBackColor = True
        '
        'txtDisc
        '
        Me.txtDisc.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisc.Location = New System.Drawing.Point(159, 3)
        Me.txtDisc.Name = "txtDisc"
        Me.txtDisc.Size = New System.Drawing.Size(93, 25)
        Me.txtDisc.TabIndex = 81
        Me.txtDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDisc
        '
        Me.lblDisc.AutoSize = True
        Me.lblDisc.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisc.Location = New System.Drawing.Point(255, 6)
        Me.lblDisc.Name = "lblDisc"
        Me.lblDisc.Size = New System.Drawing.Size(19, 17)
        Me.lblDisc.TabIndex = 82
        Me.lblDisc.Text = "%"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(5, 37)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(97, 17)
        Me.Label9.TabIndex = 83
        Me.Label9.Text = "Stock Minimum"
        '
        'txtMax
        '
        Me.txtMax.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMax.Location = New System.Drawing.Point(337, 34)
        Me.txtMax.Name = "txtMax"
        Me.txtMax.Size = New System.Drawing.Size(88, 25)
        Me.txtMax.TabIndex = 286
        Me.txtMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.txtMax, "Stok Maksimal(Referensi laporan over stok)")
        '
        'txtMinimum
        '
        Me.txtMinimum.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinimum.Location = New System.Drawing.Point(159, 34)
        Me.txtMinimum.Name = "txtMinimum"
        Me.txtMinimum.Size = New System.Drawing.Size(93, 25)
        Me.txtMinimum.TabIndex = 84
        Me.txtMinimum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.txtMinimum, "Stok Terendah (Referensi Laporan Stok Kritis)")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(253, 37)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(77, 17)
        Me.Label17.TabIndex = 285
        Me.Label17.Text = "Stock Maks."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(5, 68)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(121, 17)
        Me.Label10.TabIndex = 86
        Me.Label10.Text = "Supplier/Consignor"
        '
        'txtConsignor
        '
        Me.txtConsignor.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConsignor.Location = New System.Drawing.Point(159, 65)
        Me.txtConsignor.Name = "txtConsignor"
        Me.txtConsignor.Size = New System.Drawing.Size(93, 25)
        Me.txtConsignor.TabIndex = 87
        '
        'txtConsignorName
        '
        Me.txtConsignorName.Enabled = False
        Me.txtConsignorName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConsignorName.Location = New System.Drawing.Point(258, 65)
        Me.txtConsignorName.Name = "txtConsignorName"
        Me.txtConsignorName.Size = New System.Drawing.Size(167, 25)
        Me.txtConsignorName.TabIndex = 88
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 17)
        Me.Label1.TabIndex = 185
        Me.Label1.Text = "Stock Awal"
        '
        'cboLocation
        '
        Me.cboLocation.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboLocation.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLocation.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboLocation.FormattingEnabled = True
        Me.cboLocation.Location = New System.Drawing.Point(159, 96)
        Me.cboLocation.Name = "cboLocation"
        Me.cboLocation.Size = New System.Drawing.Size(93, 25)
        Me.cboLocation.TabIndex = 248
        '
        'txtStock_A
        '
        Me.txtStock_A.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStock_A.Location = New System.Drawing.Point(258, 96)
        Me.txtStock_A.Name = "txtStock_A"
        Me.txtStock_A.Size = New System.Drawing.Size(68, 25)
        Me.txtStock_A.TabIndex = 249
        Me.txtStock_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnUpdateStock
        '
        Me.btnUpdateStock.Location = New System.Drawing.Point(332, 96)
        Me.btnUpdateStock.Name = "btnUpdateStock"
        Me.btnUpdateStock.Size = New System.Drawing.Size(93, 25)
        Me.btnUpdateStock.TabIndex = 250
        Me.btnUpdateStock.Text = "Update Stock"
        Me.btnUpdateStock.UseVisualStyleBackColor = True
        '
        'btnBaru
        '
        Me.btnBaru.BackColor = System.Drawing.SystemColors.Control
        Me.btnBaru.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBaru.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBaru.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBaru.ForeColor = System.Drawing.Color.Black
        Me.btnBaru.Image = CType(resources.GetObject("btnBaru.Image"), System.Drawing.Image)
        Me.btnBaru.Location = New System.Drawing.Point(5, 158)
        Me.btnBaru.Name = "btnBaru"
        Me.btnBaru.Size = New System.Drawing.Size(143, 49)
        Me.btnBaru.TabIndex = 251
        Me.btnBaru.Text = "Data Baru (Alt+B)"
        Me.btnBaru.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBaru.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip.SetToolTip(Me.btnBaru, "Kosongkan Form dan buat data baru")
        Me.btnBaru.UseVisualStyleBackColor = True
        '
        'btnClearInactive
        '
        Me.btnClearInactive.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearInactive.Image = CType(resources.GetObject("btnClearInactive.Image"), System.Drawing.Image)
        Me.btnClearInactive.Location = New System.Drawing.Point(148, 39)
        Me.btnClearInactive.Name = "btnClearInactive"
        Me.btnClearInactive.Size = New System.Drawing.Size(66, 97)
        Me.btnClearInactive.TabIndex = 296
        Me.btnClearInactive.Text = "Hapus Barang Non Aktif"
        Me.btnClearInactive.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnClearInactive.UseVisualStyleBackColor = True
        '
        'btnRemoveDuplicate
        '
        Me.btnRemoveDuplicate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnRemoveDuplicate.BackColor = System.Drawing.SystemColors.Control
        Me.btnRemoveDuplicate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnRemoveDuplicate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRemoveDuplicate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveDuplicate.ForeColor = System.Drawing.Color.Black
        Me.btnRemoveDuplicate.Image = CType(resources.GetObject("btnRemoveDuplicate.Image"), System.Drawing.Image)
        Me.btnRemoveDuplicate.Location = New System.Drawing.Point(300, 39)
        Me.btnRemoveDuplicate.Name = "btnRemoveDuplicate"
        Me.btnRemoveDuplicate.Size = New System.Drawing.Size(72, 97)
        Me.btnRemoveDuplicate.TabIndex = 184
        Me.btnRemoveDuplicate.Text = "&Bersihkan Entri Duplikat"
        Me.btnRemoveDuplicate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRemoveDuplicate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnRemoveDuplicate.UseVisualStyleBackColor = True
        '
        'btnDeleted
        '
        Me.btnDeleted.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnDeleted.BackColor = System.Drawing.SystemColors.Control
        Me.btnDeleted.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnDeleted.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleted.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleted.ForeColor = System.Drawing.Color.Black
        Me.btnDeleted.Image = CType(resources.GetObject("btnDeleted.Image"), System.Drawing.Image)
        Me.btnDeleted.Location = New System.Drawing.Point(220, 40)
        Me.btnDeleted.Name = "btnDeleted"
        Me.btnDeleted.Size = New System.Drawing.Size(74, 96)
        Me.btnDeleted.TabIndex = 252
        Me.btnDeleted.Text = "Kembalikan Barang Terhapus"
        Me.btnDeleted.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDeleted.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDeleted.UseVisualStyleBackColor = True
        '
        'btnExport
        '
        Me.btnExport.AutoSize = True
        Me.btnExport.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnExport.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.Image = CType(resources.GetObject("btnExport.Image"), System.Drawing.Image)
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.Location = New System.Drawing.Point(148, 142)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(80, 30)
        Me.btnExport.TabIndex = 263
        Me.btnExport.Text = "Export"
        Me.btnExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip.SetToolTip(Me.btnExport, "Export Data")
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnImport
        '
        Me.btnImport.AutoSize = True
        Me.btnImport.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnImport.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImport.Image = CType(resources.GetObject("btnImport.Image"), System.Drawing.Image)
        Me.btnImport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImport.Location = New System.Drawing.Point(230, 142)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(81, 30)
        Me.btnImport.TabIndex = 264
        Me.btnImport.Text = "Import"
        Me.btnImport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip.SetToolTip(Me.btnImport, "Import Data")
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'btnBarcode
        '
        Me.btnBarcode.BackColor = System.Drawing.SystemColors.Control
        Me.btnBarcode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnBarcode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBarcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBarcode.ForeColor = System.Drawing.Color.Black
        Me.btnBarcode.Image = CType(resources.GetObject("btnBarcode.Image"), System.Drawing.Image)
        Me.btnBarcode.Location = New System.Drawing.Point(108, 2)
        Me.btnBarcode.Name = "btnBarcode"
        Me.btnBarcode.Size = New System.Drawing.Size(149, 46)
        Me.btnBarcode.TabIndex = 79
        Me.btnBarcode.Text = "Print Barcode"
        Me.btnBarcode.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBarcode.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip.SetToolTip(Me.btnBarcode, "Cetak Barcode Barang")
        Me.btnBarcode.UseVisualStyleBackColor = True
        '
        'btmHistoryHPP
        '
        Me.btmHistoryHPP.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btmHistoryHPP.BackColor = System.Drawing.SystemColors.Control
        Me.btmHistoryHPP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btmHistoryHPP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btmHistoryHPP.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btmHistoryHPP.ForeColor = System.Drawing.Color.Black
        Me.btmHistoryHPP.Image = CType(resources.GetObject("btmHistoryHPP.Image"), System.Drawing.Image)
        Me.btmHistoryHPP.Location = New System.Drawing.Point(385, 90)
        Me.btmHistoryHPP.Name = "btmHistoryHPP"
        Me.btmHistoryHPP.Size = New System.Drawing.Size(78, 46)
        Me.btmHistoryHPP.TabIndex = 289
        Me.btmHistoryHPP.Text = "History HPP"
        Me.btmHistoryHPP.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btmHistoryHPP.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip.SetToolTip(Me.btmHistoryHPP, "History Perubahan HPP")
        Me.btmHistoryHPP.UseVisualStyleBackColor = True
        '
        'btnTag
        '
        Me.btnTag.BackColor = System.Drawing.SystemColors.Control
        Me.btnTag.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnTag.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTag.ForeColor = System.Drawing.Color.Black
        Me.btnTag.Image = CType(resources.GetObject("btnTag.Image"), System.Drawing.Image)
        Me.btnTag.Location = New System.Drawing.Point(263, 2)
        Me.btnTag.Name = "btnTag"
        Me.btnTag.Size = New System.Drawing.Size(66, 46)
        Me.btnTag.TabIndex = 281
        Me.btnTag.Text = "Price Tag"
        Me.btnTag.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTag.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip.SetToolTip(Me.btnTag, "Cetak Label Harga Pada Rak")
        Me.btnTag.UseVisualStyleBackColor = True
        '
        'btnAddPoint
        '
        Me.btnAddPoint.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnAddPoint.BackColor = System.Drawing.SystemColors.Control
        Me.btnAddPoint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAddPoint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddPoint.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddPoint.ForeColor = System.Drawing.Color.Black
        Me.btnAddPoint.Image = CType(resources.GetObject("btnAddPoint.Image"), System.Drawing.Image)
        Me.btnAddPoint.Location = New System.Drawing.Point(385, 39)
        Me.btnAddPoint.Name = "btnAddPoint"
        Me.btnAddPoint.Size = New System.Drawing.Size(78, 46)
        Me.btnAddPoint.TabIndex = 287
        Me.btnAddPoint.Text = "Hadiah Point"
        Me.btnAddPoint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAddPoint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip.SetToolTip(Me.btnAddPoint, "Jadikan Sebagai Hadiah Point")
        Me.btnAddPoint.UseVisualStyleBackColor = True
        '
        'btnKomisi
        '
        Me.btnKomisi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnKomisi.ImageKey = "add.png"
        Me.btnKomisi.ImageList = Me.btnSmall
        Me.btnKomisi.Location = New System.Drawing.Point(385, 3)
        Me.btnKomisi.Name = "btnKomisi"
        Me.btnKomisi.Size = New System.Drawing.Size(78, 32)
        Me.btnKomisi.TabIndex = 299
        Me.btnKomisi.Text = "Komisi"
        Me.btnKomisi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip.SetToolTip(Me.btnKomisi, "Komisi *Jika ada")
        Me.btnKomisi.UseVisualStyleBackColor = True
        '
        'btnSmall
        '
        Me.btnSmall.ImageStream = CType(resources.GetObject("btnSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.btnSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.btnSmall.Images.SetKeyName(0, "remove.png")
        Me.btnSmall.Images.SetKeyName(1, "add.png")
        '
        'txtIndikasi
        '
        Me.txtIndikasi.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndikasi.Location = New System.Drawing.Point(109, 4)
        Me.txtIndikasi.Name = "txtIndikasi"
        Me.txtIndikasi.Size = New System.Drawing.Size(359, 25)
        Me.txtIndikasi.TabIndex = 298
        '
        'lblIndikasi
        '
        Me.lblIndikasi.AutoSize = True
        Me.lblIndikasi.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIndikasi.Location = New System.Drawing.Point(8, 7)
        Me.lblIndikasi.Name = "lblIndikasi"
        Me.lblIndikasi.Size = New System.Drawing.Size(95, 17)
        Me.lblIndikasi.TabIndex = 297
        Me.lblIndikasi.Text = "Indikasi/B. Aktif"
        '
        'btnMultiSatuan
        '
        Me.btnMultiSatuan.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMultiSatuan.Location = New System.Drawing.Point(263, 38)
        Me.btnMultiSatuan.Name = "btnMultiSatuan"
        Me.btnMultiSatuan.Size = New System.Drawing.Size(88, 25)
        Me.btnMultiSatuan.TabIndex = 291
        Me.btnMultiSatuan.Text = "Multi Satuan"
        Me.btnMultiSatuan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip.SetToolTip(Me.btnMultiSatuan, "Tambah Multi Satuan" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex : Dus, Slop, Dll" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mult" & _
                "i Level Harga Juga Disini")
        Me.btnMultiSatuan.UseVisualStyleBackColor = True
        '
        'chkPointEnabled
        '
        Me.chkPointEnabled.AutoSize = True
        Me.chkPointEnabled.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPointEnabled.Location = New System.Drawing.Point(222, 3)
        Me.chkPointEnabled.Name = "chkPointEnabled"
        Me.chkPointEnabled.Size = New System.Drawing.Size(98, 21)
        Me.chkPointEnabled.TabIndex = 288
        Me.chkPointEnabled.Text = "Hitung Point"
        Me.ToolTip.SetToolTip(Me.chkPointEnabled, "Apakah membeli barang/jasa ini mendapatkan point?")
        Me.chkPointEnabled.UseVisualStyleBackColor = True
        '
        'btnBeratSatuan
        '
        Me.btnBeratSatuan.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBeratSatuan.ImageKey = "add.png"
        Me.btnBeratSatuan.ImageList = Me.btnSmall
        Me.btnBeratSatuan.Location = New System.Drawing.Point(262, 3)
        Me.btnBeratSatuan.Name = "btnBeratSatuan"
        Me.btnBeratSatuan.Size = New System.Drawing.Size(110, 32)
        Me.btnBeratSatuan.TabIndex = 283
        Me.btnBeratSatuan.Text = "Berat Barang"
        Me.btnBeratSatuan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip.SetToolTip(Me.btnBeratSatuan, "Berat barang per satuan dan ongkos angkut nya (Jika ada)")
        Me.btnBeratSatuan.UseVisualStyleBackColor = True
        '
        'btnJenis
        '
        Me.btnJenis.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnJenis.Location = New System.Drawing.Point(351, 3)
        Me.btnJenis.Name = "btnJenis"
        Me.btnJenis.Size = New System.Drawing.Size(117, 25)
        Me.btnJenis.TabIndex = 262
        Me.btnJenis.Text = "+ Tambah Jenis"
        Me.btnJenis.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip.SetToolTip(Me.btnJenis, "Buat Jenis/kelompok Baru")
        Me.btnJenis.UseVisualStyleBackColor = True
        '
        'cboJenis
        '
        Me.cboJenis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboJenis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboJenis.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboJenis.FormattingEnabled = True
        Me.cboJenis.Location = New System.Drawing.Point(109, 3)
        Me.cboJenis.Name = "cboJenis"
        Me.cboJenis.Size = New System.Drawing.Size(236, 25)
        Me.cboJenis.TabIndex = 261
        Me.ToolTip.SetToolTip(Me.cboJenis, "Pilih Jenis Barang" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tekan ""Enter"" untuk membuat kode barang otomatis berd" & _
                "asarkan jenis")
        '
        'LblLokasiGambar
        '
        Me.LblLokasiGambar.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLokasiGambar.Location = New System.Drawing.Point(4, 36)
        Me.LblLokasiGambar.Name = "LblLokasiGambar"
        Me.LblLokasiGambar.Size = New System.Drawing.Size(99, 10)
        Me.LblLokasiGambar.TabIndex = 259
        Me.LblLokasiGambar.Visible = False
        '
        'HapusGambarBtn
        '
        Me.HapusGambarBtn.AutoSize = True
        Me.HapusGambarBtn.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.HapusGambarBtn.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HapusGambarBtn.ImageKey = "remove.png"
        Me.HapusGambarBtn.ImageList = Me.btnSmall
        Me.HapusGambarBtn.Location = New System.Drawing.Point(46, 140)
        Me.HapusGambarBtn.Name = "HapusGambarBtn"
        Me.HapusGambarBtn.Size = New System.Drawing.Size(30, 30)
        Me.HapusGambarBtn.TabIndex = 258
        Me.HapusGambarBtn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.HapusGambarBtn.UseVisualStyleBackColor = True
        '
        'AmbilGambarBtn
        '
        Me.AmbilGambarBtn.AutoSize = True
        Me.AmbilGambarBtn.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.AmbilGambarBtn.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmbilGambarBtn.ImageKey = "add.png"
        Me.AmbilGambarBtn.ImageList = Me.btnSmall
        Me.AmbilGambarBtn.Location = New System.Drawing.Point(12, 140)
        Me.AmbilGambarBtn.Name = "AmbilGambarBtn"
        Me.AmbilGambarBtn.Size = New System.Drawing.Size(30, 30)
        Me.AmbilGambarBtn.TabIndex = 257
        Me.AmbilGambarBtn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.AmbilGambarBtn.UseVisualStyleBackColor = True
        '
        'PicGambar
        '
        Me.PicGambar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicGambar.Location = New System.Drawing.Point(10, 3)
        Me.PicGambar.Name = "PicGambar"
        Me.PicGambar.Size = New System.Drawing.Size(131, 131)
        Me.PicGambar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGambar.TabIndex = 256
        Me.PicGambar.TabStop = False
        '
        'chkBKP
        '
        Me.chkBKP.AutoSize = True
        Me.chkBKP.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBKP.Location = New System.Drawing.Point(167, 3)
        Me.chkBKP.Name = "chkBKP"
        Me.chkBKP.Size = New System.Drawing.Size(49, 21)
        Me.chkBKP.TabIndex = 255
        Me.chkBKP.Text = "BKP"
        Me.ToolTip.SetToolTip(Me.chkBKP, "Apakah Barang Kena Pajak? (Misal Beras, Rokok bukan BKP)")
        Me.chkBKP.UseVisualStyleBackColor = True
        '
        'btnCari
        '
        Me.btnCari.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCari.Image = CType(resources.GetObject("btnCari.Image"), System.Drawing.Image)
        Me.btnCari.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCari.Location = New System.Drawing.Point(263, 34)
        Me.btnCari.Name = "btnCari"
        Me.btnCari.Size = New System.Drawing.Size(82, 26)
        Me.btnCari.TabIndex = 183
        Me.btnCari.Text = "F5 : Cari"
        Me.btnCari.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.btnCari, "Cari Barang di daftar")
        Me.btnCari.UseVisualStyleBackColor = True
        '
        'chkStocked
        '
        Me.chkStocked.AutoSize = True
        Me.chkStocked.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStocked.Location = New System.Drawing.Point(326, 3)
        Me.chkStocked.Name = "chkStocked"
        Me.chkStocked.Size = New System.Drawing.Size(94, 21)
        Me.chkStocked.TabIndex = 89
        Me.chkStocked.Text = "Hitung Stok"
        Me.ToolTip.SetToolTip(Me.chkStocked, "Apakah Stok dihitung? (Misal jasa tidak ada stok nya)")
        Me.chkStocked.UseVisualStyleBackColor = True
        '
        'chkStatus
        '
        Me.chkStatus.AutoSize = True
        Me.chkStatus.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStatus.Location = New System.Drawing.Point(109, 3)
        Me.chkStatus.Name = "chkStatus"
        Me.chkStatus.Size = New System.Drawing.Size(52, 21)
        Me.chkStatus.TabIndex = 55
        Me.chkStatus.Text = "Aktif"
        Me.ToolTip.SetToolTip(Me.chkStatus, "Aktif/Non Aktifkab Barang")
        Me.chkStatus.UseVisualStyleBackColor = True
        '
        'lblKodeBaru
        '
        Me.lblKodeBaru.AutoSize = True
        Me.lblKodeBaru.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKodeBaru.Location = New System.Drawing.Point(8, 6)
        Me.lblKodeBaru.Name = "lblKodeBaru"
        Me.lblKodeBaru.Size = New System.Drawing.Size(69, 17)
        Me.lblKodeBaru.TabIndex = 54
        Me.lblKodeBaru.Text = "Kode Baru"
        '
        'txtKodeBaru
        '
        Me.txtKodeBaru.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKodeBaru.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKodeBaru.Location = New System.Drawing.Point(109, 3)
        Me.txtKodeBaru.MaxLength = 50
        Me.txtKodeBaru.Name = "txtKodeBaru"
        Me.txtKodeBaru.Size = New System.Drawing.Size(148, 25)
        Me.txtKodeBaru.TabIndex = 53
        '
        'btnChange_Code
        '
        Me.btnChange_Code.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_Code.Location = New System.Drawing.Point(351, 34)
        Me.btnChange_Code.Name = "btnChange_Code"
        Me.btnChange_Code.Size = New System.Drawing.Size(117, 26)
        Me.btnChange_Code.TabIndex = 52
        Me.btnChange_Code.Text = "Ubah Kode"
        Me.ToolTip.SetToolTip(Me.btnChange_Code, "Ubah Kode Barang")
        Me.btnChange_Code.UseVisualStyleBackColor = True
        '
        'txtSatuan_G
        '
        Me.txtSatuan_G.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSatuan_G.Location = New System.Drawing.Point(193, 38)
        Me.txtSatuan_G.Name = "txtSatuan_G"
        Me.txtSatuan_G.Size = New System.Drawing.Size(10, 25)
        Me.txtSatuan_G.TabIndex = 43
        Me.txtSatuan_G.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSatuan_G.Visible = False
        '
        'txtSatuan
        '
        Me.txtSatuan.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSatuan.Location = New System.Drawing.Point(109, 38)
        Me.txtSatuan.Name = "txtSatuan"
        Me.txtSatuan.Size = New System.Drawing.Size(148, 25)
        Me.txtSatuan.TabIndex = 41
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 17)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "Satuan"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 17)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Jenis"
        '
        'txtNama
        '
        Me.txtNama.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNama.Location = New System.Drawing.Point(109, 7)
        Me.txtNama.Name = "txtNama"
        Me.txtNama.Size = New System.Drawing.Size(359, 25)
        Me.txtNama.TabIndex = 36
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 17)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Nama"
        '
        'txtKodeBrg
        '
        Me.txtKodeBrg.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKodeBrg.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKodeBrg.Location = New System.Drawing.Point(109, 34)
        Me.txtKodeBrg.Name = "txtKodeBrg"
        Me.txtKodeBrg.Size = New System.Drawing.Size(148, 25)
        Me.txtKodeBrg.TabIndex = 34
        Me.ToolTip.SetToolTip(Me.txtKodeBrg, "Biarkan Otomatis diisi Sistem " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Scan Barcode Pada Barang" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A" & _
                "tau Tekan F5 Untuk Mencari")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 17)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Kode"
        '
        'pictBarcode
        '
        Me.pictBarcode.Location = New System.Drawing.Point(40, 36)
        Me.pictBarcode.Name = "pictBarcode"
        Me.pictBarcode.Size = New System.Drawing.Size(37, 10)
        Me.pictBarcode.TabIndex = 272
        Me.pictBarcode.TabStop = False
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'ExcelFile
        '
        Me.ExcelFile.Filter = "Microsoft Excel (*.xlsx)|*.xlsx"
        '
        'CSVFile
        '
        Me.CSVFile.Filter = "CSV Files |*.csv|Text Files|*.txt"
        '
        'ContextMenuImport
        '
        Me.ContextMenuImport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportFromCSVToolStripMenuItem, Me.ImportFromExcelToolStripMenuItem})
        Me.ContextMenuImport.Name = "ContextMenuExport"
        Me.ContextMenuImport.Size = New System.Drawing.Size(172, 48)
        '
        'ImportFromCSVToolStripMenuItem
        '
        Me.ImportFromCSVToolStripMenuItem.Name = "ImportFromCSVToolStripMenuItem"
        Me.ImportFromCSVToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.ImportFromCSVToolStripMenuItem.Text = "Import From CSV"
        '
        'ImportFromExcelToolStripMenuItem
        '
        Me.ImportFromExcelToolStripMenuItem.Name = "ImportFromExcelToolStripMenuItem"
        Me.ImportFromExcelToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.ImportFromExcelToolStripMenuItem.Text = "Import From Excel"
        '
        'ExportToCSVToolStripMenuItem
        '
        Me.ExportToCSVToolStripMenuItem.Name = "ExportToCSVToolStripMenuItem"
        Me.ExportToCSVToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.ExportToCSVToolStripMenuItem.Text = "Export To CSV"
        '
        'ExportToExcelToolStripMenuItem
        '
        Me.ExportToExcelToolStripMenuItem.Name = "ExportToExcelToolStripMenuItem"
        Me.ExportToExcelToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.ExportToExcelToolStripMenuItem.Text = "Export To Excel"
        '
        'ContextMenuExport
        '
        Me.ContextMenuExport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToCSVToolStripMenuItem, Me.ExportToExcelToolStripMenuItem})
        Me.ContextMenuExport.Name = "ContextMenuExport"
        Me.ContextMenuExport.Size = New System.Drawing.Size(154, 48)
        '
        'ContextMenuBarcode
        '
        Me.ContextMenuBarcode.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.ContextMenuBarcode.Name = "ContextMenuExport"
        Me.ContextMenuBarcode.Size = New System.Drawing.Size(163, 48)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(162, 22)
        Me.ToolStripMenuItem1.Text = "Laserjet/Inkjet"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(162, 22)
        Me.ToolStripMenuItem2.Text = "Xprinter Thermal"
        '
        'BackgroundInsert
        '
        Me.BackgroundInsert.WorkerReportsProgress = True
        '
        'ToolTip
        '
        Me.ToolTip.AutoPopDelay = 5000
        Me.ToolTip.InitialDelay = 500
        Me.ToolTip.IsBalloon = True
        Me.ToolTip.ReshowDelay = 100
        Me.ToolTip.ShowAlways = True
        Me.ToolTip.UseAnimation = False
        Me.ToolTip.UseFading = False
        '
        'chkShowAdvance
        '
        Me.chkShowAdvance.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkShowAdvance.AutoSize = True
        Me.chkShowAdvance.Checked = True
        Me.chkShowAdvance.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowAdvance.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkShowAdvance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowAdvance.Location = New System.Drawing.Point(109, 51)
        Me.chkShowAdvance.Name = "chkShowAdvance"
        Me.chkShowAdvance.Size = New System.Drawing.Size(148, 25)
        Me.chkShowAdvance.TabIndex = 302
        Me.chkShowAdvance.Text = "Tampilkan Lebih Banyak"
        Me.ToolTip.SetToolTip(Me.chkShowAdvance, "Tampilkan Tombol Lainnya")
        Me.chkShowAdvance.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelBasicInfo)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel4)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel5)
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelIndikasi)
        Me.FlowLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel3)
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelAdvance)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 8)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(477, 524)
        Me.FlowLayoutPanel1.TabIndex = 34
        '
        'PanelBasicInfo
        '
        Me.PanelBasicInfo.AutoSize = True
        Me.PanelBasicInfo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelBasicInfo.Controls.Add(Me.cboJenis)
        Me.PanelBasicInfo.Controls.Add(Me.Label3)
        Me.PanelBasicInfo.Controls.Add(Me.txtKodeBrg)
        Me.PanelBasicInfo.Controls.Add(Me.Label5)
        Me.PanelBasicInfo.Controls.Add(Me.btnJenis)
        Me.PanelBasicInfo.Controls.Add(Me.btnChange_Code)
        Me.PanelBasicInfo.Controls.Add(Me.btnCari)
        Me.PanelBasicInfo.Location = New System.Drawing.Point(3, 3)
        Me.PanelBasicInfo.Name = "PanelBasicInfo"
        Me.PanelBasicInfo.Size = New System.Drawing.Size(471, 63)
        Me.PanelBasicInfo.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.AutoSize = True
        Me.Panel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel4.Controls.Add(Me.txtKodeBaru)
        Me.Panel4.Controls.Add(Me.lblKodeBaru)
        Me.Panel4.Location = New System.Drawing.Point(3, 72)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(260, 31)
        Me.Panel4.TabIndex = 304
        '
        'Panel5
        '
        Me.Panel5.AutoSize = True
        Me.Panel5.Controls.Add(Me.txtNama)
        Me.Panel5.Controls.Add(Me.txtSatuan)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Controls.Add(Me.btnMultiSatuan)
        Me.Panel5.Controls.Add(Me.txtSatuan_G)
        Me.Panel5.Location = New System.Drawing.Point(3, 109)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(471, 66)
        Me.Panel5.TabIndex = 305
        '
        'PanelIndikasi
        '
        Me.PanelIndikasi.AutoSize = True
        Me.PanelIndikasi.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelIndikasi.Controls.Add(Me.lblIndikasi)
        Me.PanelIndikasi.Controls.Add(Me.txtIndikasi)
        Me.PanelIndikasi.Location = New System.Drawing.Point(3, 181)
        Me.PanelIndikasi.Name = "PanelIndikasi"
        Me.PanelIndikasi.Size = New System.Drawing.Size(471, 32)
        Me.PanelIndikasi.TabIndex = 1
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSize = True
        Me.FlowLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel2.Controls.Add(Me.lblDummy)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkStatus)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkBKP)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkPointEnabled)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkStocked)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 219)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(423, 27)
        Me.FlowLayoutPanel2.TabIndex = 306
        '
        'lblDummy
        '
        Me.lblDummy.Location = New System.Drawing.Point(3, 0)
        Me.lblDummy.Name = "lblDummy"
        Me.lblDummy.Size = New System.Drawing.Size(100, 23)
        Me.lblDummy.TabIndex = 289
        '
        'Panel3
        '
        Me.Panel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel3.Controls.Add(Me.chkShowAdvance)
        Me.Panel3.Controls.Add(Me.btnBarcode)
        Me.Panel3.Controls.Add(Me.btnTag)
        Me.Panel3.Location = New System.Drawing.Point(3, 252)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(471, 78)
        Me.Panel3.TabIndex = 303
        '
        'PanelAdvance
        '
        Me.PanelAdvance.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelAdvance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelAdvance.Controls.Add(Me.btnOngkosKerja)
        Me.PanelAdvance.Controls.Add(Me.btnClearInactive)
        Me.PanelAdvance.Controls.Add(Me.btnRemoveDuplicate)
        Me.PanelAdvance.Controls.Add(Me.btnAddPoint)
        Me.PanelAdvance.Controls.Add(Me.btnDeleted)
        Me.PanelAdvance.Controls.Add(Me.btnKomisi)
        Me.PanelAdvance.Controls.Add(Me.btnExport)
        Me.PanelAdvance.Controls.Add(Me.btmHistoryHPP)
        Me.PanelAdvance.Controls.Add(Me.btnImport)
        Me.PanelAdvance.Controls.Add(Me.btnBeratSatuan)
        Me.PanelAdvance.Controls.Add(Me.PicGambar)
        Me.PanelAdvance.Controls.Add(Me.LblLokasiGambar)
        Me.PanelAdvance.Controls.Add(Me.AmbilGambarBtn)
        Me.PanelAdvance.Controls.Add(Me.HapusGambarBtn)
        Me.PanelAdvance.Controls.Add(Me.pictBarcode)
        Me.PanelAdvance.Location = New System.Drawing.Point(3, 336)
        Me.PanelAdvance.Name = "PanelAdvance"
        Me.PanelAdvance.Size = New System.Drawing.Size(471, 185)
        Me.PanelAdvance.TabIndex = 2
        '
        'imgButton
        '
        Me.imgButton.ImageStream = CType(resources.GetObject("imgButton.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgButton.TransparentColor = System.Drawing.Color.Transparent
        Me.imgButton.Images.SetKeyName(0, "calculator.ico")
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.calcHPP, Me.calcPPN})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(931, 24)
        Me.MenuStrip.TabIndex = 303
        Me.MenuStrip.Text = "MenuStrip1"
        Me.MenuStrip.Visible = False
        '
        'calcHPP
        '
        Me.calcHPP.Name = "calcHPP"
        Me.calcHPP.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.calcHPP.Size = New System.Drawing.Size(99, 20)
        Me.calcHPP.Text = "Calculator HPP"
        '
        'calcPPN
        '
        Me.calcPPN.Name = "calcPPN"
        Me.calcPPN.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.calcPPN.Size = New System.Drawing.Size(130, 20)
        Me.calcPPN.Text = "Calculator HPP+PPN"
        '
        'btnOngkosKerja
        '
        Me.btnOngkosKerja.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOngkosKerja.ImageKey = "add.png"
        Me.btnOngkosKerja.ImageList = Me.btnSmall
        Me.btnOngkosKerja.Location = New System.Drawing.Point(149, 2)
        Me.btnOngkosKerja.Name = "btnOngkosKerja"
        Me.btnOngkosKerja.Size = New System.Drawing.Size(110, 32)
        Me.btnOngkosKerja.TabIndex = 300
        Me.btnOngkosKerja.Text = "Ongkos Kerja"
        Me.btnOngkosKerja.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip.SetToolTip(Me.btnOngkosKerja, "Berat barang per satuan dan ongkos angkut nya (Jika ada)")
        Me.btnOngkosKerja.UseVisualStyleBackColor = True
        '
        'Barang
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CancelButton = Me.btnTutup
        Me.ClientSize = New System.Drawing.Size(931, 529)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.FlowLayoutPanel)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Barang"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Master Barang/Jasa"
        Me.FlowLayoutPanel.ResumeLayout(False)
        Me.FlowLayoutPanel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.grpHargaMember.ResumeLayout(False)
        Me.grpHargaMember.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PicGambar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuImport.ResumeLayout(False)
        Me.ContextMenuExport.ResumeLayout(False)
        Me.ContextMenuBarcode.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.PanelBasicInfo.ResumeLayout(False)
        Me.PanelBasicInfo.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.PanelIndikasi.ResumeLayout(False)
        Me.PanelIndikasi.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.PanelAdvance.ResumeLayout(False)
        Me.PanelAdvance.PerformLayout()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
