Partial Class Sales_Faktur
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sales_Faktur))
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtSatuanGrosir = New System.Windows.Forms.TextBox()
        Me.lblUserName = New System.Windows.Forms.Label()
        Me.lblUserID = New System.Windows.Forms.Label()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BayarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimpanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BatalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TutupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiscAkhirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCariMember = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCariBarang = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCariOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDiscAkhir = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cboAkun = New System.Windows.Forms.ComboBox()
        Me.txtJT = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtJW = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSisa = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtBayar = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTotalDisc = New System.Windows.Forms.TextBox()
        Me.btnSimpan = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CR = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.txtJurnal_ID = New System.Windows.Forms.TextBox()
        Me.txtTotalHPP = New System.Windows.Forms.TextBox()
        Me.grpCustomer = New System.Windows.Forms.GroupBox()
        Me.txtSisaLimit = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cboSalesman = New System.Windows.Forms.ComboBox()
        Me.cboHarga = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnCariMember = New System.Windows.Forms.Button()
        Me.txtNama_C = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtKode_C = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtHutang = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtHarga = New System.Windows.Forms.TextBox()
        Me.cboSatuan = New System.Windows.Forms.ComboBox()
        Me.chkHistory = New System.Windows.Forms.CheckBox()
        Me.cboPPN = New System.Windows.Forms.ComboBox()
        Me.txtHPP = New System.Windows.Forms.TextBox()
        Me.btnCariOrder = New System.Windows.Forms.Button()
        Me.cboLocation = New System.Windows.Forms.ComboBox()
        Me.txtNamaBarang = New System.Windows.Forms.ComboBox()
        Me.txtKodeBarang = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDisc2 = New System.Windows.Forms.TextBox()
        Me.btnCariBarang = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rdoPercent = New System.Windows.Forms.RadioButton()
        Me.rdoRP = New System.Windows.Forms.RadioButton()
        Me.txtDisc = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtQty = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNoFak = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblPersen = New System.Windows.Forms.Label()
        Me.chkQty = New System.Windows.Forms.CheckBox()
        Me.txtSatuanStandard = New System.Windows.Forms.TextBox()
        Me.chkDisc = New System.Windows.Forms.CheckBox()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.grpInfo = New System.Windows.Forms.GroupBox()
        Me.txtTotalBrg = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtTotalJasa = New System.Windows.Forms.TextBox()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.DGX = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.txtGrandTotal = New System.Windows.Forms.Label()
        Me.lblNaper = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnBayar = New System.Windows.Forms.Button()
        Me.btnDisc = New System.Windows.Forms.Button()
        Me.btnCariOrder2 = New System.Windows.Forms.Button()
        Me.btnCariBarang2 = New System.Windows.Forms.Button()
        Me.btnCariMember2 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.DGXHistory = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.lblSubtotal = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.MenuStrip.SuspendLayout()
        Me.GroupBox.SuspendLayout()
        Me.grpCustomer.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grpInfo.SuspendLayout()
        CType(Me.DGX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DGXHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSatuanGrosir
        '
        Me.txtSatuanGrosir.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSatuanGrosir.Location = New System.Drawing.Point(486, 297)
        Me.txtSatuanGrosir.Name = "txtSatuanGrosir"
        Me.txtSatuanGrosir.Size = New System.Drawing.Size(51, 24)
        Me.txtSatuanGrosir.TabIndex = 15
        Me.txtSatuanGrosir.Text = "Grosir"
        Me.txtSatuanGrosir.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblUserName
        '
        Me.lblUserName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUserName.BackColor = System.Drawing.Color.Transparent
        Me.lblUserName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserName.Location = New System.Drawing.Point(1, 480)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(142, 18)
        Me.lblUserName.TabIndex = 21
        Me.lblUserName.Text = "User Name"
        Me.lblUserName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUserID
        '
        Me.lblUserID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserID.BackColor = System.Drawing.Color.Transparent
        Me.lblUserID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserID.Location = New System.Drawing.Point(104, 338)
        Me.lblUserID.Name = "lblUserID"
        Me.lblUserID.Size = New System.Drawing.Size(98, 18)
        Me.lblUserID.TabIndex = 22
        Me.lblUserID.Text = "AD-01"
        Me.lblUserID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ItemToolStripMenuItem, Me.mnuCariMember, Me.mnuCariBarang, Me.mnuCariOrder})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1144, 24)
        Me.MenuStrip.TabIndex = 117
        Me.MenuStrip.Visible = False
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BayarToolStripMenuItem, Me.SimpanToolStripMenuItem, Me.BatalToolStripMenuItem, Me.TutupToolStripMenuItem, Me.DiscAkhirToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'BayarToolStripMenuItem
        '
        Me.BayarToolStripMenuItem.Enabled = False
        Me.BayarToolStripMenuItem.Name = "BayarToolStripMenuItem"
        Me.BayarToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.BayarToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.BayarToolStripMenuItem.Text = "Bayar"
        '
        'SimpanToolStripMenuItem
        '
        Me.SimpanToolStripMenuItem.Enabled = False
        Me.SimpanToolStripMenuItem.Name = "SimpanToolStripMenuItem"
        Me.SimpanToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SimpanToolStripMenuItem.Text = "Simpan"
        '
        'BatalToolStripMenuItem
        '
        Me.BatalToolStripMenuItem.Name = "BatalToolStripMenuItem"
        Me.BatalToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.BatalToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.BatalToolStripMenuItem.Text = "Batal"
        '
        'TutupToolStripMenuItem
        '
        Me.TutupToolStripMenuItem.Name = "TutupToolStripMenuItem"
        Me.TutupToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.TutupToolStripMenuItem.Text = "Tutup"
        '
        'DiscAkhirToolStripMenuItem
        '
        Me.DiscAkhirToolStripMenuItem.Name = "DiscAkhirToolStripMenuItem"
        Me.DiscAkhirToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.DiscAkhirToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.DiscAkhirToolStripMenuItem.Text = "Disc Akhir"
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
        'mnuCariMember
        '
        Me.mnuCariMember.Name = "mnuCariMember"
        Me.mnuCariMember.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.mnuCariMember.Size = New System.Drawing.Size(127, 20)
        Me.mnuCariMember.Text = "ToolStripMenuItem1"
        '
        'mnuCariBarang
        '
        Me.mnuCariBarang.Name = "mnuCariBarang"
        Me.mnuCariBarang.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnuCariBarang.Size = New System.Drawing.Size(127, 20)
        Me.mnuCariBarang.Text = "ToolStripMenuItem1"
        '
        'mnuCariOrder
        '
        Me.mnuCariOrder.Name = "mnuCariOrder"
        Me.mnuCariOrder.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.mnuCariOrder.Size = New System.Drawing.Size(127, 20)
        Me.mnuCariOrder.Text = "ToolStripMenuItem1"
        '
        'GroupBox
        '
        Me.GroupBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox.Controls.Add(Me.Label11)
        Me.GroupBox.Controls.Add(Me.txtDiscAkhir)
        Me.GroupBox.Controls.Add(Me.Label23)
        Me.GroupBox.Controls.Add(Me.cboAkun)
        Me.GroupBox.Controls.Add(Me.txtJT)
        Me.GroupBox.Controls.Add(Me.Label13)
        Me.GroupBox.Controls.Add(Me.Label18)
        Me.GroupBox.Controls.Add(Me.txtJW)
        Me.GroupBox.Controls.Add(Me.Label17)
        Me.GroupBox.Controls.Add(Me.Label8)
        Me.GroupBox.Controls.Add(Me.txtSisa)
        Me.GroupBox.Controls.Add(Me.Label7)
        Me.GroupBox.Controls.Add(Me.txtBayar)
        Me.GroupBox.Controls.Add(Me.Label6)
        Me.GroupBox.Controls.Add(Me.txtTotalDisc)
        Me.GroupBox.Location = New System.Drawing.Point(374, 436)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(766, 85)
        Me.GroupBox.TabIndex = 122
        Me.GroupBox.TabStop = False
        Me.GroupBox.Tag = ""
        Me.GroupBox.Text = "Pembayaran"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(609, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(137, 17)
        Me.Label11.TabIndex = 148
        Me.Label11.Text = "Metode Pembayaran :"
        '
        'txtDiscAkhir
        '
        Me.txtDiscAkhir.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtDiscAkhir.Location = New System.Drawing.Point(106, 54)
        Me.txtDiscAkhir.Name = "txtDiscAkhir"
        Me.txtDiscAkhir.Size = New System.Drawing.Size(118, 25)
        Me.txtDiscAkhir.TabIndex = 147
        Me.txtDiscAkhir.TabStop = False
        Me.txtDiscAkhir.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label23.Location = New System.Drawing.Point(14, 57)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(91, 17)
        Me.Label23.TabIndex = 146
        Me.Label23.Text = "Discount Akhir"
        '
        'cboAkun
        '
        Me.cboAkun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAkun.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAkun.FormattingEnabled = True
        Me.cboAkun.Location = New System.Drawing.Point(578, 55)
        Me.cboAkun.Name = "cboAkun"
        Me.cboAkun.Size = New System.Drawing.Size(168, 25)
        Me.cboAkun.TabIndex = 135
        '
        'txtJT
        '
        Me.txtJT.Enabled = False
        Me.txtJT.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJT.Location = New System.Drawing.Point(485, 55)
        Me.txtJT.Name = "txtJT"
        Me.txtJT.Size = New System.Drawing.Size(87, 25)
        Me.txtJT.TabIndex = 134
        Me.txtJT.TabStop = False
        Me.txtJT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(404, 58)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 17)
        Me.Label13.TabIndex = 133
        Me.Label13.Text = "J. Tempo"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(540, 27)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 17)
        Me.Label18.TabIndex = 132
        Me.Label18.Text = "Hari"
        '
        'txtJW
        '
        Me.txtJW.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJW.ForeColor = System.Drawing.Color.Black
        Me.txtJW.Location = New System.Drawing.Point(485, 24)
        Me.txtJW.Name = "txtJW"
        Me.txtJW.Size = New System.Drawing.Size(49, 25)
        Me.txtJW.TabIndex = 131
        Me.txtJW.TabStop = False
        Me.txtJW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(404, 27)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(66, 17)
        Me.Label17.TabIndex = 130
        Me.Label17.Text = "Pelunasan"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(233, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 17)
        Me.Label8.TabIndex = 129
        Me.Label8.Text = "Sisa"
        '
        'txtSisa
        '
        Me.txtSisa.Enabled = False
        Me.txtSisa.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSisa.ForeColor = System.Drawing.Color.Black
        Me.txtSisa.Location = New System.Drawing.Point(279, 55)
        Me.txtSisa.Name = "txtSisa"
        Me.txtSisa.Size = New System.Drawing.Size(118, 25)
        Me.txtSisa.TabIndex = 128
        Me.txtSisa.TabStop = False
        Me.txtSisa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(233, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 17)
        Me.Label7.TabIndex = 127
        Me.Label7.Text = "Bayar"
        '
        'txtBayar
        '
        Me.txtBayar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBayar.ForeColor = System.Drawing.Color.Black
        Me.txtBayar.Location = New System.Drawing.Point(279, 24)
        Me.txtBayar.Name = "txtBayar"
        Me.txtBayar.Size = New System.Drawing.Size(118, 25)
        Me.txtBayar.TabIndex = 126
        Me.txtBayar.TabStop = False
        Me.txtBayar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(14, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 17)
        Me.Label6.TabIndex = 123
        Me.Label6.Text = "Discount"
        '
        'txtTotalDisc
        '
        Me.txtTotalDisc.Enabled = False
        Me.txtTotalDisc.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalDisc.ForeColor = System.Drawing.Color.Red
        Me.txtTotalDisc.Location = New System.Drawing.Point(106, 24)
        Me.txtTotalDisc.Name = "txtTotalDisc"
        Me.txtTotalDisc.Size = New System.Drawing.Size(118, 25)
        Me.txtTotalDisc.TabIndex = 122
        Me.txtTotalDisc.TabStop = False
        Me.txtTotalDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSimpan
        '
        Me.btnSimpan.BackColor = System.Drawing.Color.ForestGreen
        Me.btnSimpan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSimpan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSimpan.Enabled = False
        Me.btnSimpan.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSimpan.ForeColor = System.Drawing.Color.Black
        Me.btnSimpan.Image = CType(resources.GetObject("btnSimpan.Image"), System.Drawing.Image)
        Me.btnSimpan.Location = New System.Drawing.Point(6, 10)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(78, 27)
        Me.btnSimpan.TabIndex = 138
        Me.btnSimpan.Text = "&Simpan"
        Me.btnSimpan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSimpan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSimpan.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.OrangeRed
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(90, 10)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 27)
        Me.btnCancel.TabIndex = 132
        Me.btnCancel.Text = "Alt+F2 : Batal"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Red
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(193, 10)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 27)
        Me.btnClose.TabIndex = 112
        Me.btnClose.Text = "&Tutup"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'txtTotal
        '
        Me.txtTotal.Enabled = False
        Me.txtTotal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(643, 278)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(145, 25)
        Me.txtTotal.TabIndex = 125
        Me.txtTotal.TabStop = False
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(543, 286)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 17)
        Me.Label9.TabIndex = 124
        Me.Label9.Text = "Total"
        Me.Label9.Visible = False
        '
        'CR
        '
        Me.CR.ActiveViewIndex = -1
        Me.CR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CR.DisplayGroupTree = False
        Me.CR.Location = New System.Drawing.Point(18, 244)
        Me.CR.Name = "CR"
        Me.CR.SelectionFormula = ""
        Me.CR.Size = New System.Drawing.Size(205, 39)
        Me.CR.TabIndex = 150
        Me.CR.ViewTimeSelectionFormula = ""
        Me.CR.Visible = False
        '
        'lblTime
        '
        Me.lblTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTime.BackColor = System.Drawing.Color.Transparent
        Me.lblTime.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblTime.Location = New System.Drawing.Point(1, 457)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(142, 23)
        Me.lblTime.TabIndex = 2
        Me.lblTime.Text = "Time"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDate
        '
        Me.lblDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(1, 433)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(142, 24)
        Me.lblDate.TabIndex = 1
        Me.lblDate.Text = "Date"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtJurnal_ID
        '
        Me.txtJurnal_ID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtJurnal_ID.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJurnal_ID.Location = New System.Drawing.Point(351, 352)
        Me.txtJurnal_ID.MaximumSize = New System.Drawing.Size(165, 30)
        Me.txtJurnal_ID.Name = "txtJurnal_ID"
        Me.txtJurnal_ID.Size = New System.Drawing.Size(145, 27)
        Me.txtJurnal_ID.TabIndex = 126
        Me.txtJurnal_ID.TabStop = False
        Me.txtJurnal_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotalHPP
        '
        Me.txtTotalHPP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalHPP.Enabled = False
        Me.txtTotalHPP.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalHPP.Location = New System.Drawing.Point(520, 352)
        Me.txtTotalHPP.MaximumSize = New System.Drawing.Size(165, 4)
        Me.txtTotalHPP.Name = "txtTotalHPP"
        Me.txtTotalHPP.Size = New System.Drawing.Size(145, 27)
        Me.txtTotalHPP.TabIndex = 136
        Me.txtTotalHPP.TabStop = False
        Me.txtTotalHPP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grpCustomer
        '
        Me.grpCustomer.BackColor = System.Drawing.Color.Transparent
        Me.grpCustomer.Controls.Add(Me.txtSisaLimit)
        Me.grpCustomer.Controls.Add(Me.Label22)
        Me.grpCustomer.Controls.Add(Me.Label21)
        Me.grpCustomer.Controls.Add(Me.cboSalesman)
        Me.grpCustomer.Controls.Add(Me.cboHarga)
        Me.grpCustomer.Controls.Add(Me.Label12)
        Me.grpCustomer.Controls.Add(Me.btnCariMember)
        Me.grpCustomer.Controls.Add(Me.txtNama_C)
        Me.grpCustomer.Controls.Add(Me.Label15)
        Me.grpCustomer.Controls.Add(Me.txtKode_C)
        Me.grpCustomer.Controls.Add(Me.Label16)
        Me.grpCustomer.Controls.Add(Me.txtHutang)
        Me.grpCustomer.Controls.Add(Me.Label14)
        Me.grpCustomer.Location = New System.Drawing.Point(610, 4)
        Me.grpCustomer.Name = "grpCustomer"
        Me.grpCustomer.Size = New System.Drawing.Size(282, 179)
        Me.grpCustomer.TabIndex = 134
        Me.grpCustomer.TabStop = False
        Me.grpCustomer.Text = "Member"
        '
        'txtSisaLimit
        '
        Me.txtSisaLimit.Enabled = False
        Me.txtSisaLimit.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtSisaLimit.Location = New System.Drawing.Point(102, 104)
        Me.txtSisaLimit.Name = "txtSisaLimit"
        Me.txtSisaLimit.Size = New System.Drawing.Size(174, 25)
        Me.txtSisaLimit.TabIndex = 254
        Me.txtSisaLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label22.Location = New System.Drawing.Point(9, 107)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(62, 17)
        Me.Label22.TabIndex = 255
        Me.Label22.Text = "Sisa Limit"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label21.Location = New System.Drawing.Point(9, 138)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(69, 17)
        Me.Label21.TabIndex = 249
        Me.Label21.Text = "Salsesman"
        '
        'cboSalesman
        '
        Me.cboSalesman.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSalesman.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboSalesman.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSalesman.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSalesman.FormattingEnabled = True
        Me.cboSalesman.Location = New System.Drawing.Point(102, 135)
        Me.cboSalesman.MaxDropDownItems = 20
        Me.cboSalesman.Name = "cboSalesman"
        Me.cboSalesman.Size = New System.Drawing.Size(174, 25)
        Me.cboSalesman.TabIndex = 143
        '
        'cboHarga
        '
        Me.cboHarga.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHarga.Enabled = False
        Me.cboHarga.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHarga.FormattingEnabled = True
        Me.cboHarga.Location = New System.Drawing.Point(102, 73)
        Me.cboHarga.Name = "cboHarga"
        Me.cboHarga.Size = New System.Drawing.Size(174, 25)
        Me.cboHarga.TabIndex = 248
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label12.Location = New System.Drawing.Point(9, 76)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 17)
        Me.Label12.TabIndex = 247
        Me.Label12.Text = "Tipe Harga"
        '
        'btnCariMember
        '
        Me.btnCariMember.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCariMember.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCariMember.Location = New System.Drawing.Point(216, 12)
        Me.btnCariMember.Name = "btnCariMember"
        Me.btnCariMember.Size = New System.Drawing.Size(59, 26)
        Me.btnCariMember.TabIndex = 135
        Me.btnCariMember.Text = "F4 : Cari"
        Me.btnCariMember.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCariMember.UseVisualStyleBackColor = True
        '
        'txtNama_C
        '
        Me.txtNama_C.Enabled = False
        Me.txtNama_C.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNama_C.Location = New System.Drawing.Point(102, 42)
        Me.txtNama_C.Name = "txtNama_C"
        Me.txtNama_C.Size = New System.Drawing.Size(173, 25)
        Me.txtNama_C.TabIndex = 132
        Me.txtNama_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label15.Location = New System.Drawing.Point(9, 45)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 17)
        Me.Label15.TabIndex = 131
        Me.Label15.Text = "Nama"
        '
        'txtKode_C
        '
        Me.txtKode_C.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtKode_C.Location = New System.Drawing.Point(102, 12)
        Me.txtKode_C.MaxLength = 50
        Me.txtKode_C.Name = "txtKode_C"
        Me.txtKode_C.Size = New System.Drawing.Size(108, 25)
        Me.txtKode_C.TabIndex = 130
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label16.Location = New System.Drawing.Point(9, 15)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(39, 17)
        Me.Label16.TabIndex = 129
        Me.Label16.Text = "Kode"
        '
        'txtHutang
        '
        Me.txtHutang.Enabled = False
        Me.txtHutang.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtHutang.Location = New System.Drawing.Point(102, 43)
        Me.txtHutang.Name = "txtHutang"
        Me.txtHutang.Size = New System.Drawing.Size(158, 25)
        Me.txtHutang.TabIndex = 134
        Me.txtHutang.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtHutang.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label14.Location = New System.Drawing.Point(9, 46)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(87, 17)
        Me.Label14.TabIndex = 133
        Me.Label14.Text = "Saldo Hutang"
        Me.Label14.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.txtHarga)
        Me.GroupBox2.Controls.Add(Me.cboSatuan)
        Me.GroupBox2.Controls.Add(Me.chkHistory)
        Me.GroupBox2.Controls.Add(Me.cboPPN)
        Me.GroupBox2.Controls.Add(Me.txtHPP)
        Me.GroupBox2.Controls.Add(Me.btnCariOrder)
        Me.GroupBox2.Controls.Add(Me.cboLocation)
        Me.GroupBox2.Controls.Add(Me.txtNamaBarang)
        Me.GroupBox2.Controls.Add(Me.txtKodeBarang)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtDisc2)
        Me.GroupBox2.Controls.Add(Me.btnCariBarang)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.rdoPercent)
        Me.GroupBox2.Controls.Add(Me.rdoRP)
        Me.GroupBox2.Controls.Add(Me.txtDisc)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtQty)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtNoFak)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 47)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(594, 136)
        Me.GroupBox2.TabIndex = 135
        Me.GroupBox2.TabStop = False
        '
        'txtHarga
        '
        Me.txtHarga.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtHarga.Location = New System.Drawing.Point(365, 73)
        Me.txtHarga.Name = "txtHarga"
        Me.txtHarga.Size = New System.Drawing.Size(110, 25)
        Me.txtHarga.TabIndex = 253
        Me.txtHarga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboSatuan
        '
        Me.cboSatuan.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboSatuan.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSatuan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSatuan.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboSatuan.FormattingEnabled = True
        Me.cboSatuan.Location = New System.Drawing.Point(243, 73)
        Me.cboSatuan.Name = "cboSatuan"
        Me.cboSatuan.Size = New System.Drawing.Size(68, 25)
        Me.cboSatuan.TabIndex = 252
        '
        'chkHistory
        '
        Me.chkHistory.AutoSize = True
        Me.chkHistory.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHistory.Location = New System.Drawing.Point(466, 109)
        Me.chkHistory.Name = "chkHistory"
        Me.chkHistory.Size = New System.Drawing.Size(96, 17)
        Me.chkHistory.TabIndex = 251
        Me.chkHistory.Text = "History Harga"
        Me.chkHistory.UseVisualStyleBackColor = True
        '
        'cboPPN
        '
        Me.cboPPN.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPPN.FormattingEnabled = True
        Me.cboPPN.Location = New System.Drawing.Point(385, 13)
        Me.cboPPN.Name = "cboPPN"
        Me.cboPPN.Size = New System.Drawing.Size(200, 25)
        Me.cboPPN.TabIndex = 250
        '
        'txtHPP
        '
        Me.txtHPP.Enabled = False
        Me.txtHPP.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtHPP.Location = New System.Drawing.Point(482, 73)
        Me.txtHPP.Name = "txtHPP"
        Me.txtHPP.Size = New System.Drawing.Size(103, 25)
        Me.txtHPP.TabIndex = 248
        Me.txtHPP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnCariOrder
        '
        Me.btnCariOrder.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCariOrder.Image = CType(resources.GetObject("btnCariOrder.Image"), System.Drawing.Image)
        Me.btnCariOrder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCariOrder.Location = New System.Drawing.Point(243, 12)
        Me.btnCariOrder.Name = "btnCariOrder"
        Me.btnCariOrder.Size = New System.Drawing.Size(136, 26)
        Me.btnCariOrder.TabIndex = 247
        Me.btnCariOrder.Text = "F6: Cari Sales Order"
        Me.btnCariOrder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCariOrder.UseVisualStyleBackColor = True
        '
        'cboLocation
        '
        Me.cboLocation.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboLocation.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLocation.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboLocation.FormattingEnabled = True
        Me.cboLocation.Location = New System.Drawing.Point(99, 73)
        Me.cboLocation.Name = "cboLocation"
        Me.cboLocation.Size = New System.Drawing.Size(68, 25)
        Me.cboLocation.TabIndex = 246
        '
        'txtNamaBarang
        '
        Me.txtNamaBarang.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNamaBarang.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtNamaBarang.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtNamaBarang.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNamaBarang.FormattingEnabled = True
        Me.txtNamaBarang.Location = New System.Drawing.Point(243, 42)
        Me.txtNamaBarang.MaxDropDownItems = 20
        Me.txtNamaBarang.Name = "txtNamaBarang"
        Me.txtNamaBarang.Size = New System.Drawing.Size(246, 25)
        Me.txtNamaBarang.TabIndex = 142
        '
        'txtKodeBarang
        '
        Me.txtKodeBarang.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtKodeBarang.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtKodeBarang.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtKodeBarang.FormattingEnabled = True
        Me.txtKodeBarang.Location = New System.Drawing.Point(99, 42)
        Me.txtKodeBarang.MaxDropDownItems = 20
        Me.txtKodeBarang.Name = "txtKodeBarang"
        Me.txtKodeBarang.Size = New System.Drawing.Size(138, 25)
        Me.txtKodeBarang.TabIndex = 141
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label10.Location = New System.Drawing.Point(173, 106)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(17, 17)
        Me.Label10.TabIndex = 140
        Me.Label10.Text = "+"
        '
        'txtDisc2
        '
        Me.txtDisc2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtDisc2.Location = New System.Drawing.Point(196, 102)
        Me.txtDisc2.Name = "txtDisc2"
        Me.txtDisc2.Size = New System.Drawing.Size(41, 25)
        Me.txtDisc2.TabIndex = 139
        '
        'btnCariBarang
        '
        Me.btnCariBarang.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCariBarang.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCariBarang.Image = CType(resources.GetObject("btnCariBarang.Image"), System.Drawing.Image)
        Me.btnCariBarang.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCariBarang.Location = New System.Drawing.Point(495, 42)
        Me.btnCariBarang.Name = "btnCariBarang"
        Me.btnCariBarang.Size = New System.Drawing.Size(93, 26)
        Me.btnCariBarang.TabIndex = 137
        Me.btnCariBarang.Text = "F5 : Cari"
        Me.btnCariBarang.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCariBarang.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label5.Location = New System.Drawing.Point(320, 76)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 17)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Harga"
        '
        'rdoPercent
        '
        Me.rdoPercent.AutoSize = True
        Me.rdoPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoPercent.Location = New System.Drawing.Point(249, 105)
        Me.rdoPercent.Name = "rdoPercent"
        Me.rdoPercent.Size = New System.Drawing.Size(37, 20)
        Me.rdoPercent.TabIndex = 32
        Me.rdoPercent.TabStop = True
        Me.rdoPercent.Text = "%"
        Me.rdoPercent.UseVisualStyleBackColor = True
        '
        'rdoRP
        '
        Me.rdoRP.AutoSize = True
        Me.rdoRP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoRP.Location = New System.Drawing.Point(293, 105)
        Me.rdoRP.Name = "rdoRP"
        Me.rdoRP.Size = New System.Drawing.Size(46, 20)
        Me.rdoRP.TabIndex = 31
        Me.rdoRP.TabStop = True
        Me.rdoRP.Text = "Rp."
        Me.rdoRP.UseVisualStyleBackColor = True
        '
        'txtDisc
        '
        Me.txtDisc.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtDisc.Location = New System.Drawing.Point(99, 103)
        Me.txtDisc.Name = "txtDisc"
        Me.txtDisc.Size = New System.Drawing.Size(68, 25)
        Me.txtDisc.TabIndex = 30
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label4.Location = New System.Drawing.Point(5, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 17)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Discount"
        '
        'txtQty
        '
        Me.txtQty.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtQty.Location = New System.Drawing.Point(173, 73)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(64, 25)
        Me.txtQty.TabIndex = 27
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(5, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 17)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Lokasi/Qty"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(5, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 17)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Kode Brg/Jasa"
        '
        'txtNoFak
        '
        Me.txtNoFak.Enabled = False
        Me.txtNoFak.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNoFak.Location = New System.Drawing.Point(99, 13)
        Me.txtNoFak.Name = "txtNoFak"
        Me.txtNoFak.Size = New System.Drawing.Size(138, 25)
        Me.txtNoFak.TabIndex = 22
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(5, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 17)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "No. Faktur"
        '
        'lblPersen
        '
        Me.lblPersen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPersen.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPersen.Location = New System.Drawing.Point(604, 263)
        Me.lblPersen.Name = "lblPersen"
        Me.lblPersen.Size = New System.Drawing.Size(43, 20)
        Me.lblPersen.TabIndex = 255
        Me.lblPersen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPersen.Visible = False
        '
        'chkQty
        '
        Me.chkQty.AutoSize = True
        Me.chkQty.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkQty.Location = New System.Drawing.Point(391, 216)
        Me.chkQty.Name = "chkQty"
        Me.chkQty.Size = New System.Drawing.Size(91, 17)
        Me.chkQty.TabIndex = 0
        Me.chkQty.Text = "Auto Qty = 1"
        Me.chkQty.UseVisualStyleBackColor = True
        Me.chkQty.Visible = False
        '
        'txtSatuanStandard
        '
        Me.txtSatuanStandard.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtSatuanStandard.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSatuanStandard.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtSatuanStandard.Location = New System.Drawing.Point(229, 224)
        Me.txtSatuanStandard.Name = "txtSatuanStandard"
        Me.txtSatuanStandard.Size = New System.Drawing.Size(62, 18)
        Me.txtSatuanStandard.TabIndex = 33
        Me.txtSatuanStandard.Text = "Satuan"
        '
        'chkDisc
        '
        Me.chkDisc.AutoSize = True
        Me.chkDisc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisc.Location = New System.Drawing.Point(411, 224)
        Me.chkDisc.Name = "chkDisc"
        Me.chkDisc.Size = New System.Drawing.Size(103, 17)
        Me.chkDisc.TabIndex = 1
        Me.chkDisc.Text = "Auto Discount "
        Me.chkDisc.UseVisualStyleBackColor = True
        Me.chkDisc.Visible = False
        '
        'Timer
        '
        Me.Timer.Enabled = True
        '
        'grpInfo
        '
        Me.grpInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpInfo.BackColor = System.Drawing.Color.Transparent
        Me.grpInfo.Controls.Add(Me.txtTotalBrg)
        Me.grpInfo.Controls.Add(Me.Label19)
        Me.grpInfo.Controls.Add(Me.Label20)
        Me.grpInfo.Controls.Add(Me.txtTotalJasa)
        Me.grpInfo.Location = New System.Drawing.Point(149, 436)
        Me.grpInfo.Name = "grpInfo"
        Me.grpInfo.Size = New System.Drawing.Size(219, 85)
        Me.grpInfo.TabIndex = 139
        Me.grpInfo.TabStop = False
        Me.grpInfo.Text = "Info"
        '
        'txtTotalBrg
        '
        Me.txtTotalBrg.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalBrg.Location = New System.Drawing.Point(66, 24)
        Me.txtTotalBrg.Name = "txtTotalBrg"
        Me.txtTotalBrg.Size = New System.Drawing.Size(137, 25)
        Me.txtTotalBrg.TabIndex = 125
        Me.txtTotalBrg.TabStop = False
        Me.txtTotalBrg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(4, 27)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(49, 17)
        Me.Label19.TabIndex = 124
        Me.Label19.Text = "Barang"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(4, 53)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(33, 17)
        Me.Label20.TabIndex = 123
        Me.Label20.Text = "Jasa"
        '
        'txtTotalJasa
        '
        Me.txtTotalJasa.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalJasa.ForeColor = System.Drawing.Color.Red
        Me.txtTotalJasa.Location = New System.Drawing.Point(66, 52)
        Me.txtTotalJasa.Name = "txtTotalJasa"
        Me.txtTotalJasa.Size = New System.Drawing.Size(137, 25)
        Me.txtTotalJasa.TabIndex = 122
        Me.txtTotalJasa.TabStop = False
        Me.txtTotalJasa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.DGX.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DGX.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGX.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGX.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGX.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGX.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGX.DefaultCellStyle = DataGridViewCellStyle10
        Me.DGX.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.DGX.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DGX.Location = New System.Drawing.Point(1, 190)
        Me.DGX.Name = "DGX"
        Me.DGX.Size = New System.Drawing.Size(1142, 240)
        Me.DGX.TabIndex = 151
        '
        'txtGrandTotal
        '
        Me.txtGrandTotal.BackColor = System.Drawing.Color.White
        Me.txtGrandTotal.Font = New System.Drawing.Font("Segoe UI Semibold", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrandTotal.Location = New System.Drawing.Point(247, 4)
        Me.txtGrandTotal.Name = "txtGrandTotal"
        Me.txtGrandTotal.Size = New System.Drawing.Size(342, 40)
        Me.txtGrandTotal.TabIndex = 152
        Me.txtGrandTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNaper
        '
        Me.lblNaper.BackColor = System.Drawing.Color.Transparent
        Me.lblNaper.Font = New System.Drawing.Font("Segoe UI Semibold", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNaper.Location = New System.Drawing.Point(34, 268)
        Me.lblNaper.Name = "lblNaper"
        Me.lblNaper.Size = New System.Drawing.Size(568, 40)
        Me.lblNaper.TabIndex = 137
        Me.lblNaper.Text = "NAPER"
        Me.lblNaper.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnCancel)
        Me.GroupBox1.Controls.Add(Me.btnClose)
        Me.GroupBox1.Controls.Add(Me.btnSimpan)
        Me.GroupBox1.Location = New System.Drawing.Point(859, 522)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(281, 42)
        Me.GroupBox1.TabIndex = 158
        Me.GroupBox1.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.btnBayar)
        Me.GroupBox3.Controls.Add(Me.btnDisc)
        Me.GroupBox3.Controls.Add(Me.btnCariOrder2)
        Me.GroupBox3.Controls.Add(Me.btnCariBarang2)
        Me.GroupBox3.Controls.Add(Me.btnCariMember2)
        Me.GroupBox3.Location = New System.Drawing.Point(1, 522)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(638, 42)
        Me.GroupBox3.TabIndex = 159
        Me.GroupBox3.TabStop = False
        '
        'btnBayar
        '
        Me.btnBayar.BackColor = System.Drawing.Color.RoyalBlue
        Me.btnBayar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBayar.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBayar.Location = New System.Drawing.Point(528, 10)
        Me.btnBayar.Name = "btnBayar"
        Me.btnBayar.Size = New System.Drawing.Size(99, 27)
        Me.btnBayar.TabIndex = 254
        Me.btnBayar.Text = "F12: Bayar"
        Me.btnBayar.UseVisualStyleBackColor = False
        '
        'btnDisc
        '
        Me.btnDisc.BackColor = System.Drawing.Color.Crimson
        Me.btnDisc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDisc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDisc.Location = New System.Drawing.Point(385, 10)
        Me.btnDisc.Name = "btnDisc"
        Me.btnDisc.Size = New System.Drawing.Size(137, 27)
        Me.btnDisc.TabIndex = 253
        Me.btnDisc.Text = "F11: Discount Akhir"
        Me.btnDisc.UseVisualStyleBackColor = False
        '
        'btnCariOrder2
        '
        Me.btnCariOrder2.BackColor = System.Drawing.Color.YellowGreen
        Me.btnCariOrder2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCariOrder2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCariOrder2.Location = New System.Drawing.Point(242, 10)
        Me.btnCariOrder2.Name = "btnCariOrder2"
        Me.btnCariOrder2.Size = New System.Drawing.Size(137, 27)
        Me.btnCariOrder2.TabIndex = 252
        Me.btnCariOrder2.Text = "F6: Cari Sales Order"
        Me.btnCariOrder2.UseVisualStyleBackColor = False
        '
        'btnCariBarang2
        '
        Me.btnCariBarang2.BackColor = System.Drawing.Color.LightCoral
        Me.btnCariBarang2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCariBarang2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCariBarang2.Location = New System.Drawing.Point(125, 10)
        Me.btnCariBarang2.Name = "btnCariBarang2"
        Me.btnCariBarang2.Size = New System.Drawing.Size(111, 27)
        Me.btnCariBarang2.TabIndex = 251
        Me.btnCariBarang2.Text = "F5: Cari Barang"
        Me.btnCariBarang2.UseVisualStyleBackColor = False
        '
        'btnCariMember2
        '
        Me.btnCariMember2.BackColor = System.Drawing.Color.Orange
        Me.btnCariMember2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCariMember2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCariMember2.Location = New System.Drawing.Point(8, 10)
        Me.btnCariMember2.Name = "btnCariMember2"
        Me.btnCariMember2.Size = New System.Drawing.Size(111, 27)
        Me.btnCariMember2.TabIndex = 250
        Me.btnCariMember2.Text = "F4 : Cari Member"
        Me.btnCariMember2.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.DGXHistory)
        Me.GroupBox4.Location = New System.Drawing.Point(898, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(245, 179)
        Me.GroupBox4.TabIndex = 160
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "History Harga"
        '
        'DGXHistory
        '
        Me.DGXHistory.AllowUserToAddRows = False
        Me.DGXHistory.AllowUserToDeleteRows = False
        Me.DGXHistory.AllowUserToOrderColumns = True
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.DGXHistory.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DGXHistory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGXHistory.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGXHistory.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGXHistory.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DGXHistory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGXHistory.DefaultCellStyle = DataGridViewCellStyle13
        Me.DGXHistory.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGXHistory.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DGXHistory.Location = New System.Drawing.Point(6, 15)
        Me.DGXHistory.Name = "DGXHistory"
        Me.DGXHistory.RowTemplate.Height = 24
        Me.DGXHistory.Size = New System.Drawing.Size(233, 156)
        Me.DGXHistory.TabIndex = 294
        '
        'lblSubtotal
        '
        Me.lblSubtotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSubtotal.BackColor = System.Drawing.Color.Transparent
        Me.lblSubtotal.Font = New System.Drawing.Font("Segoe UI", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtotal.Location = New System.Drawing.Point(93, 4)
        Me.lblSubtotal.Name = "lblSubtotal"
        Me.lblSubtotal.Size = New System.Drawing.Size(148, 39)
        Me.lblSubtotal.TabIndex = 256
        Me.lblSubtotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(7, 5)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(80, 39)
        Me.Label24.TabIndex = 257
        Me.Label24.Text = "Subtotal :"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Sales_Faktur
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(1144, 561)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.lblSubtotal)
        Me.Controls.Add(Me.DGX)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.CR)
        Me.Controls.Add(Me.grpInfo)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.txtSatuanStandard)
        Me.Controls.Add(Me.grpCustomer)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.GroupBox)
        Me.Controls.Add(Me.lblUserID)
        Me.Controls.Add(Me.lblUserName)
        Me.Controls.Add(Me.txtTotalHPP)
        Me.Controls.Add(Me.txtJurnal_ID)
        Me.Controls.Add(Me.txtSatuanGrosir)
        Me.Controls.Add(Me.chkQty)
        Me.Controls.Add(Me.txtGrandTotal)
        Me.Controls.Add(Me.lblNaper)
        Me.Controls.Add(Me.chkDisc)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lblPersen)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "Sales_Faktur"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Penjualan dengan Faktur"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.grpCustomer.ResumeLayout(False)
        Me.grpCustomer.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grpInfo.ResumeLayout(False)
        Me.grpInfo.PerformLayout()
        CType(Me.DGX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.DGXHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
