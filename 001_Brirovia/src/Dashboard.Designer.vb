<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dashboard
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dashboard))
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.GroupBox = New System.Windows.Forms.GroupBox
        Me.btnPreview = New System.Windows.Forms.Button
        Me.lblSampai = New System.Windows.Forms.Label
        Me.lblDari = New System.Windows.Forms.Label
        Me.dtSampai = New System.Windows.Forms.DateTimePicker
        Me.dtDari = New System.Windows.Forms.DateTimePicker
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.txtLabaBersih = New System.Windows.Forms.TextBox
        Me.lblLabaBersih = New System.Windows.Forms.Label
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.txtStokOpname = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.txtByOP = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.txtLaba = New System.Windows.Forms.TextBox
        Me.lblLaba = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.txtTukarPoint = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.txtHPPRetur = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.txtHPP = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.txtSubTotal = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.txtReturJual = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txtDiskon = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtTotalSales = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Panel23 = New System.Windows.Forms.Panel
        Me.txtPengeluaran = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Panel24 = New System.Windows.Forms.Panel
        Me.txtPenerimaan = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Panel21 = New System.Windows.Forms.Panel
        Me.txtKasKeluar = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Panel22 = New System.Windows.Forms.Panel
        Me.txtSureCharge = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Panel19 = New System.Windows.Forms.Panel
        Me.txtBeliCash = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Panel20 = New System.Windows.Forms.Panel
        Me.txtPiutang = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.txtBayarHutang = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.txtReturJualCF = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.txtPiutangOut = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.txtDiskonCF = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.txtCardSales = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.txtTotalSalesCF = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.txtFlow = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Panel38 = New System.Windows.Forms.Panel
        Me.txtTotalHutang = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Panel37 = New System.Windows.Forms.Panel
        Me.txtCountSupplier = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Panel36 = New System.Windows.Forms.Panel
        Me.txtTotalPoint = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Panel35 = New System.Windows.Forms.Panel
        Me.txtTotalPiutang = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Panel34 = New System.Windows.Forms.Panel
        Me.txtCountCustomer = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Panel33 = New System.Windows.Forms.Panel
        Me.txtNilaiStok = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Panel32 = New System.Windows.Forms.Panel
        Me.txtTotalBeli = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Panel31 = New System.Windows.Forms.Panel
        Me.txtCountBarang = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Panel30 = New System.Windows.Forms.Panel
        Me.txtCountSales = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Panel29 = New System.Windows.Forms.Panel
        Me.txtPembatalan = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Panel28 = New System.Windows.Forms.Panel
        Me.txtPending = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Panel27 = New System.Windows.Forms.Panel
        Me.txtLabaJasa = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Panel26 = New System.Windows.Forms.Panel
        Me.txtHPPJasa = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Panel25 = New System.Windows.Forms.Panel
        Me.txtJasa = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.GroupBox.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel38.SuspendLayout()
        Me.Panel37.SuspendLayout()
        Me.Panel36.SuspendLayout()
        Me.Panel35.SuspendLayout()
        Me.Panel34.SuspendLayout()
        Me.Panel33.SuspendLayout()
        Me.Panel32.SuspendLayout()
        Me.Panel31.SuspendLayout()
        Me.Panel30.SuspendLayout()
        Me.Panel29.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.SuspendLayout()
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'GroupBox
        '
        Me.GroupBox.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox.Controls.Add(Me.btnPreview)
        Me.GroupBox.Controls.Add(Me.lblSampai)
        Me.GroupBox.Controls.Add(Me.lblDari)
        Me.GroupBox.Controls.Add(Me.dtSampai)
        Me.GroupBox.Controls.Add(Me.dtDari)
        Me.GroupBox.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(416, 40)
        Me.GroupBox.TabIndex = 147
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "Periode"
        '
        'btnPreview
        '
        Me.btnPreview.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPreview.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPreview.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreview.ForeColor = System.Drawing.Color.Black
        Me.btnPreview.Image = CType(resources.GetObject("btnPreview.Image"), System.Drawing.Image)
        Me.btnPreview.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPreview.Location = New System.Drawing.Point(337, 11)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(71, 24)
        Me.btnPreview.TabIndex = 148
        Me.btnPreview.Text = "Refresh"
        Me.btnPreview.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'lblSampai
        '
        Me.lblSampai.AutoSize = True
        Me.lblSampai.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblSampai.Location = New System.Drawing.Point(170, 14)
        Me.lblSampai.Name = "lblSampai"
        Me.lblSampai.Size = New System.Drawing.Size(51, 17)
        Me.lblSampai.TabIndex = 147
        Me.lblSampai.Text = "Sampai"
        '
        'lblDari
        '
        Me.lblDari.AutoSize = True
        Me.lblDari.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblDari.Location = New System.Drawing.Point(10, 15)
        Me.lblDari.Name = "lblDari"
        Me.lblDari.Size = New System.Drawing.Size(32, 17)
        Me.lblDari.TabIndex = 144
        Me.lblDari.Text = "Dari"
        '
        'dtSampai
        '
        Me.dtSampai.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.dtSampai.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtSampai.Location = New System.Drawing.Point(227, 10)
        Me.dtSampai.Name = "dtSampai"
        Me.dtSampai.Size = New System.Drawing.Size(104, 25)
        Me.dtSampai.TabIndex = 146
        '
        'dtDari
        '
        Me.dtDari.CustomFormat = "dd/MM/yyy"
        Me.dtDari.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.dtDari.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDari.Location = New System.Drawing.Point(51, 10)
        Me.dtDari.Name = "dtDari"
        Me.dtDari.Size = New System.Drawing.Size(113, 25)
        Me.dtDari.TabIndex = 143
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel11)
        Me.GroupBox1.Controls.Add(Me.Panel9)
        Me.GroupBox1.Controls.Add(Me.Panel10)
        Me.GroupBox1.Controls.Add(Me.Panel7)
        Me.GroupBox1.Controls.Add(Me.Panel8)
        Me.GroupBox1.Controls.Add(Me.Panel6)
        Me.GroupBox1.Controls.Add(Me.Panel5)
        Me.GroupBox1.Controls.Add(Me.Panel4)
        Me.GroupBox1.Controls.Add(Me.Panel3)
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 73)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(337, 477)
        Me.GroupBox1.TabIndex = 149
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sales"
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.White
        Me.Panel11.Controls.Add(Me.txtLabaBersih)
        Me.Panel11.Controls.Add(Me.lblLabaBersih)
        Me.Panel11.Location = New System.Drawing.Point(6, 407)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(325, 64)
        Me.Panel11.TabIndex = 10
        '
        'txtLabaBersih
        '
        Me.txtLabaBersih.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtLabaBersih.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLabaBersih.Location = New System.Drawing.Point(0, 31)
        Me.txtLabaBersih.Name = "txtLabaBersih"
        Me.txtLabaBersih.Size = New System.Drawing.Size(325, 33)
        Me.txtLabaBersih.TabIndex = 151
        Me.txtLabaBersih.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLabaBersih
        '
        Me.lblLabaBersih.AutoSize = True
        Me.lblLabaBersih.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabaBersih.Location = New System.Drawing.Point(3, 4)
        Me.lblLabaBersih.Name = "lblLabaBersih"
        Me.lblLabaBersih.Size = New System.Drawing.Size(97, 21)
        Me.lblLabaBersih.TabIndex = 0
        Me.lblLabaBersih.Text = "Laba Bersih"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.White
        Me.Panel9.Controls.Add(Me.txtStokOpname)
        Me.Panel9.Controls.Add(Me.Label9)
        Me.Panel9.Location = New System.Drawing.Point(173, 347)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(158, 54)
        Me.Panel9.TabIndex = 9
        '
        'txtStokOpname
        '
        Me.txtStokOpname.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtStokOpname.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStokOpname.Location = New System.Drawing.Point(0, 25)
        Me.txtStokOpname.Name = "txtStokOpname"
        Me.txtStokOpname.Size = New System.Drawing.Size(158, 29)
        Me.txtStokOpname.TabIndex = 151
        Me.txtStokOpname.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 21)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Stok Opname"
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.White
        Me.Panel10.Controls.Add(Me.txtByOP)
        Me.Panel10.Controls.Add(Me.Label10)
        Me.Panel10.Location = New System.Drawing.Point(6, 347)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(158, 54)
        Me.Panel10.TabIndex = 8
        '
        'txtByOP
        '
        Me.txtByOP.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtByOP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtByOP.Location = New System.Drawing.Point(0, 25)
        Me.txtByOP.Name = "txtByOP"
        Me.txtByOP.Size = New System.Drawing.Size(158, 29)
        Me.txtByOP.TabIndex = 151
        Me.txtByOP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(135, 21)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Biaya Operasional"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.White
        Me.Panel7.Controls.Add(Me.txtLaba)
        Me.Panel7.Controls.Add(Me.lblLaba)
        Me.Panel7.Location = New System.Drawing.Point(173, 287)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(158, 54)
        Me.Panel7.TabIndex = 7
        '
        'txtLaba
        '
        Me.txtLaba.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtLaba.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLaba.Location = New System.Drawing.Point(0, 25)
        Me.txtLaba.Name = "txtLaba"
        Me.txtLaba.Size = New System.Drawing.Size(158, 29)
        Me.txtLaba.TabIndex = 151
        Me.txtLaba.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLaba
        '
        Me.lblLaba.AutoSize = True
        Me.lblLaba.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLaba.Location = New System.Drawing.Point(3, 4)
        Me.lblLaba.Name = "lblLaba"
        Me.lblLaba.Size = New System.Drawing.Size(92, 21)
        Me.lblLaba.TabIndex = 0
        Me.lblLaba.Text = "Laba Kotor"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.White
        Me.Panel8.Controls.Add(Me.txtTukarPoint)
        Me.Panel8.Controls.Add(Me.Label8)
        Me.Panel8.Location = New System.Drawing.Point(6, 287)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(158, 54)
        Me.Panel8.TabIndex = 6
        '
        'txtTukarPoint
        '
        Me.txtTukarPoint.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtTukarPoint.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTukarPoint.Location = New System.Drawing.Point(0, 25)
        Me.txtTukarPoint.Name = "txtTukarPoint"
        Me.txtTukarPoint.Size = New System.Drawing.Size(158, 29)
        Me.txtTukarPoint.TabIndex = 151
        Me.txtTukarPoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 21)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Tukar Point"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.Controls.Add(Me.txtHPPRetur)
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Location = New System.Drawing.Point(173, 227)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(158, 54)
        Me.Panel6.TabIndex = 5
        '
        'txtHPPRetur
        '
        Me.txtHPPRetur.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtHPPRetur.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPPRetur.Location = New System.Drawing.Point(0, 25)
        Me.txtHPPRetur.Name = "txtHPPRetur"
        Me.txtHPPRetur.Size = New System.Drawing.Size(158, 29)
        Me.txtHPPRetur.TabIndex = 151
        Me.txtHPPRetur.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 21)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "HPP Retur +"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.Controls.Add(Me.txtHPP)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Location = New System.Drawing.Point(6, 227)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(158, 54)
        Me.Panel5.TabIndex = 4
        '
        'txtHPP
        '
        Me.txtHPP.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtHPP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPP.Location = New System.Drawing.Point(0, 25)
        Me.txtHPP.Name = "txtHPP"
        Me.txtHPP.Size = New System.Drawing.Size(158, 29)
        Me.txtHPP.TabIndex = 151
        Me.txtHPP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 21)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "HPP"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.txtSubTotal)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Location = New System.Drawing.Point(6, 164)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(325, 57)
        Me.Panel4.TabIndex = 3
        '
        'txtSubTotal
        '
        Me.txtSubTotal.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtSubTotal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubTotal.Location = New System.Drawing.Point(0, 28)
        Me.txtSubTotal.Name = "txtSubTotal"
        Me.txtSubTotal.Size = New System.Drawing.Size(325, 29)
        Me.txtSubTotal.TabIndex = 151
        Me.txtSubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 21)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Subtotal"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.txtReturJual)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Location = New System.Drawing.Point(173, 104)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(158, 54)
        Me.Panel3.TabIndex = 2
        '
        'txtReturJual
        '
        Me.txtReturJual.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtReturJual.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReturJual.Location = New System.Drawing.Point(0, 25)
        Me.txtReturJual.Name = "txtReturJual"
        Me.txtReturJual.Size = New System.Drawing.Size(158, 29)
        Me.txtReturJual.TabIndex = 151
        Me.txtReturJual.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 21)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "- Retur Jual"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.txtDiskon)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(6, 104)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(158, 54)
        Me.Panel2.TabIndex = 1
        '
        'txtDiskon
        '
        Me.txtDiskon.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtDiskon.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiskon.Location = New System.Drawing.Point(0, 25)
        Me.txtDiskon.Name = "txtDiskon"
        Me.txtDiskon.Size = New System.Drawing.Size(158, 29)
        Me.txtDiskon.TabIndex = 151
        Me.txtDiskon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 21)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "- Diskon"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.txtTotalSales)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(6, 34)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(325, 64)
        Me.Panel1.TabIndex = 0
        '
        'txtTotalSales
        '
        Me.txtTotalSales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtTotalSales.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalSales.Location = New System.Drawing.Point(0, 29)
        Me.txtTotalSales.Name = "txtTotalSales"
        Me.txtTotalSales.Size = New System.Drawing.Size(325, 35)
        Me.txtTotalSales.TabIndex = 151
        Me.txtTotalSales.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Total Sales"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel23)
        Me.GroupBox2.Controls.Add(Me.Panel24)
        Me.GroupBox2.Controls.Add(Me.Panel21)
        Me.GroupBox2.Controls.Add(Me.Panel22)
        Me.GroupBox2.Controls.Add(Me.Panel19)
        Me.GroupBox2.Controls.Add(Me.Panel20)
        Me.GroupBox2.Controls.Add(Me.Panel17)
        Me.GroupBox2.Controls.Add(Me.Panel18)
        Me.GroupBox2.Controls.Add(Me.Panel15)
        Me.GroupBox2.Controls.Add(Me.Panel16)
        Me.GroupBox2.Controls.Add(Me.Panel13)
        Me.GroupBox2.Controls.Add(Me.Panel14)
        Me.GroupBox2.Controls.Add(Me.Panel12)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(355, 73)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(339, 477)
        Me.GroupBox2.TabIndex = 150
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Cash Flow"
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.Color.White
        Me.Panel23.Controls.Add(Me.txtPengeluaran)
        Me.Panel23.Controls.Add(Me.Label21)
        Me.Panel23.Location = New System.Drawing.Point(173, 411)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(158, 60)
        Me.Panel23.TabIndex = 14
        '
        'txtPengeluaran
        '
        Me.txtPengeluaran.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtPengeluaran.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPengeluaran.Location = New System.Drawing.Point(0, 27)
        Me.txtPengeluaran.Name = "txtPengeluaran"
        Me.txtPengeluaran.Size = New System.Drawing.Size(158, 33)
        Me.txtPengeluaran.TabIndex = 151
        Me.txtPengeluaran.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(3, 4)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(107, 21)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Pengeluaran"
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.White
        Me.Panel24.Controls.Add(Me.txtPenerimaan)
        Me.Panel24.Controls.Add(Me.Label22)
        Me.Panel24.Location = New System.Drawing.Point(6, 411)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(158, 60)
        Me.Panel24.TabIndex = 13
        '
        'txtPenerimaan
        '
        Me.txtPenerimaan.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtPenerimaan.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenerimaan.Location = New System.Drawing.Point(0, 27)
        Me.txtPenerimaan.Name = "txtPenerimaan"
        Me.txtPenerimaan.Size = New System.Drawing.Size(158, 33)
        Me.txtPenerimaan.TabIndex = 151
        Me.txtPenerimaan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(3, 4)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(102, 21)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Penerimaan"
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.White
        Me.Panel21.Controls.Add(Me.txtKasKeluar)
        Me.Panel21.Controls.Add(Me.Label19)
        Me.Panel21.Location = New System.Drawing.Point(173, 347)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(158, 54)
        Me.Panel21.TabIndex = 12
        '
        'txtKasKeluar
        '
        Me.txtKasKeluar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtKasKeluar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKasKeluar.Location = New System.Drawing.Point(0, 25)
        Me.txtKasKeluar.Name = "txtKasKeluar"
        Me.txtKasKeluar.Size = New System.Drawing.Size(158, 29)
        Me.txtKasKeluar.TabIndex = 151
        Me.txtKasKeluar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(3, 4)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(135, 21)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Biaya Operasional"
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.Color.White
        Me.Panel22.Controls.Add(Me.txtSureCharge)
        Me.Panel22.Controls.Add(Me.Label20)
        Me.Panel22.Location = New System.Drawing.Point(6, 347)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(158, 54)
        Me.Panel22.TabIndex = 11
        '
        'txtSureCharge
        '
        Me.txtSureCharge.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtSureCharge.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSureCharge.Location = New System.Drawing.Point(0, 25)
        Me.txtSureCharge.Name = "txtSureCharge"
        Me.txtSureCharge.Size = New System.Drawing.Size(158, 29)
        Me.txtSureCharge.TabIndex = 151
        Me.txtSureCharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(3, 4)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(111, 21)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "+ Sure Charge"
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.White
        Me.Panel19.Controls.Add(Me.txtBeliCash)
        Me.Panel19.Controls.Add(Me.Label17)
        Me.Panel19.Location = New System.Drawing.Point(173, 287)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(158, 54)
        Me.Panel19.TabIndex = 10
        '
        'txtBeliCash
        '
        Me.txtBeliCash.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtBeliCash.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBeliCash.Location = New System.Drawing.Point(0, 25)
        Me.txtBeliCash.Name = "txtBeliCash"
        Me.txtBeliCash.Size = New System.Drawing.Size(158, 29)
        Me.txtBeliCash.TabIndex = 151
        Me.txtBeliCash.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(3, 4)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 21)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Pembelian Cash"
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.Color.White
        Me.Panel20.Controls.Add(Me.txtPiutang)
        Me.Panel20.Controls.Add(Me.Label18)
        Me.Panel20.Location = New System.Drawing.Point(6, 287)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(158, 54)
        Me.Panel20.TabIndex = 9
        '
        'txtPiutang
        '
        Me.txtPiutang.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtPiutang.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPiutang.Location = New System.Drawing.Point(0, 25)
        Me.txtPiutang.Name = "txtPiutang"
        Me.txtPiutang.Size = New System.Drawing.Size(158, 29)
        Me.txtPiutang.TabIndex = 151
        Me.txtPiutang.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(3, 4)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(128, 21)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "+ Terima Piutang"
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.White
        Me.Panel17.Controls.Add(Me.txtBayarHutang)
        Me.Panel17.Controls.Add(Me.Label15)
        Me.Panel17.Location = New System.Drawing.Point(173, 224)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(158, 54)
        Me.Panel17.TabIndex = 8
        '
        'txtBayarHutang
        '
        Me.txtBayarHutang.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtBayarHutang.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBayarHutang.Location = New System.Drawing.Point(0, 25)
        Me.txtBayarHutang.Name = "txtBayarHutang"
        Me.txtBayarHutang.Size = New System.Drawing.Size(158, 29)
        Me.txtBayarHutang.TabIndex = 151
        Me.txtBayarHutang.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(3, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(104, 21)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Bayar Hutang"
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.White
        Me.Panel18.Controls.Add(Me.txtReturJualCF)
        Me.Panel18.Controls.Add(Me.Label16)
        Me.Panel18.Location = New System.Drawing.Point(6, 224)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(158, 54)
        Me.Panel18.TabIndex = 7
        '
        'txtReturJualCF
        '
        Me.txtReturJualCF.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtReturJualCF.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReturJualCF.Location = New System.Drawing.Point(0, 25)
        Me.txtReturJualCF.Name = "txtReturJualCF"
        Me.txtReturJualCF.Size = New System.Drawing.Size(158, 29)
        Me.txtReturJualCF.TabIndex = 151
        Me.txtReturJualCF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(3, 4)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(89, 21)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "- Retur Jual"
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.White
        Me.Panel15.Controls.Add(Me.txtPiutangOut)
        Me.Panel15.Controls.Add(Me.Label13)
        Me.Panel15.Location = New System.Drawing.Point(173, 164)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(158, 54)
        Me.Panel15.TabIndex = 6
        '
        'txtPiutangOut
        '
        Me.txtPiutangOut.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtPiutangOut.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPiutangOut.Location = New System.Drawing.Point(0, 25)
        Me.txtPiutangOut.Name = "txtPiutangOut"
        Me.txtPiutangOut.Size = New System.Drawing.Size(158, 29)
        Me.txtPiutangOut.TabIndex = 151
        Me.txtPiutangOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(3, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 21)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Jual Kredit"
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.White
        Me.Panel16.Controls.Add(Me.txtDiskonCF)
        Me.Panel16.Controls.Add(Me.Label14)
        Me.Panel16.Location = New System.Drawing.Point(6, 164)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(158, 54)
        Me.Panel16.TabIndex = 5
        '
        'txtDiskonCF
        '
        Me.txtDiskonCF.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtDiskonCF.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiskonCF.Location = New System.Drawing.Point(0, 25)
        Me.txtDiskonCF.Name = "txtDiskonCF"
        Me.txtDiskonCF.Size = New System.Drawing.Size(158, 29)
        Me.txtDiskonCF.TabIndex = 151
        Me.txtDiskonCF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(3, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(68, 21)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "- Diskon"
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.White
        Me.Panel13.Controls.Add(Me.txtCardSales)
        Me.Panel13.Controls.Add(Me.Label11)
        Me.Panel13.Location = New System.Drawing.Point(173, 104)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(158, 54)
        Me.Panel13.TabIndex = 4
        '
        'txtCardSales
        '
        Me.txtCardSales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtCardSales.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCardSales.Location = New System.Drawing.Point(0, 25)
        Me.txtCardSales.Name = "txtCardSales"
        Me.txtCardSales.Size = New System.Drawing.Size(158, 29)
        Me.txtCardSales.TabIndex = 151
        Me.txtCardSales.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(129, 21)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Card / Non Tunai"
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.White
        Me.Panel14.Controls.Add(Me.txtTotalSalesCF)
        Me.Panel14.Controls.Add(Me.Label12)
        Me.Panel14.Location = New System.Drawing.Point(6, 104)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(158, 54)
        Me.Panel14.TabIndex = 3
        '
        'txtTotalSalesCF
        '
        Me.txtTotalSalesCF.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtTotalSalesCF.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalSalesCF.Location = New System.Drawing.Point(0, 25)
        Me.txtTotalSalesCF.Name = "txtTotalSalesCF"
        Me.txtTotalSalesCF.Size = New System.Drawing.Size(158, 29)
        Me.txtTotalSalesCF.TabIndex = 151
        Me.txtTotalSalesCF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(82, 21)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Total Sales"
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.White
        Me.Panel12.Controls.Add(Me.txtFlow)
        Me.Panel12.Controls.Add(Me.Label7)
        Me.Panel12.Location = New System.Drawing.Point(6, 38)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(325, 64)
        Me.Panel12.TabIndex = 1
        '
        'txtFlow
        '
        Me.txtFlow.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtFlow.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFlow.Location = New System.Drawing.Point(0, 29)
        Me.txtFlow.Name = "txtFlow"
        Me.txtFlow.Size = New System.Drawing.Size(325, 35)
        Me.txtFlow.TabIndex = 151
        Me.txtFlow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 21)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Cash Flow"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel38)
        Me.GroupBox3.Controls.Add(Me.Panel37)
        Me.GroupBox3.Controls.Add(Me.Panel36)
        Me.GroupBox3.Controls.Add(Me.Panel35)
        Me.GroupBox3.Controls.Add(Me.Panel34)
        Me.GroupBox3.Controls.Add(Me.Panel33)
        Me.GroupBox3.Controls.Add(Me.Panel32)
        Me.GroupBox3.Controls.Add(Me.Panel31)
        Me.GroupBox3.Controls.Add(Me.Panel30)
        Me.GroupBox3.Controls.Add(Me.Panel29)
        Me.GroupBox3.Controls.Add(Me.Panel28)
        Me.GroupBox3.Controls.Add(Me.Panel27)
        Me.GroupBox3.Controls.Add(Me.Panel26)
        Me.GroupBox3.Controls.Add(Me.Panel25)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(700, 73)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(368, 477)
        Me.GroupBox3.TabIndex = 151
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Misc"
        '
        'Panel38
        '
        Me.Panel38.BackColor = System.Drawing.Color.White
        Me.Panel38.Controls.Add(Me.txtTotalHutang)
        Me.Panel38.Controls.Add(Me.Label36)
        Me.Panel38.Location = New System.Drawing.Point(5, 441)
        Me.Panel38.Name = "Panel38"
        Me.Panel38.Size = New System.Drawing.Size(355, 29)
        Me.Panel38.TabIndex = 17
        '
        'txtTotalHutang
        '
        Me.txtTotalHutang.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtTotalHutang.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalHutang.Location = New System.Drawing.Point(199, 0)
        Me.txtTotalHutang.Name = "txtTotalHutang"
        Me.txtTotalHutang.ReadOnly = True
        Me.txtTotalHutang.Size = New System.Drawing.Size(156, 29)
        Me.txtTotalHutang.TabIndex = 151
        Me.txtTotalHutang.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(3, 4)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(97, 21)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Total Hutang"
        '
        'Panel37
        '
        Me.Panel37.BackColor = System.Drawing.Color.White
        Me.Panel37.Controls.Add(Me.txtCountSupplier)
        Me.Panel37.Controls.Add(Me.Label35)
        Me.Panel37.Location = New System.Drawing.Point(5, 410)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New System.Drawing.Size(355, 29)
        Me.Panel37.TabIndex = 16
        '
        'txtCountSupplier
        '
        Me.txtCountSupplier.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtCountSupplier.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCountSupplier.Location = New System.Drawing.Point(199, 0)
        Me.txtCountSupplier.Name = "txtCountSupplier"
        Me.txtCountSupplier.ReadOnly = True
        Me.txtCountSupplier.Size = New System.Drawing.Size(156, 29)
        Me.txtCountSupplier.TabIndex = 151
        Me.txtCountSupplier.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(3, 4)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(122, 21)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Jumlah Supplier"
        '
        'Panel36
        '
        Me.Panel36.BackColor = System.Drawing.Color.White
        Me.Panel36.Controls.Add(Me.txtTotalPoint)
        Me.Panel36.Controls.Add(Me.Label34)
        Me.Panel36.Location = New System.Drawing.Point(6, 379)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(354, 29)
        Me.Panel36.TabIndex = 15
        '
        'txtTotalPoint
        '
        Me.txtTotalPoint.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtTotalPoint.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalPoint.Location = New System.Drawing.Point(198, 0)
        Me.txtTotalPoint.Name = "txtTotalPoint"
        Me.txtTotalPoint.ReadOnly = True
        Me.txtTotalPoint.Size = New System.Drawing.Size(156, 29)
        Me.txtTotalPoint.TabIndex = 151
        Me.txtTotalPoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(3, 4)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(144, 21)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "Total Point Member"
        '
        'Panel35
        '
        Me.Panel35.BackColor = System.Drawing.Color.White
        Me.Panel35.Controls.Add(Me.txtTotalPiutang)
        Me.Panel35.Controls.Add(Me.Label33)
        Me.Panel35.Location = New System.Drawing.Point(6, 348)
        Me.Panel35.Name = "Panel35"
        Me.Panel35.Size = New System.Drawing.Size(354, 29)
        Me.Panel35.TabIndex = 14
        '
        'txtTotalPiutang
        '
        Me.txtTotalPiutang.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtTotalPiutang.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalPiutang.Location = New System.Drawing.Point(198, 0)
        Me.txtTotalPiutang.Name = "txtTotalPiutang"
        Me.txtTotalPiutang.ReadOnly = True
        Me.txtTotalPiutang.Size = New System.Drawing.Size(156, 29)
        Me.txtTotalPiutang.TabIndex = 151
        Me.txtTotalPiutang.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(3, 4)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(99, 21)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Total Piutang"
        '
        'Panel34
        '
        Me.Panel34.BackColor = System.Drawing.Color.White
        Me.Panel34.Controls.Add(Me.txtCountCustomer)
        Me.Panel34.Controls.Add(Me.Label32)
        Me.Panel34.Location = New System.Drawing.Point(6, 317)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(354, 29)
        Me.Panel34.TabIndex = 13
        '
        'txtCountCustomer
        '
        Me.txtCountCustomer.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtCountCustomer.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCountCustomer.Location = New System.Drawing.Point(198, 0)
        Me.txtCountCustomer.Name = "txtCountCustomer"
        Me.txtCountCustomer.ReadOnly = True
        Me.txtCountCustomer.Size = New System.Drawing.Size(156, 29)
        Me.txtCountCustomer.TabIndex = 151
        Me.txtCountCustomer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(3, 4)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(132, 21)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Jumlah Customer"
        '
        'Panel33
        '
        Me.Panel33.BackColor = System.Drawing.Color.White
        Me.Panel33.Controls.Add(Me.txtNilaiStok)
        Me.Panel33.Controls.Add(Me.Label31)
        Me.Panel33.Location = New System.Drawing.Point(6, 286)
        Me.Panel33.Name = "Panel33"
        Me.Panel33.Size = New System.Drawing.Size(354, 29)
        Me.Panel33.TabIndex = 12
        '
        'txtNilaiStok
        '
        Me.txtNilaiStok.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtNilaiStok.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNilaiStok.Location = New System.Drawing.Point(198, 0)
        Me.txtNilaiStok.Name = "txtNilaiStok"
        Me.txtNilaiStok.ReadOnly = True
        Me.txtNilaiStok.Size = New System.Drawing.Size(156, 29)
        Me.txtNilaiStok.TabIndex = 151
        Me.txtNilaiStok.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(3, 4)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(112, 21)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Total Nilai Stok"
        '
        'Panel32
        '
        Me.Panel32.BackColor = System.Drawing.Color.White
        Me.Panel32.Controls.Add(Me.txtTotalBeli)
        Me.Panel32.Controls.Add(Me.Label30)
        Me.Panel32.Location = New System.Drawing.Point(6, 255)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(354, 29)
        Me.Panel32.TabIndex = 11
        '
        'txtTotalBeli
        '
        Me.txtTotalBeli.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtTotalBeli.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalBeli.Location = New System.Drawing.Point(198, 0)
        Me.txtTotalBeli.Name = "txtTotalBeli"
        Me.txtTotalBeli.ReadOnly = True
        Me.txtTotalBeli.Size = New System.Drawing.Size(156, 29)
        Me.txtTotalBeli.TabIndex = 151
        Me.txtTotalBeli.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(3, 4)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(118, 21)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Total Pembelian"
        '
        'Panel31
        '
        Me.Panel31.BackColor = System.Drawing.Color.White
        Me.Panel31.Controls.Add(Me.txtCountBarang)
        Me.Panel31.Controls.Add(Me.Label29)
        Me.Panel31.Location = New System.Drawing.Point(6, 224)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(354, 29)
        Me.Panel31.TabIndex = 10
        '
        'txtCountBarang
        '
        Me.txtCountBarang.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtCountBarang.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCountBarang.Location = New System.Drawing.Point(198, 0)
        Me.txtCountBarang.Name = "txtCountBarang"
        Me.txtCountBarang.ReadOnly = True
        Me.txtCountBarang.Size = New System.Drawing.Size(156, 29)
        Me.txtCountBarang.TabIndex = 151
        Me.txtCountBarang.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(3, 4)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(130, 21)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Total Item Barang"
        '
        'Panel30
        '
        Me.Panel30.BackColor = System.Drawing.Color.White
        Me.Panel30.Controls.Add(Me.txtCountSales)
        Me.Panel30.Controls.Add(Me.Label28)
        Me.Panel30.Location = New System.Drawing.Point(6, 193)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(354, 29)
        Me.Panel30.TabIndex = 9
        '
        'txtCountSales
        '
        Me.txtCountSales.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtCountSales.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCountSales.Location = New System.Drawing.Point(198, 0)
        Me.txtCountSales.Name = "txtCountSales"
        Me.txtCountSales.ReadOnly = True
        Me.txtCountSales.Size = New System.Drawing.Size(156, 29)
        Me.txtCountSales.TabIndex = 151
        Me.txtCountSales.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(3, 4)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(191, 21)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Count Transaksi Penjualan"
        '
        'Panel29
        '
        Me.Panel29.BackColor = System.Drawing.Color.White
        Me.Panel29.Controls.Add(Me.txtPembatalan)
        Me.Panel29.Controls.Add(Me.Label27)
        Me.Panel29.Location = New System.Drawing.Point(6, 162)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(354, 29)
        Me.Panel29.TabIndex = 8
        '
        'txtPembatalan
        '
        Me.txtPembatalan.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtPembatalan.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPembatalan.Location = New System.Drawing.Point(198, 0)
        Me.txtPembatalan.Name = "txtPembatalan"
        Me.txtPembatalan.ReadOnly = True
        Me.txtPembatalan.Size = New System.Drawing.Size(156, 29)
        Me.txtPembatalan.TabIndex = 151
        Me.txtPembatalan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(3, 4)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(159, 21)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Pembatalan Transaksi"
        '
        'Panel28
        '
        Me.Panel28.BackColor = System.Drawing.Color.White
        Me.Panel28.Controls.Add(Me.txtPending)
        Me.Panel28.Controls.Add(Me.Label26)
        Me.Panel28.Location = New System.Drawing.Point(6, 131)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(354, 29)
        Me.Panel28.TabIndex = 7
        '
        'txtPending
        '
        Me.txtPending.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtPending.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPending.Location = New System.Drawing.Point(198, 0)
        Me.txtPending.Name = "txtPending"
        Me.txtPending.ReadOnly = True
        Me.txtPending.Size = New System.Drawing.Size(156, 29)
        Me.txtPending.TabIndex = 151
        Me.txtPending.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(3, 4)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(66, 21)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Pending"
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.Color.White
        Me.Panel27.Controls.Add(Me.txtLabaJasa)
        Me.Panel27.Controls.Add(Me.Label25)
        Me.Panel27.Location = New System.Drawing.Point(6, 100)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(354, 29)
        Me.Panel27.TabIndex = 6
        '
        'txtLabaJasa
        '
        Me.txtLabaJasa.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtLabaJasa.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLabaJasa.Location = New System.Drawing.Point(198, 0)
        Me.txtLabaJasa.Name = "txtLabaJasa"
        Me.txtLabaJasa.ReadOnly = True
        Me.txtLabaJasa.Size = New System.Drawing.Size(156, 29)
        Me.txtLabaJasa.TabIndex = 151
        Me.txtLabaJasa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(3, 4)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(76, 21)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Laba Jasa"
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.Color.White
        Me.Panel26.Controls.Add(Me.txtHPPJasa)
        Me.Panel26.Controls.Add(Me.Label24)
        Me.Panel26.Location = New System.Drawing.Point(6, 69)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(354, 29)
        Me.Panel26.TabIndex = 5
        '
        'txtHPPJasa
        '
        Me.txtHPPJasa.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtHPPJasa.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPPJasa.Location = New System.Drawing.Point(198, 0)
        Me.txtHPPJasa.Name = "txtHPPJasa"
        Me.txtHPPJasa.ReadOnly = True
        Me.txtHPPJasa.Size = New System.Drawing.Size(156, 29)
        Me.txtHPPJasa.TabIndex = 151
        Me.txtHPPJasa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(3, 4)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(72, 21)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "HPP Jasa"
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.Color.White
        Me.Panel25.Controls.Add(Me.txtJasa)
        Me.Panel25.Controls.Add(Me.Label23)
        Me.Panel25.Location = New System.Drawing.Point(6, 38)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(354, 29)
        Me.Panel25.TabIndex = 4
        '
        'txtJasa
        '
        Me.txtJasa.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtJasa.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJasa.Location = New System.Drawing.Point(198, 0)
        Me.txtJasa.Name = "txtJasa"
        Me.txtJasa.ReadOnly = True
        Me.txtJasa.Size = New System.Drawing.Size(156, 29)
        Me.txtJasa.TabIndex = 151
        Me.txtJasa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(3, 4)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(110, 21)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Penjualan Jasa"
        '
        'Dashboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1071, 562)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Dashboard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Dashboard"
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel38.ResumeLayout(False)
        Me.Panel38.PerformLayout()
        Me.Panel37.ResumeLayout(False)
        Me.Panel37.PerformLayout()
        Me.Panel36.ResumeLayout(False)
        Me.Panel36.PerformLayout()
        Me.Panel35.ResumeLayout(False)
        Me.Panel35.PerformLayout()
        Me.Panel34.ResumeLayout(False)
        Me.Panel34.PerformLayout()
        Me.Panel33.ResumeLayout(False)
        Me.Panel33.PerformLayout()
        Me.Panel32.ResumeLayout(False)
        Me.Panel32.PerformLayout()
        Me.Panel31.ResumeLayout(False)
        Me.Panel31.PerformLayout()
        Me.Panel30.ResumeLayout(False)
        Me.Panel30.PerformLayout()
        Me.Panel29.ResumeLayout(False)
        Me.Panel29.PerformLayout()
        Me.Panel28.ResumeLayout(False)
        Me.Panel28.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents lblSampai As System.Windows.Forms.Label
    Friend WithEvents lblDari As System.Windows.Forms.Label
    Friend WithEvents dtSampai As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtDari As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTotalSales As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtDiskon As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtSubTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtReturJual As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents txtLabaBersih As System.Windows.Forms.TextBox
    Friend WithEvents lblLabaBersih As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents txtStokOpname As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents txtByOP As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents txtLaba As System.Windows.Forms.TextBox
    Friend WithEvents lblLaba As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents txtTukarPoint As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents txtHPPRetur As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents txtHPP As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents txtFlow As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents txtPengeluaran As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents txtPenerimaan As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents txtKasKeluar As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents txtSureCharge As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents txtBeliCash As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents txtPiutang As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents txtBayarHutang As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents txtReturJualCF As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents txtPiutangOut As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents txtDiskonCF As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents txtCardSales As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents txtTotalSalesCF As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel25 As System.Windows.Forms.Panel
    Friend WithEvents txtJasa As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Panel38 As System.Windows.Forms.Panel
    Friend WithEvents txtTotalHutang As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Panel37 As System.Windows.Forms.Panel
    Friend WithEvents txtCountSupplier As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Panel36 As System.Windows.Forms.Panel
    Friend WithEvents txtTotalPoint As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Panel35 As System.Windows.Forms.Panel
    Friend WithEvents txtTotalPiutang As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Panel34 As System.Windows.Forms.Panel
    Friend WithEvents txtCountCustomer As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Panel33 As System.Windows.Forms.Panel
    Friend WithEvents txtNilaiStok As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents txtTotalBeli As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Panel31 As System.Windows.Forms.Panel
    Friend WithEvents txtCountBarang As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Panel30 As System.Windows.Forms.Panel
    Friend WithEvents txtCountSales As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Panel29 As System.Windows.Forms.Panel
    Friend WithEvents txtPembatalan As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
    Friend WithEvents txtPending As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents txtLabaJasa As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Panel26 As System.Windows.Forms.Panel
    Friend WithEvents txtHPPJasa As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label

End Class
