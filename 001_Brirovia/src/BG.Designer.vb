<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BG
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BG))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.BankPenerima = New System.Windows.Forms.ComboBox
        Me.BankTertarik = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.AutoCair = New System.Windows.Forms.CheckBox
        Me.Cair = New System.Windows.Forms.CheckBox
        Me.Administrasi = New System.Windows.Forms.TextBox
        Me.Nominal = New System.Windows.Forms.TextBox
        Me.TglPencairan = New System.Windows.Forms.DateTimePicker
        Me.TglEfektif = New System.Windows.Forms.DateTimePicker
        Me.ID = New System.Windows.Forms.TextBox
        Me.NoBG = New System.Windows.Forms.TextBox
        Me.No_Trx = New System.Windows.Forms.TextBox
        Me.TipeTrx = New System.Windows.Forms.ComboBox
        Me.Tipe = New System.Windows.Forms.ComboBox
        Me.Tanggal = New System.Windows.Forms.DateTimePicker
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.btnSave = New DevComponents.DotNetBar.ButtonX
        Me.tabImported = New DevComponents.DotNetBar.SuperTabItem
        Me.tabKupon_List = New DevComponents.DotNetBar.SuperTabItem
        Me.GroupInput = New System.Windows.Forms.GroupBox
        Me.DGX = New DevComponents.DotNetBar.Controls.DataGridViewX
        Me.GroupFilter = New System.Windows.Forms.GroupBox
        Me.btnRefresh = New DevComponents.DotNetBar.ButtonX
        Me.cboFilterTipe = New System.Windows.Forms.ComboBox
        Me.chkFilterCair = New System.Windows.Forms.CheckBox
        Me.txtFilterBG = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditDataToolStrip = New System.Windows.Forms.ToolStripMenuItem
        Me.HapusToolStrip = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupInput.SuspendLayout()
        CType(Me.DGX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupFilter.SuspendLayout()
        Me.ContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'BankPenerima
        '
        Me.BankPenerima.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BankPenerima.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BankPenerima.FormattingEnabled = True
        Me.BankPenerima.Items.AddRange(New Object() {"Masuk", "Keluar"})
        Me.BankPenerima.Location = New System.Drawing.Point(115, 240)
        Me.BankPenerima.Name = "BankPenerima"
        Me.BankPenerima.Size = New System.Drawing.Size(183, 25)
        Me.BankPenerima.TabIndex = 7
        '
        'BankTertarik
        '
        Me.BankTertarik.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BankTertarik.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BankTertarik.FormattingEnabled = True
        Me.BankTertarik.Items.AddRange(New Object() {"Masuk", "Keluar"})
        Me.BankTertarik.Location = New System.Drawing.Point(115, 206)
        Me.BankTertarik.Name = "BankTertarik"
        Me.BankTertarik.Size = New System.Drawing.Size(183, 25)
        Me.BankTertarik.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(18, 367)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(79, 17)
        Me.Label12.TabIndex = 289
        Me.Label12.Text = "Administrasi"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(18, 336)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 17)
        Me.Label11.TabIndex = 288
        Me.Label11.Text = "Nominal"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(18, 308)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 17)
        Me.Label10.TabIndex = 287
        Me.Label10.Text = "Tgl Pencairan"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(18, 277)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 17)
        Me.Label9.TabIndex = 286
        Me.Label9.Text = "Tgl Efektif"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(18, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 17)
        Me.Label7.TabIndex = 284
        Me.Label7.Text = "ID"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(18, 243)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 17)
        Me.Label6.TabIndex = 283
        Me.Label6.Text = "Bank Penerima"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(18, 209)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 17)
        Me.Label5.TabIndex = 282
        Me.Label5.Text = "Bank Tertarik"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(18, 178)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 17)
        Me.Label4.TabIndex = 281
        Me.Label4.Text = "No. BG"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 147)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 17)
        Me.Label3.TabIndex = 280
        Me.Label3.Text = "No. Transaksi"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AutoCair
        '
        Me.AutoCair.AutoSize = True
        Me.AutoCair.BackColor = System.Drawing.Color.Transparent
        Me.AutoCair.Location = New System.Drawing.Point(231, 308)
        Me.AutoCair.Name = "AutoCair"
        Me.AutoCair.Size = New System.Drawing.Size(67, 17)
        Me.AutoCair.TabIndex = 278
        Me.AutoCair.Text = "Otomatis"
        Me.AutoCair.UseVisualStyleBackColor = False
        '
        'Cair
        '
        Me.Cair.AutoSize = True
        Me.Cair.BackColor = System.Drawing.Color.Transparent
        Me.Cair.Location = New System.Drawing.Point(220, 395)
        Me.Cair.Name = "Cair"
        Me.Cair.Size = New System.Drawing.Size(78, 17)
        Me.Cair.TabIndex = 277
        Me.Cair.Text = "Sudah Cair"
        Me.Cair.UseVisualStyleBackColor = False
        '
        'Administrasi
        '
        Me.Administrasi.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Administrasi.Location = New System.Drawing.Point(115, 364)
        Me.Administrasi.Name = "Administrasi"
        Me.Administrasi.Size = New System.Drawing.Size(183, 25)
        Me.Administrasi.TabIndex = 11
        Me.Administrasi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Nominal
        '
        Me.Nominal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nominal.Location = New System.Drawing.Point(115, 333)
        Me.Nominal.Name = "Nominal"
        Me.Nominal.Size = New System.Drawing.Size(183, 25)
        Me.Nominal.TabIndex = 10
        Me.Nominal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TglPencairan
        '
        Me.TglPencairan.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TglPencairan.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.TglPencairan.Location = New System.Drawing.Point(115, 302)
        Me.TglPencairan.Name = "TglPencairan"
        Me.TglPencairan.Size = New System.Drawing.Size(110, 25)
        Me.TglPencairan.TabIndex = 9
        '
        'TglEfektif
        '
        Me.TglEfektif.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TglEfektif.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.TglEfektif.Location = New System.Drawing.Point(115, 271)
        Me.TglEfektif.Name = "TglEfektif"
        Me.TglEfektif.Size = New System.Drawing.Size(110, 25)
        Me.TglEfektif.TabIndex = 8
        '
        'ID
        '
        Me.ID.Enabled = False
        Me.ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ID.Location = New System.Drawing.Point(115, 19)
        Me.ID.Name = "ID"
        Me.ID.Size = New System.Drawing.Size(110, 25)
        Me.ID.TabIndex = 206
        '
        'NoBG
        '
        Me.NoBG.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoBG.Location = New System.Drawing.Point(115, 175)
        Me.NoBG.Name = "NoBG"
        Me.NoBG.Size = New System.Drawing.Size(183, 25)
        Me.NoBG.TabIndex = 5
        '
        'No_Trx
        '
        Me.No_Trx.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.No_Trx.Location = New System.Drawing.Point(115, 144)
        Me.No_Trx.Name = "No_Trx"
        Me.No_Trx.Size = New System.Drawing.Size(183, 25)
        Me.No_Trx.TabIndex = 4
        '
        'TipeTrx
        '
        Me.TipeTrx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipeTrx.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipeTrx.FormattingEnabled = True
        Me.TipeTrx.Items.AddRange(New Object() {"Penjualan", "Pembelian", "Piutang", "Hutang", "Lain Lain"})
        Me.TipeTrx.Location = New System.Drawing.Point(115, 113)
        Me.TipeTrx.Name = "TipeTrx"
        Me.TipeTrx.Size = New System.Drawing.Size(183, 25)
        Me.TipeTrx.TabIndex = 3
        '
        'Tipe
        '
        Me.Tipe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tipe.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tipe.FormattingEnabled = True
        Me.Tipe.Items.AddRange(New Object() {"Masuk", "Keluar"})
        Me.Tipe.Location = New System.Drawing.Point(115, 82)
        Me.Tipe.Name = "Tipe"
        Me.Tipe.Size = New System.Drawing.Size(110, 25)
        Me.Tipe.TabIndex = 2
        '
        'Tanggal
        '
        Me.Tanggal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tanggal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Tanggal.Location = New System.Drawing.Point(115, 50)
        Me.Tanggal.Name = "Tanggal"
        Me.Tanggal.Size = New System.Drawing.Size(110, 25)
        Me.Tanggal.TabIndex = 1
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(18, 56)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(54, 17)
        Me.Label25.TabIndex = 196
        Me.Label25.Text = "Tanggal"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 116)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 17)
        Me.Label1.TabIndex = 198
        Me.Label1.Text = "Tipe Transaksi"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(18, 85)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 17)
        Me.Label24.TabIndex = 197
        Me.Label24.Text = "Tipe BG"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.AntiAlias = True
        Me.btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(118, 395)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(96, 42)
        Me.btnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSave.TabIndex = 12
        Me.btnSave.Text = "Simpan"
        '
        'tabImported
        '
        Me.tabImported.GlobalItem = False
        Me.tabImported.Name = "tabImported"
        Me.tabImported.Text = "Proses Nomor Undian"
        '
        'tabKupon_List
        '
        Me.tabKupon_List.GlobalItem = False
        Me.tabKupon_List.Name = "tabKupon_List"
        Me.tabKupon_List.Text = "Daftar Undian"
        '
        'GroupInput
        '
        Me.GroupInput.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupInput.Controls.Add(Me.ID)
        Me.GroupInput.Controls.Add(Me.BankPenerima)
        Me.GroupInput.Controls.Add(Me.Nominal)
        Me.GroupInput.Controls.Add(Me.BankTertarik)
        Me.GroupInput.Controls.Add(Me.Administrasi)
        Me.GroupInput.Controls.Add(Me.TglPencairan)
        Me.GroupInput.Controls.Add(Me.Label12)
        Me.GroupInput.Controls.Add(Me.Cair)
        Me.GroupInput.Controls.Add(Me.btnSave)
        Me.GroupInput.Controls.Add(Me.TglEfektif)
        Me.GroupInput.Controls.Add(Me.Label11)
        Me.GroupInput.Controls.Add(Me.AutoCair)
        Me.GroupInput.Controls.Add(Me.Label24)
        Me.GroupInput.Controls.Add(Me.NoBG)
        Me.GroupInput.Controls.Add(Me.Label10)
        Me.GroupInput.Controls.Add(Me.Label3)
        Me.GroupInput.Controls.Add(Me.Label1)
        Me.GroupInput.Controls.Add(Me.No_Trx)
        Me.GroupInput.Controls.Add(Me.Label9)
        Me.GroupInput.Controls.Add(Me.Label4)
        Me.GroupInput.Controls.Add(Me.Label25)
        Me.GroupInput.Controls.Add(Me.TipeTrx)
        Me.GroupInput.Controls.Add(Me.Label7)
        Me.GroupInput.Controls.Add(Me.Label5)
        Me.GroupInput.Controls.Add(Me.Tanggal)
        Me.GroupInput.Controls.Add(Me.Tipe)
        Me.GroupInput.Controls.Add(Me.Label6)
        Me.GroupInput.Location = New System.Drawing.Point(687, 5)
        Me.GroupInput.Name = "GroupInput"
        Me.GroupInput.Size = New System.Drawing.Size(305, 457)
        Me.GroupInput.TabIndex = 292
        Me.GroupInput.TabStop = False
        Me.GroupInput.Text = "Input BG"
        '
        'DGX
        '
        Me.DGX.AllowUserToAddRows = False
        Me.DGX.AllowUserToDeleteRows = False
        Me.DGX.AllowUserToOrderColumns = True
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.DGX.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGX.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGX.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DGX.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGX.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGX.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGX.DefaultCellStyle = DataGridViewCellStyle6
        Me.DGX.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGX.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DGX.Location = New System.Drawing.Point(12, 87)
        Me.DGX.Name = "DGX"
        Me.DGX.RowTemplate.Height = 24
        Me.DGX.Size = New System.Drawing.Size(659, 375)
        Me.DGX.TabIndex = 293
        '
        'GroupFilter
        '
        Me.GroupFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupFilter.Controls.Add(Me.btnRefresh)
        Me.GroupFilter.Controls.Add(Me.cboFilterTipe)
        Me.GroupFilter.Controls.Add(Me.chkFilterCair)
        Me.GroupFilter.Controls.Add(Me.txtFilterBG)
        Me.GroupFilter.Controls.Add(Me.Label2)
        Me.GroupFilter.Location = New System.Drawing.Point(12, 5)
        Me.GroupFilter.Name = "GroupFilter"
        Me.GroupFilter.Size = New System.Drawing.Size(659, 75)
        Me.GroupFilter.TabIndex = 294
        Me.GroupFilter.TabStop = False
        Me.GroupFilter.Text = "Filter"
        '
        'btnRefresh
        '
        Me.btnRefresh.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.AntiAlias = True
        Me.btnRefresh.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRefresh.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Location = New System.Drawing.Point(566, 13)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(87, 51)
        Me.btnRefresh.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnRefresh.TabIndex = 288
        Me.btnRefresh.Text = "Refresh"
        '
        'cboFilterTipe
        '
        Me.cboFilterTipe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilterTipe.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFilterTipe.FormattingEnabled = True
        Me.cboFilterTipe.Items.AddRange(New Object() {"Semua", "Masuk", "Keluar"})
        Me.cboFilterTipe.Location = New System.Drawing.Point(64, 14)
        Me.cboFilterTipe.Name = "cboFilterTipe"
        Me.cboFilterTipe.Size = New System.Drawing.Size(87, 25)
        Me.cboFilterTipe.TabIndex = 286
        '
        'chkFilterCair
        '
        Me.chkFilterCair.AutoSize = True
        Me.chkFilterCair.BackColor = System.Drawing.Color.Transparent
        Me.chkFilterCair.Location = New System.Drawing.Point(157, 45)
        Me.chkFilterCair.Name = "chkFilterCair"
        Me.chkFilterCair.Size = New System.Drawing.Size(134, 17)
        Me.chkFilterCair.TabIndex = 284
        Me.chkFilterCair.Text = "Include BG Sudah Cair"
        Me.chkFilterCair.UseVisualStyleBackColor = False
        '
        'txtFilterBG
        '
        Me.txtFilterBG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilterBG.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilterBG.Location = New System.Drawing.Point(157, 14)
        Me.txtFilterBG.Name = "txtFilterBG"
        Me.txtFilterBG.Size = New System.Drawing.Size(403, 25)
        Me.txtFilterBG.TabIndex = 282
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 17)
        Me.Label2.TabIndex = 283
        Me.Label2.Text = "No. BG"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ContextMenu
        '
        Me.ContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditDataToolStrip, Me.HapusToolStrip})
        Me.ContextMenu.Name = "ContextMenu"
        Me.ContextMenu.Size = New System.Drawing.Size(167, 48)
        '
        'EditDataToolStrip
        '
        Me.EditDataToolStrip.Name = "EditDataToolStrip"
        Me.EditDataToolStrip.Size = New System.Drawing.Size(166, 22)
        Me.EditDataToolStrip.Text = "Edit Data (Klik 2x)"
        '
        'HapusToolStrip
        '
        Me.HapusToolStrip.Name = "HapusToolStrip"
        Me.HapusToolStrip.Size = New System.Drawing.Size(166, 22)
        Me.HapusToolStrip.Text = "Hapus (Del)"
        '
        'BG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1004, 473)
        Me.Controls.Add(Me.GroupFilter)
        Me.Controls.Add(Me.DGX)
        Me.Controls.Add(Me.GroupInput)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BG"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bilyet Giro (BG)"
        Me.GroupInput.ResumeLayout(False)
        Me.GroupInput.PerformLayout()
        CType(Me.DGX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupFilter.ResumeLayout(False)
        Me.GroupFilter.PerformLayout()
        Me.ContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents tabImported As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents tabKupon_List As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents Tanggal As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TipeTrx As System.Windows.Forms.ComboBox
    Friend WithEvents Tipe As System.Windows.Forms.ComboBox
    Friend WithEvents NoBG As System.Windows.Forms.TextBox
    Friend WithEvents No_Trx As System.Windows.Forms.TextBox
    Friend WithEvents Administrasi As System.Windows.Forms.TextBox
    Friend WithEvents Nominal As System.Windows.Forms.TextBox
    Friend WithEvents TglPencairan As System.Windows.Forms.DateTimePicker
    Friend WithEvents TglEfektif As System.Windows.Forms.DateTimePicker
    Friend WithEvents ID As System.Windows.Forms.TextBox
    Friend WithEvents AutoCair As System.Windows.Forms.CheckBox
    Friend WithEvents Cair As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BankPenerima As System.Windows.Forms.ComboBox
    Friend WithEvents BankTertarik As System.Windows.Forms.ComboBox
    Friend WithEvents GroupInput As System.Windows.Forms.GroupBox
    Friend WithEvents DGX As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents GroupFilter As System.Windows.Forms.GroupBox
    Friend WithEvents chkFilterCair As System.Windows.Forms.CheckBox
    Friend WithEvents txtFilterBG As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboFilterTipe As System.Windows.Forms.ComboBox
    Friend WithEvents btnRefresh As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EditDataToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HapusToolStrip As System.Windows.Forms.ToolStripMenuItem
End Class
