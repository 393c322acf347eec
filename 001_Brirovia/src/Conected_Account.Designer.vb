<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Conected_Account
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
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.GroupKoperasi = New System.Windows.Forms.GroupBox()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.txtSS = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.txtSW = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtSP = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.txtPersediaanJasa_ID = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.txtHPPJasa_ID = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.txtJasa_ID = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtByDiscount_ID = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtHPP_ID = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPenjualan_ID = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtHutang_ID = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPiutang_ID = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPersediaan_ID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtKas_ID = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.txtLabaDitahan_ID = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.txtByStok_ID = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtPndStok_ID = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtByHPP_ID = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPndHPP_ID = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtByRetur_ID = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPndDisc_ID = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtPenggunaan_ID = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.txtKomisi_ID = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.SwitchAutoJurnal = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.txtBGAdm = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.txtBGOut = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtBGIn = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.chkPisahkanJasa = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupKoperasi.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonClose.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonClose.Location = New System.Drawing.Point(1067, 424)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(50, 37)
        Me.ButtonClose.TabIndex = 119
        Me.ButtonClose.Text = "Close"
        Me.ButtonClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSave.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonSave.Location = New System.Drawing.Point(1007, 424)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(54, 37)
        Me.ButtonSave.TabIndex = 117
        Me.ButtonSave.Text = "Save"
        Me.ButtonSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'GroupKoperasi
        '
        Me.GroupKoperasi.BackColor = System.Drawing.Color.Transparent
        Me.GroupKoperasi.Controls.Add(Me.Button24)
        Me.GroupKoperasi.Controls.Add(Me.txtSS)
        Me.GroupKoperasi.Controls.Add(Me.Label16)
        Me.GroupKoperasi.Controls.Add(Me.Button23)
        Me.GroupKoperasi.Controls.Add(Me.Button22)
        Me.GroupKoperasi.Controls.Add(Me.txtSW)
        Me.GroupKoperasi.Controls.Add(Me.Label17)
        Me.GroupKoperasi.Controls.Add(Me.txtSP)
        Me.GroupKoperasi.Controls.Add(Me.Label18)
        Me.GroupKoperasi.Location = New System.Drawing.Point(759, 26)
        Me.GroupKoperasi.Name = "GroupKoperasi"
        Me.GroupKoperasi.Size = New System.Drawing.Size(361, 127)
        Me.GroupKoperasi.TabIndex = 134
        Me.GroupKoperasi.TabStop = False
        Me.GroupKoperasi.Text = "Account Koperasi"
        '
        'Button24
        '
        Me.Button24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button24.Location = New System.Drawing.Point(304, 86)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(47, 23)
        Me.Button24.TabIndex = 142
        Me.Button24.Text = "Cari"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'txtSS
        '
        Me.txtSS.Enabled = False
        Me.txtSS.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSS.Location = New System.Drawing.Point(216, 85)
        Me.txtSS.Name = "txtSS"
        Me.txtSS.Size = New System.Drawing.Size(82, 25)
        Me.txtSS.TabIndex = 141
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(7, 86)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(118, 17)
        Me.Label16.TabIndex = 140
        Me.Label16.Text = "Simpanan Sukarela"
        '
        'Button23
        '
        Me.Button23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button23.Location = New System.Drawing.Point(304, 55)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(47, 23)
        Me.Button23.TabIndex = 139
        Me.Button23.Text = "Cari"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button22.Location = New System.Drawing.Point(304, 24)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(47, 23)
        Me.Button22.TabIndex = 138
        Me.Button22.Text = "Cari"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'txtSW
        '
        Me.txtSW.Enabled = False
        Me.txtSW.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSW.Location = New System.Drawing.Point(216, 54)
        Me.txtSW.Name = "txtSW"
        Me.txtSW.Size = New System.Drawing.Size(82, 25)
        Me.txtSW.TabIndex = 137
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(7, 55)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(101, 17)
        Me.Label17.TabIndex = 136
        Me.Label17.Text = "Simpanan Wajib"
        '
        'txtSP
        '
        Me.txtSP.Enabled = False
        Me.txtSP.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSP.Location = New System.Drawing.Point(216, 23)
        Me.txtSP.Name = "txtSP"
        Me.txtSP.Size = New System.Drawing.Size(82, 25)
        Me.txtSP.TabIndex = 135
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(7, 24)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(104, 17)
        Me.Label18.TabIndex = 134
        Me.Label18.Text = "Simpanan Pokok"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Button10)
        Me.GroupBox1.Controls.Add(Me.Button8)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.txtByDiscount_ID)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtHPP_ID)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtPenjualan_ID)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtHutang_ID)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtPiutang_ID)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtPersediaan_ID)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtKas_ID)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 22)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(362, 244)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Location = New System.Drawing.Point(291, 39)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(47, 23)
        Me.Button3.TabIndex = 174
        Me.Button3.Text = "Cari"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'txtPersediaanJasa_ID
        '
        Me.txtPersediaanJasa_ID.Enabled = False
        Me.txtPersediaanJasa_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPersediaanJasa_ID.Location = New System.Drawing.Point(203, 38)
        Me.txtPersediaanJasa_ID.Name = "txtPersediaanJasa_ID"
        Me.txtPersediaanJasa_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtPersediaanJasa_ID.TabIndex = 173
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(6, 41)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(101, 17)
        Me.Label22.TabIndex = 172
        Me.Label22.Text = "Persediaan Jasa"
        '
        'Button9
        '
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.Location = New System.Drawing.Point(291, 101)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(47, 23)
        Me.Button9.TabIndex = 171
        Me.Button9.Text = "Cari"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'txtHPPJasa_ID
        '
        Me.txtHPPJasa_ID.Enabled = False
        Me.txtHPPJasa_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPPJasa_ID.Location = New System.Drawing.Point(203, 100)
        Me.txtHPPJasa_ID.Name = "txtHPPJasa_ID"
        Me.txtHPPJasa_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtHPPJasa_ID.TabIndex = 170
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(6, 103)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(171, 17)
        Me.Label21.TabIndex = 169
        Me.Label21.Text = "Harga Pokok Penjualan Jasa"
        '
        'Button7
        '
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.Location = New System.Drawing.Point(291, 71)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(47, 23)
        Me.Button7.TabIndex = 168
        Me.Button7.Text = "Cari"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'txtJasa_ID
        '
        Me.txtJasa_ID.Enabled = False
        Me.txtJasa_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJasa_ID.Location = New System.Drawing.Point(203, 70)
        Me.txtJasa_ID.Name = "txtJasa_ID"
        Me.txtJasa_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtJasa_ID.TabIndex = 167
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(6, 70)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(106, 17)
        Me.Label14.TabIndex = 166
        Me.Label14.Text = "Pendapatan Jasa"
        '
        'Button10
        '
        Me.Button10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button10.Location = New System.Drawing.Point(300, 208)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(47, 23)
        Me.Button10.TabIndex = 156
        Me.Button10.Text = "Cari"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button8.Location = New System.Drawing.Point(300, 178)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(47, 23)
        Me.Button8.TabIndex = 155
        Me.Button8.Text = "Cari"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.Location = New System.Drawing.Point(300, 147)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(47, 23)
        Me.Button6.TabIndex = 154
        Me.Button6.Text = "Cari"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.Location = New System.Drawing.Point(300, 116)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(47, 23)
        Me.Button5.TabIndex = 153
        Me.Button5.Text = "Cari"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Location = New System.Drawing.Point(300, 85)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(47, 23)
        Me.Button4.TabIndex = 152
        Me.Button4.Text = "Cari"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Location = New System.Drawing.Point(300, 53)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(47, 23)
        Me.Button2.TabIndex = 151
        Me.Button2.Text = "Cari"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Location = New System.Drawing.Point(300, 22)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(47, 23)
        Me.Button1.TabIndex = 150
        Me.Button1.Text = "Cari"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtByDiscount_ID
        '
        Me.txtByDiscount_ID.Enabled = False
        Me.txtByDiscount_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtByDiscount_ID.Location = New System.Drawing.Point(212, 207)
        Me.txtByDiscount_ID.Name = "txtByDiscount_ID"
        Me.txtByDiscount_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtByDiscount_ID.TabIndex = 137
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(15, 210)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(151, 17)
        Me.Label7.TabIndex = 136
        Me.Label7.Text = "Biaya Discount Penjualan"
        '
        'txtHPP_ID
        '
        Me.txtHPP_ID.Enabled = False
        Me.txtHPP_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPP_ID.Location = New System.Drawing.Point(212, 177)
        Me.txtHPP_ID.Name = "txtHPP_ID"
        Me.txtHPP_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtHPP_ID.TabIndex = 135
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 177)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(142, 17)
        Me.Label6.TabIndex = 134
        Me.Label6.Text = "Harga Pokok Penjualan"
        '
        'txtPenjualan_ID
        '
        Me.txtPenjualan_ID.Enabled = False
        Me.txtPenjualan_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenjualan_ID.Location = New System.Drawing.Point(212, 146)
        Me.txtPenjualan_ID.Name = "txtPenjualan_ID"
        Me.txtPenjualan_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtPenjualan_ID.TabIndex = 133
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(15, 146)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 17)
        Me.Label5.TabIndex = 132
        Me.Label5.Text = "Pendapatan Penjualan"
        '
        'txtHutang_ID
        '
        Me.txtHutang_ID.Enabled = False
        Me.txtHutang_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHutang_ID.Location = New System.Drawing.Point(212, 115)
        Me.txtHutang_ID.Name = "txtHutang_ID"
        Me.txtHutang_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtHutang_ID.TabIndex = 131
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(15, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 17)
        Me.Label4.TabIndex = 130
        Me.Label4.Text = "Hutang Dagang"
        '
        'txtPiutang_ID
        '
        Me.txtPiutang_ID.Enabled = False
        Me.txtPiutang_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPiutang_ID.Location = New System.Drawing.Point(212, 84)
        Me.txtPiutang_ID.Name = "txtPiutang_ID"
        Me.txtPiutang_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtPiutang_ID.TabIndex = 129
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 17)
        Me.Label3.TabIndex = 128
        Me.Label3.Text = "Piutang Dagang"
        '
        'txtPersediaan_ID
        '
        Me.txtPersediaan_ID.Enabled = False
        Me.txtPersediaan_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPersediaan_ID.Location = New System.Drawing.Point(212, 52)
        Me.txtPersediaan_ID.Name = "txtPersediaan_ID"
        Me.txtPersediaan_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtPersediaan_ID.TabIndex = 127
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 17)
        Me.Label1.TabIndex = 126
        Me.Label1.Text = "Persediaan Barang"
        '
        'txtKas_ID
        '
        Me.txtKas_ID.Enabled = False
        Me.txtKas_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKas_ID.Location = New System.Drawing.Point(212, 21)
        Me.txtKas_ID.Name = "txtKas_ID"
        Me.txtKas_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtKas_ID.TabIndex = 125
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 17)
        Me.Label2.TabIndex = 124
        Me.Label2.Text = "Kas"
        '
        'Button18
        '
        Me.Button18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button18.Location = New System.Drawing.Point(304, 240)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(47, 23)
        Me.Button18.TabIndex = 165
        Me.Button18.Text = "Cari"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'txtLabaDitahan_ID
        '
        Me.txtLabaDitahan_ID.Enabled = False
        Me.txtLabaDitahan_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLabaDitahan_ID.Location = New System.Drawing.Point(216, 238)
        Me.txtLabaDitahan_ID.Name = "txtLabaDitahan_ID"
        Me.txtLabaDitahan_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtLabaDitahan_ID.TabIndex = 164
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(19, 242)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(84, 17)
        Me.Label15.TabIndex = 163
        Me.Label15.Text = "Laba Ditahan"
        '
        'Button16
        '
        Me.Button16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button16.Location = New System.Drawing.Point(304, 177)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(47, 23)
        Me.Button16.TabIndex = 162
        Me.Button16.Text = "Cari"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button15.Location = New System.Drawing.Point(304, 146)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(47, 23)
        Me.Button15.TabIndex = 161
        Me.Button15.Text = "Cari"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button14.Location = New System.Drawing.Point(304, 115)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(47, 23)
        Me.Button14.TabIndex = 160
        Me.Button14.Text = "Cari"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button13.Location = New System.Drawing.Point(304, 84)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(47, 23)
        Me.Button13.TabIndex = 159
        Me.Button13.Text = "Cari"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button12.Location = New System.Drawing.Point(304, 53)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(47, 23)
        Me.Button12.TabIndex = 158
        Me.Button12.Text = "Cari"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button11.Location = New System.Drawing.Point(304, 22)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(47, 23)
        Me.Button11.TabIndex = 157
        Me.Button11.Text = "Cari"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'txtByStok_ID
        '
        Me.txtByStok_ID.Enabled = False
        Me.txtByStok_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtByStok_ID.Location = New System.Drawing.Point(216, 176)
        Me.txtByStok_ID.Name = "txtByStok_ID"
        Me.txtByStok_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtByStok_ID.TabIndex = 149
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(19, 176)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(142, 17)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "Biaya Penyesuaian Stok"
        '
        'txtPndStok_ID
        '
        Me.txtPndStok_ID.Enabled = False
        Me.txtPndStok_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPndStok_ID.Location = New System.Drawing.Point(216, 145)
        Me.txtPndStok_ID.Name = "txtPndStok_ID"
        Me.txtPndStok_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtPndStok_ID.TabIndex = 147
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(19, 145)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(181, 17)
        Me.Label12.TabIndex = 146
        Me.Label12.Text = "Pendapatan Penyesuaian Stok"
        '
        'txtByHPP_ID
        '
        Me.txtByHPP_ID.Enabled = False
        Me.txtByHPP_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtByHPP_ID.Location = New System.Drawing.Point(216, 114)
        Me.txtByHPP_ID.Name = "txtByHPP_ID"
        Me.txtByHPP_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtByHPP_ID.TabIndex = 145
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(19, 114)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(140, 17)
        Me.Label11.TabIndex = 144
        Me.Label11.Text = "Biaya Penyesuaian HPP"
        '
        'txtPndHPP_ID
        '
        Me.txtPndHPP_ID.Enabled = False
        Me.txtPndHPP_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPndHPP_ID.Location = New System.Drawing.Point(216, 83)
        Me.txtPndHPP_ID.Name = "txtPndHPP_ID"
        Me.txtPndHPP_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtPndHPP_ID.TabIndex = 143
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(19, 83)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(179, 17)
        Me.Label10.TabIndex = 142
        Me.Label10.Text = "Pendapatan Penyesuaian HPP"
        '
        'txtByRetur_ID
        '
        Me.txtByRetur_ID.Enabled = False
        Me.txtByRetur_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtByRetur_ID.Location = New System.Drawing.Point(216, 52)
        Me.txtByRetur_ID.Name = "txtByRetur_ID"
        Me.txtByRetur_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtByRetur_ID.TabIndex = 141
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(19, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(132, 17)
        Me.Label9.TabIndex = 140
        Me.Label9.Text = "Biaya Retur Penjualan"
        '
        'txtPndDisc_ID
        '
        Me.txtPndDisc_ID.Enabled = False
        Me.txtPndDisc_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPndDisc_ID.Location = New System.Drawing.Point(216, 21)
        Me.txtPndDisc_ID.Name = "txtPndDisc_ID"
        Me.txtPndDisc_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtPndDisc_ID.TabIndex = 139
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(19, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(195, 17)
        Me.Label8.TabIndex = 138
        Me.Label8.Text = "Pendapatan Discount Pembelian"
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'Button17
        '
        Me.Button17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button17.Location = New System.Drawing.Point(304, 208)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(47, 23)
        Me.Button17.TabIndex = 168
        Me.Button17.Text = "Cari"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(19, 210)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(143, 17)
        Me.Label19.TabIndex = 166
        Me.Label19.Text = "Biaya Penggunaan Stok"
        '
        'txtPenggunaan_ID
        '
        Me.txtPenggunaan_ID.Enabled = False
        Me.txtPenggunaan_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenggunaan_ID.Location = New System.Drawing.Point(216, 207)
        Me.txtPenggunaan_ID.Name = "txtPenggunaan_ID"
        Me.txtPenggunaan_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtPenggunaan_ID.TabIndex = 167
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button25)
        Me.GroupBox2.Controls.Add(Me.txtKomisi_ID)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Button17)
        Me.GroupBox2.Controls.Add(Me.txtByStok_ID)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.txtPenggunaan_ID)
        Me.GroupBox2.Controls.Add(Me.txtPndStok_ID)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtByHPP_ID)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Button18)
        Me.GroupBox2.Controls.Add(Me.txtPndHPP_ID)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtLabaDitahan_ID)
        Me.GroupBox2.Controls.Add(Me.Button12)
        Me.GroupBox2.Controls.Add(Me.txtByRetur_ID)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Button13)
        Me.GroupBox2.Controls.Add(Me.Button11)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Button16)
        Me.GroupBox2.Controls.Add(Me.Button14)
        Me.GroupBox2.Controls.Add(Me.txtPndDisc_ID)
        Me.GroupBox2.Controls.Add(Me.Button15)
        Me.GroupBox2.Location = New System.Drawing.Point(392, 22)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(361, 301)
        Me.GroupBox2.TabIndex = 169
        Me.GroupBox2.TabStop = False
        '
        'Button25
        '
        Me.Button25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button25.Location = New System.Drawing.Point(304, 271)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(47, 23)
        Me.Button25.TabIndex = 171
        Me.Button25.Text = "Cari"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'txtKomisi_ID
        '
        Me.txtKomisi_ID.Enabled = False
        Me.txtKomisi_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKomisi_ID.Location = New System.Drawing.Point(216, 269)
        Me.txtKomisi_ID.Name = "txtKomisi_ID"
        Me.txtKomisi_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtKomisi_ID.TabIndex = 170
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(19, 273)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(106, 17)
        Me.Label26.TabIndex = 169
        Me.Label26.Text = "Komisi Penjualan"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(18, 2)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(185, 17)
        Me.Label20.TabIndex = 186
        Me.Label20.Text = "Jalankan Penjurnalan Otomatis"
        '
        'SwitchAutoJurnal
        '
        Me.SwitchAutoJurnal.BackgroundStyle.Class = ""
        Me.SwitchAutoJurnal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchAutoJurnal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchAutoJurnal.Location = New System.Drawing.Point(209, 2)
        Me.SwitchAutoJurnal.Name = "SwitchAutoJurnal"
        Me.SwitchAutoJurnal.Size = New System.Drawing.Size(55, 17)
        Me.SwitchAutoJurnal.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.SwitchAutoJurnal.TabIndex = 185
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Button21)
        Me.GroupBox3.Controls.Add(Me.txtBGAdm)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Button20)
        Me.GroupBox3.Controls.Add(Me.Button19)
        Me.GroupBox3.Controls.Add(Me.txtBGOut)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.txtBGIn)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Location = New System.Drawing.Point(392, 329)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(361, 127)
        Me.GroupBox3.TabIndex = 187
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Pencatatan Bilyet Giro (BG)"
        '
        'Button21
        '
        Me.Button21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button21.Location = New System.Drawing.Point(300, 86)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(47, 23)
        Me.Button21.TabIndex = 142
        Me.Button21.Text = "Cari"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'txtBGAdm
        '
        Me.txtBGAdm.Enabled = False
        Me.txtBGAdm.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBGAdm.Location = New System.Drawing.Point(212, 85)
        Me.txtBGAdm.Name = "txtBGAdm"
        Me.txtBGAdm.Size = New System.Drawing.Size(82, 25)
        Me.txtBGAdm.TabIndex = 141
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(7, 86)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(113, 17)
        Me.Label23.TabIndex = 140
        Me.Label23.Text = "Biaya Administrasi"
        '
        'Button20
        '
        Me.Button20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button20.Location = New System.Drawing.Point(300, 55)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(47, 23)
        Me.Button20.TabIndex = 139
        Me.Button20.Text = "Cari"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button19.Location = New System.Drawing.Point(300, 24)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(47, 23)
        Me.Button19.TabIndex = 138
        Me.Button19.Text = "Cari"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'txtBGOut
        '
        Me.txtBGOut.Enabled = False
        Me.txtBGOut.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBGOut.Location = New System.Drawing.Point(212, 54)
        Me.txtBGOut.Name = "txtBGOut"
        Me.txtBGOut.Size = New System.Drawing.Size(82, 25)
        Me.txtBGOut.TabIndex = 137
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(7, 55)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(65, 17)
        Me.Label24.TabIndex = 136
        Me.Label24.Text = "BG Keluar"
        '
        'txtBGIn
        '
        Me.txtBGIn.Enabled = False
        Me.txtBGIn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBGIn.Location = New System.Drawing.Point(212, 23)
        Me.txtBGIn.Name = "txtBGIn"
        Me.txtBGIn.Size = New System.Drawing.Size(82, 25)
        Me.txtBGIn.TabIndex = 135
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(7, 24)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(66, 17)
        Me.Label25.TabIndex = 134
        Me.Label25.Text = "BG Masuk"
        '
        'chkPisahkanJasa
        '
        Me.chkPisahkanJasa.AutoSize = True
        Me.chkPisahkanJasa.Location = New System.Drawing.Point(9, 17)
        Me.chkPisahkanJasa.Name = "chkPisahkanJasa"
        Me.chkPisahkanJasa.Size = New System.Drawing.Size(145, 17)
        Me.chkPisahkanJasa.TabIndex = 188
        Me.chkPisahkanJasa.Text = "Pisahkan Penjualan Jasa"
        Me.chkPisahkanJasa.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.Button9)
        Me.GroupBox4.Controls.Add(Me.chkPisahkanJasa)
        Me.GroupBox4.Controls.Add(Me.Button3)
        Me.GroupBox4.Controls.Add(Me.txtHPPJasa_ID)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.txtPersediaanJasa_ID)
        Me.GroupBox4.Controls.Add(Me.Button7)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.txtJasa_ID)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 272)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(361, 153)
        Me.GroupBox4.TabIndex = 189
        Me.GroupBox4.TabStop = False
        '
        'Conected_Account
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonClose
        Me.ClientSize = New System.Drawing.Size(1129, 468)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.SwitchAutoJurnal)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupKoperasi)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.ButtonSave)
        Me.DoubleBuffered = True
        Me.Name = "Conected_Account"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Conected_Account"
        Me.GroupKoperasi.ResumeLayout(False)
        Me.GroupKoperasi.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents GroupKoperasi As System.Windows.Forms.GroupBox
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents txtSS As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents txtSW As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtSP As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents txtLabaDitahan_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtByStok_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPndStok_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtByHPP_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPndHPP_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtByRetur_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPndDisc_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtByDiscount_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtHPP_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPenjualan_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtHutang_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPiutang_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPersediaan_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtKas_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents txtJasa_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtPenggunaan_ID As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents SwitchAutoJurnal As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents txtHPPJasa_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents txtPersediaanJasa_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents txtBGAdm As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents txtBGOut As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtBGIn As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents txtKomisi_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents chkPisahkanJasa As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
End Class
