<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Promo_X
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Promo_X))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGX_Head = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtQty = New System.Windows.Forms.TextBox()
        Me.btnSubmitHead = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtKP = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnCariHead = New System.Windows.Forms.Button()
        Me.txtNama = New System.Windows.Forms.TextBox()
        Me.txtKodeBrg = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtKode_Head = New System.Windows.Forms.TextBox()
        Me.txtQty2 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtHarga = New System.Windows.Forms.TextBox()
        Me.lblHarga = New System.Windows.Forms.Label()
        Me.btnSubmitFree = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtKP2 = New System.Windows.Forms.TextBox()
        Me.btnCariFree = New System.Windows.Forms.Button()
        Me.txtNama2 = New System.Windows.Forms.TextBox()
        Me.txtKodeBrg2 = New System.Windows.Forms.TextBox()
        Me.DGX_Free = New DevComponents.DotNetBar.Controls.DataGridViewX()
        CType(Me.DGX_Head, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGX_Free, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGX_Head
        '
        Me.DGX_Head.AllowUserToAddRows = False
        Me.DGX_Head.AllowUserToDeleteRows = False
        Me.DGX_Head.AllowUserToOrderColumns = True
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.DGX_Head.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGX_Head.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGX_Head.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGX_Head.BackgroundColor = System.Drawing.Color.White
        Me.DGX_Head.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGX_Head.DefaultCellStyle = DataGridViewCellStyle6
        Me.DGX_Head.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGX_Head.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DGX_Head.Location = New System.Drawing.Point(6, 112)
        Me.DGX_Head.Name = "DGX_Head"
        Me.DGX_Head.RowTemplate.Height = 27
        Me.DGX_Head.Size = New System.Drawing.Size(840, 154)
        Me.DGX_Head.TabIndex = 166
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtQty)
        Me.GroupBox1.Controls.Add(Me.btnSubmitHead)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtKP)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.btnCariHead)
        Me.GroupBox1.Controls.Add(Me.txtNama)
        Me.GroupBox1.Controls.Add(Me.txtKodeBrg)
        Me.GroupBox1.Controls.Add(Me.DGX_Head)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(857, 272)
        Me.GroupBox1.TabIndex = 167
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Pembelian"
        '
        'txtQty
        '
        Me.txtQty.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQty.Location = New System.Drawing.Point(98, 81)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(108, 25)
        Me.txtQty.TabIndex = 194
        '
        'btnSubmitHead
        '
        Me.btnSubmitHead.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSubmitHead.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSubmitHead.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSubmitHead.Image = CType(resources.GetObject("btnSubmitHead.Image"), System.Drawing.Image)
        Me.btnSubmitHead.Location = New System.Drawing.Point(212, 81)
        Me.btnSubmitHead.Name = "btnSubmitHead"
        Me.btnSubmitHead.Size = New System.Drawing.Size(77, 25)
        Me.btnSubmitHead.TabIndex = 193
        Me.btnSubmitHead.Text = "Submit"
        Me.btnSubmitHead.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSubmitHead.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 17)
        Me.Label1.TabIndex = 192
        Me.Label1.Text = "Kode Promo"
        '
        'txtKP
        '
        Me.txtKP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKP.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKP.Location = New System.Drawing.Point(98, 19)
        Me.txtKP.Name = "txtKP"
        Me.txtKP.Size = New System.Drawing.Size(108, 25)
        Me.txtKP.TabIndex = 191
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 17)
        Me.Label6.TabIndex = 190
        Me.Label6.Text = "Qty Beli"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 17)
        Me.Label3.TabIndex = 188
        Me.Label3.Text = "Kode Brg"
        '
        'btnCariHead
        '
        Me.btnCariHead.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCariHead.Image = CType(resources.GetObject("btnCariHead.Image"), System.Drawing.Image)
        Me.btnCariHead.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCariHead.Location = New System.Drawing.Point(212, 49)
        Me.btnCariHead.Name = "btnCariHead"
        Me.btnCariHead.Size = New System.Drawing.Size(77, 26)
        Me.btnCariHead.TabIndex = 187
        Me.btnCariHead.Text = "F5 : Cari"
        Me.btnCariHead.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCariHead.UseVisualStyleBackColor = True
        '
        'txtNama
        '
        Me.txtNama.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNama.Location = New System.Drawing.Point(295, 50)
        Me.txtNama.Name = "txtNama"
        Me.txtNama.Size = New System.Drawing.Size(551, 25)
        Me.txtNama.TabIndex = 185
        '
        'txtKodeBrg
        '
        Me.txtKodeBrg.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKodeBrg.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKodeBrg.Location = New System.Drawing.Point(98, 50)
        Me.txtKodeBrg.Name = "txtKodeBrg"
        Me.txtKodeBrg.Size = New System.Drawing.Size(108, 25)
        Me.txtKodeBrg.TabIndex = 184
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtKode_Head)
        Me.GroupBox2.Controls.Add(Me.txtQty2)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtHarga)
        Me.GroupBox2.Controls.Add(Me.lblHarga)
        Me.GroupBox2.Controls.Add(Me.btnSubmitFree)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtKP2)
        Me.GroupBox2.Controls.Add(Me.btnCariFree)
        Me.GroupBox2.Controls.Add(Me.txtNama2)
        Me.GroupBox2.Controls.Add(Me.txtKodeBrg2)
        Me.GroupBox2.Controls.Add(Me.DGX_Free)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(3, 281)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(857, 223)
        Me.GroupBox2.TabIndex = 168
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Gratis"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(209, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 17)
        Me.Label5.TabIndex = 200
        Me.Label5.Text = "Nama Barang Free"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 17)
        Me.Label4.TabIndex = 199
        Me.Label4.Text = "Kode Barang"
        '
        'txtKode_Head
        '
        Me.txtKode_Head.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKode_Head.Enabled = False
        Me.txtKode_Head.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKode_Head.Location = New System.Drawing.Point(738, 14)
        Me.txtKode_Head.Name = "txtKode_Head"
        Me.txtKode_Head.Size = New System.Drawing.Size(108, 25)
        Me.txtKode_Head.TabIndex = 198
        '
        'txtQty2
        '
        Me.txtQty2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQty2.Location = New System.Drawing.Point(630, 73)
        Me.txtQty2.Name = "txtQty2"
        Me.txtQty2.Size = New System.Drawing.Size(63, 25)
        Me.txtQty2.TabIndex = 197
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(627, 53)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 17)
        Me.Label9.TabIndex = 196
        Me.Label9.Text = "Qty Gratis"
        '
        'txtHarga
        '
        Me.txtHarga.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHarga.Location = New System.Drawing.Point(699, 73)
        Me.txtHarga.Name = "txtHarga"
        Me.txtHarga.Size = New System.Drawing.Size(73, 25)
        Me.txtHarga.TabIndex = 195
        Me.txtHarga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblHarga
        '
        Me.lblHarga.AutoSize = True
        Me.lblHarga.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHarga.Location = New System.Drawing.Point(696, 53)
        Me.lblHarga.Name = "lblHarga"
        Me.lblHarga.Size = New System.Drawing.Size(44, 17)
        Me.lblHarga.TabIndex = 194
        Me.lblHarga.Text = "Harga"
        '
        'btnSubmitFree
        '
        Me.btnSubmitFree.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSubmitFree.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSubmitFree.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSubmitFree.Image = CType(resources.GetObject("btnSubmitFree.Image"), System.Drawing.Image)
        Me.btnSubmitFree.Location = New System.Drawing.Point(774, 72)
        Me.btnSubmitFree.Name = "btnSubmitFree"
        Me.btnSubmitFree.Size = New System.Drawing.Size(72, 25)
        Me.btnSubmitFree.TabIndex = 193
        Me.btnSubmitFree.Text = "Submit"
        Me.btnSubmitFree.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSubmitFree.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(32, 297)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 17)
        Me.Label2.TabIndex = 192
        Me.Label2.Text = "Kode Promo"
        Me.Label2.Visible = False
        '
        'txtKP2
        '
        Me.txtKP2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKP2.Enabled = False
        Me.txtKP2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKP2.Location = New System.Drawing.Point(630, 14)
        Me.txtKP2.Name = "txtKP2"
        Me.txtKP2.Size = New System.Drawing.Size(102, 25)
        Me.txtKP2.TabIndex = 191
        '
        'btnCariFree
        '
        Me.btnCariFree.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCariFree.Image = CType(resources.GetObject("btnCariFree.Image"), System.Drawing.Image)
        Me.btnCariFree.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCariFree.Location = New System.Drawing.Point(129, 73)
        Me.btnCariFree.Name = "btnCariFree"
        Me.btnCariFree.Size = New System.Drawing.Size(77, 26)
        Me.btnCariFree.TabIndex = 187
        Me.btnCariFree.Text = "F5 : Cari"
        Me.btnCariFree.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCariFree.UseVisualStyleBackColor = True
        '
        'txtNama2
        '
        Me.txtNama2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNama2.Location = New System.Drawing.Point(212, 73)
        Me.txtNama2.Name = "txtNama2"
        Me.txtNama2.Size = New System.Drawing.Size(412, 25)
        Me.txtNama2.TabIndex = 185
        '
        'txtKodeBrg2
        '
        Me.txtKodeBrg2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKodeBrg2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKodeBrg2.Location = New System.Drawing.Point(6, 73)
        Me.txtKodeBrg2.Name = "txtKodeBrg2"
        Me.txtKodeBrg2.Size = New System.Drawing.Size(117, 25)
        Me.txtKodeBrg2.TabIndex = 184
        '
        'DGX_Free
        '
        Me.DGX_Free.AllowUserToAddRows = False
        Me.DGX_Free.AllowUserToDeleteRows = False
        Me.DGX_Free.AllowUserToOrderColumns = True
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.DGX_Free.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DGX_Free.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGX_Free.BackgroundColor = System.Drawing.Color.White
        Me.DGX_Free.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGX_Free.DefaultCellStyle = DataGridViewCellStyle12
        Me.DGX_Free.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGX_Free.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.DGX_Free.Location = New System.Drawing.Point(6, 104)
        Me.DGX_Free.Name = "DGX_Free"
        Me.DGX_Free.RowTemplate.Height = 27
        Me.DGX_Free.Size = New System.Drawing.Size(840, 109)
        Me.DGX_Free.TabIndex = 166
        '
        'Promo_X
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(861, 516)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.Name = "Promo_X"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Special Price For Customer"
        CType(Me.DGX_Head, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DGX_Free, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGX_Head As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCariHead As System.Windows.Forms.Button
    Friend WithEvents txtNama As System.Windows.Forms.TextBox
    Friend WithEvents txtKodeBrg As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtKP As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSubmitHead As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSubmitFree As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtKP2 As System.Windows.Forms.TextBox
    Friend WithEvents btnCariFree As System.Windows.Forms.Button
    Friend WithEvents txtNama2 As System.Windows.Forms.TextBox
    Friend WithEvents txtKodeBrg2 As System.Windows.Forms.TextBox
    Friend WithEvents DGX_Free As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents txtHarga As System.Windows.Forms.TextBox
    Friend WithEvents lblHarga As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents txtQty2 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtKode_Head As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
