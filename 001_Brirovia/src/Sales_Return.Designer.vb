<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sales_Return
    Inherits DevComponents.DotNetBar.Office2007Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNoTrx = New System.Windows.Forms.TextBox()
        Me.dtTanggal = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtKode_C = New System.Windows.Forms.TextBox()
        Me.btnCariCustomer = New System.Windows.Forms.Button()
        Me.txtNama_C = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNoFakJual = New System.Windows.Forms.TextBox()
        Me.btnCariFaktur = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSalesman = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtKodeBarang = New System.Windows.Forms.TextBox()
        Me.btnCariBarang = New System.Windows.Forms.Button()
        Me.lblNamaBrg = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtQty = New System.Windows.Forms.TextBox()
        Me.txtHarga = New System.Windows.Forms.TextBox()
        Me.btnTambah = New System.Windows.Forms.Button()
        Me.DGX = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboMetode = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtNominal = New System.Windows.Forms.TextBox()
        Me.btnSimpan = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.DGX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "No Retur"
        '
        'txtNoTrx
        '
        Me.txtNoTrx.Location = New System.Drawing.Point(110, 12)
        Me.txtNoTrx.Name = "txtNoTrx"
        Me.txtNoTrx.Size = New System.Drawing.Size(150, 20)
        Me.txtNoTrx.TabIndex = 1
        Me.txtNoTrx.ReadOnly = True
        '
        'dtTanggal
        '
        Me.dtTanggal.Location = New System.Drawing.Point(270, 12)
        Me.dtTanggal.Name = "dtTanggal"
        Me.dtTanggal.Size = New System.Drawing.Size(120, 20)
        Me.dtTanggal.TabIndex = 2
        Me.dtTanggal.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Customer"
        '
        'txtKode_C
        '
        Me.txtKode_C.Location = New System.Drawing.Point(110, 40)
        Me.txtKode_C.Name = "txtKode_C"
        Me.txtKode_C.Size = New System.Drawing.Size(100, 20)
        Me.txtKode_C.TabIndex = 4
        '
        'btnCariCustomer
        '
        Me.btnCariCustomer.Location = New System.Drawing.Point(214, 38)
        Me.btnCariCustomer.Name = "btnCariCustomer"
        Me.btnCariCustomer.Size = New System.Drawing.Size(30, 23)
        Me.btnCariCustomer.TabIndex = 5
        Me.btnCariCustomer.Text = "..."
        '
        'txtNama_C
        '
        Me.txtNama_C.Location = New System.Drawing.Point(250, 40)
        Me.txtNama_C.Name = "txtNama_C"
        Me.txtNama_C.Size = New System.Drawing.Size(250, 20)
        Me.txtNama_C.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "No Faktur"
        '
        'txtNoFakJual
        '
        Me.txtNoFakJual.Location = New System.Drawing.Point(110, 68)
        Me.txtNoFakJual.Name = "txtNoFakJual"
        Me.txtNoFakJual.Size = New System.Drawing.Size(150, 20)
        Me.txtNoFakJual.TabIndex = 8
        '
        'btnCariFaktur
        '
        Me.btnCariFaktur.Location = New System.Drawing.Point(264, 66)
        Me.btnCariFaktur.Name = "btnCariFaktur"
        Me.btnCariFaktur.Size = New System.Drawing.Size(30, 23)
        Me.btnCariFaktur.TabIndex = 9
        Me.btnCariFaktur.Text = "..."
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(300, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 20)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Salesman"
        '
        'txtSalesman
        '
        Me.txtSalesman.Location = New System.Drawing.Point(370, 68)
        Me.txtSalesman.Name = "txtSalesman"
        Me.txtSalesman.Size = New System.Drawing.Size(130, 20)
        Me.txtSalesman.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 20)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Barang"
        '
        'txtKodeBarang
        '
        Me.txtKodeBarang.Location = New System.Drawing.Point(110, 96)
        Me.txtKodeBarang.Name = "txtKodeBarang"
        Me.txtKodeBarang.Size = New System.Drawing.Size(100, 20)
        Me.txtKodeBarang.TabIndex = 13
        '
        'btnCariBarang
        '
        Me.btnCariBarang.Location = New System.Drawing.Point(214, 94)
        Me.btnCariBarang.Name = "btnCariBarang"
        Me.btnCariBarang.Size = New System.Drawing.Size(30, 23)
        Me.btnCariBarang.TabIndex = 14
        Me.btnCariBarang.Text = "..."
        '
        'lblNamaBrg
        '
        Me.lblNamaBrg.Location = New System.Drawing.Point(250, 96)
        Me.lblNamaBrg.Name = "lblNamaBrg"
        Me.lblNamaBrg.Size = New System.Drawing.Size(250, 20)
        Me.lblNamaBrg.TabIndex = 15
        Me.lblNamaBrg.Text = "-"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 124)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 20)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Qty / Harga"
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(110, 124)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(60, 20)
        Me.txtQty.TabIndex = 17
        Me.txtQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHarga
        '
        Me.txtHarga.Location = New System.Drawing.Point(176, 124)
        Me.txtHarga.Name = "txtHarga"
        Me.txtHarga.Size = New System.Drawing.Size(100, 20)
        Me.txtHarga.TabIndex = 18
        Me.txtHarga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnTambah
        '
        Me.btnTambah.Location = New System.Drawing.Point(284, 122)
        Me.btnTambah.Name = "btnTambah"
        Me.btnTambah.Size = New System.Drawing.Size(80, 24)
        Me.btnTambah.TabIndex = 19
        Me.btnTambah.Text = "Tambah"
        '
        'DGX
        '
        Me.DGX.Location = New System.Drawing.Point(12, 152)
        Me.DGX.Name = "DGX"
        Me.DGX.Size = New System.Drawing.Size(616, 230)
        Me.DGX.TabIndex = 20
        Me.DGX.AllowUserToAddRows = False
        Me.DGX.ReadOnly = True
        Me.DGX.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGX.Anchor = CType(15, System.Windows.Forms.AnchorStyles)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 392)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 20)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Metode"
        '
        'cboMetode
        '
        Me.cboMetode.Location = New System.Drawing.Point(110, 392)
        Me.cboMetode.Name = "cboMetode"
        Me.cboMetode.Size = New System.Drawing.Size(150, 21)
        Me.cboMetode.TabIndex = 22
        Me.cboMetode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(300, 392)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 20)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Total"
        '
        'txtNominal
        '
        Me.txtNominal.Location = New System.Drawing.Point(400, 392)
        Me.txtNominal.Name = "txtNominal"
        Me.txtNominal.Size = New System.Drawing.Size(228, 20)
        Me.txtNominal.TabIndex = 24
        Me.txtNominal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSimpan
        '
        Me.btnSimpan.Location = New System.Drawing.Point(442, 428)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(90, 30)
        Me.btnSimpan.TabIndex = 25
        Me.btnSimpan.Text = "Simpan"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(538, 428)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 30)
        Me.btnClose.TabIndex = 26
        Me.btnClose.Text = "Tutup"
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'Sales_Return
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 470)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtNoTrx)
        Me.Controls.Add(Me.dtTanggal)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtKode_C)
        Me.Controls.Add(Me.btnCariCustomer)
        Me.Controls.Add(Me.txtNama_C)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNoFakJual)
        Me.Controls.Add(Me.btnCariFaktur)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtSalesman)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtKodeBarang)
        Me.Controls.Add(Me.btnCariBarang)
        Me.Controls.Add(Me.lblNamaBrg)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.txtHarga)
        Me.Controls.Add(Me.btnTambah)
        Me.Controls.Add(Me.DGX)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cboMetode)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtNominal)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.btnClose)
        Me.KeyPreview = True
        Me.Name = "Sales_Return"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Retur Penjualan"
        CType(Me.DGX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNoTrx As System.Windows.Forms.TextBox
    Friend WithEvents dtTanggal As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtKode_C As System.Windows.Forms.TextBox
    Friend WithEvents btnCariCustomer As System.Windows.Forms.Button
    Friend WithEvents txtNama_C As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNoFakJual As System.Windows.Forms.TextBox
    Friend WithEvents btnCariFaktur As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSalesman As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtKodeBarang As System.Windows.Forms.TextBox
    Friend WithEvents btnCariBarang As System.Windows.Forms.Button
    Friend WithEvents lblNamaBrg As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents txtHarga As System.Windows.Forms.TextBox
    Friend WithEvents btnTambah As System.Windows.Forms.Button
    Friend WithEvents DGX As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboMetode As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtNominal As System.Windows.Forms.TextBox
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
End Class
