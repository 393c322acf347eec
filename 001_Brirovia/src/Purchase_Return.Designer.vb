<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Purchase_Return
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtTanggal = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboLocation = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtKode_S = New System.Windows.Forms.TextBox()
        Me.btnCariSupplier = New System.Windows.Forms.Button()
        Me.txtNama_S = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNoFakBeli = New System.Windows.Forms.TextBox()
        Me.btnCariFaktur = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtKodeBrg = New System.Windows.Forms.TextBox()
        Me.btnCariBarang = New System.Windows.Forms.Button()
        Me.txtNamaBrg = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtQty = New System.Windows.Forms.TextBox()
        Me.txtSatuan = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtHPP = New System.Windows.Forms.TextBox()
        Me.btnTambah = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtKeterangan = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.btnSimpan = New System.Windows.Forms.Button()
        Me.btnBaru = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.DGX = New DevComponents.DotNetBar.Controls.DataGridViewX()
        CType(Me.DGX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 23)
        Me.Label1.Text = "No Retur"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNoTrx
        '
        Me.txtNoTrx.Location = New System.Drawing.Point(88, 12)
        Me.txtNoTrx.Name = "txtNoTrx"
        Me.txtNoTrx.Size = New System.Drawing.Size(130, 23)
        Me.txtNoTrx.ReadOnly = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(224, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 23)
        Me.Label2.Text = "Tanggal"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtTanggal
        '
        Me.dtTanggal.Location = New System.Drawing.Point(287, 12)
        Me.dtTanggal.Name = "dtTanggal"
        Me.dtTanggal.Size = New System.Drawing.Size(110, 23)
        Me.dtTanggal.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(403, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 23)
        Me.Label3.Text = "Lokasi"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboLocation
        '
        Me.cboLocation.Location = New System.Drawing.Point(459, 12)
        Me.cboLocation.Name = "cboLocation"
        Me.cboLocation.Size = New System.Drawing.Size(130, 23)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 23)
        Me.Label4.Text = "Supplier"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKode_S
        '
        Me.txtKode_S.Location = New System.Drawing.Point(88, 42)
        Me.txtKode_S.Name = "txtKode_S"
        Me.txtKode_S.Size = New System.Drawing.Size(100, 23)
        '
        'btnCariSupplier
        '
        Me.btnCariSupplier.Location = New System.Drawing.Point(194, 42)
        Me.btnCariSupplier.Name = "btnCariSupplier"
        Me.btnCariSupplier.Size = New System.Drawing.Size(40, 23)
        Me.btnCariSupplier.Text = "..."
        '
        'txtNama_S
        '
        Me.txtNama_S.Location = New System.Drawing.Point(240, 42)
        Me.txtNama_S.Name = "txtNama_S"
        Me.txtNama_S.Size = New System.Drawing.Size(280, 23)
        Me.txtNama_S.ReadOnly = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 23)
        Me.Label5.Text = "No Faktur"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNoFakBeli
        '
        Me.txtNoFakBeli.Location = New System.Drawing.Point(89, 72)
        Me.txtNoFakBeli.Name = "txtNoFakBeli"
        Me.txtNoFakBeli.Size = New System.Drawing.Size(130, 23)
        Me.txtNoFakBeli.ReadOnly = True
        '
        'btnCariFaktur
        '
        Me.btnCariFaktur.Location = New System.Drawing.Point(225, 72)
        Me.btnCariFaktur.Name = "btnCariFaktur"
        Me.btnCariFaktur.Size = New System.Drawing.Size(100, 23)
        Me.btnCariFaktur.Text = "Cari Faktur"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 105)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 23)
        Me.Label6.Text = "Kode Barang"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKodeBrg
        '
        Me.txtKodeBrg.Location = New System.Drawing.Point(103, 102)
        Me.txtKodeBrg.Name = "txtKodeBrg"
        Me.txtKodeBrg.Size = New System.Drawing.Size(110, 23)
        '
        'btnCariBarang
        '
        Me.btnCariBarang.Location = New System.Drawing.Point(219, 102)
        Me.btnCariBarang.Name = "btnCariBarang"
        Me.btnCariBarang.Size = New System.Drawing.Size(40, 23)
        Me.btnCariBarang.Text = "..."
        '
        'txtNamaBrg
        '
        Me.txtNamaBrg.Location = New System.Drawing.Point(265, 102)
        Me.txtNamaBrg.Name = "txtNamaBrg"
        Me.txtNamaBrg.Size = New System.Drawing.Size(220, 23)
        Me.txtNamaBrg.ReadOnly = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(491, 105)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(30, 23)
        Me.Label7.Text = "Qty"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(527, 102)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(60, 23)
        Me.txtQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSatuan
        '
        Me.txtSatuan.Location = New System.Drawing.Point(593, 102)
        Me.txtSatuan.Name = "txtSatuan"
        Me.txtSatuan.Size = New System.Drawing.Size(60, 23)
        Me.txtSatuan.ReadOnly = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(659, 105)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 23)
        Me.Label8.Text = "HPP"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHPP
        '
        Me.txtHPP.Location = New System.Drawing.Point(700, 102)
        Me.txtHPP.Name = "txtHPP"
        Me.txtHPP.Size = New System.Drawing.Size(100, 23)
        Me.txtHPP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnTambah
        '
        Me.btnTambah.Location = New System.Drawing.Point(12, 132)
        Me.btnTambah.Name = "btnTambah"
        Me.btnTambah.Size = New System.Drawing.Size(80, 23)
        Me.btnTambah.Text = "Tambah"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(98, 135)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 23)
        Me.Label9.Text = "Keterangan"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKeterangan
        '
        Me.txtKeterangan.Location = New System.Drawing.Point(182, 132)
        Me.txtKeterangan.Name = "txtKeterangan"
        Me.txtKeterangan.Size = New System.Drawing.Size(300, 23)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(488, 135)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 23)
        Me.Label10.Text = "Total"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotal
        '
        Me.txtTotal.Location = New System.Drawing.Point(537, 132)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(130, 23)
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSimpan
        '
        Me.btnSimpan.Location = New System.Drawing.Point(12, 162)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(80, 23)
        Me.btnSimpan.Text = "Simpan"
        '
        'btnBaru
        '
        Me.btnBaru.Location = New System.Drawing.Point(98, 162)
        Me.btnBaru.Name = "btnBaru"
        Me.btnBaru.Size = New System.Drawing.Size(80, 23)
        Me.btnBaru.Text = "Baru"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(184, 162)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 23)
        Me.btnClose.Text = "Tutup"
        '
        'DGX
        '
        Me.DGX.Location = New System.Drawing.Point(12, 192)
        Me.DGX.Name = "DGX"
        Me.DGX.Size = New System.Drawing.Size(796, 276)
        Me.DGX.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGX.AllowUserToAddRows = False
        Me.DGX.AllowUserToDeleteRows = False
        Me.DGX.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGX.ReadOnly = True
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'Purchase_Return
        '
        Me.ClientSize = New System.Drawing.Size(820, 480)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtNoTrx)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtTanggal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboLocation)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtKode_S)
        Me.Controls.Add(Me.btnCariSupplier)
        Me.Controls.Add(Me.txtNama_S)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtNoFakBeli)
        Me.Controls.Add(Me.btnCariFaktur)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtKodeBrg)
        Me.Controls.Add(Me.btnCariBarang)
        Me.Controls.Add(Me.txtNamaBrg)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.txtSatuan)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtHPP)
        Me.Controls.Add(Me.btnTambah)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtKeterangan)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.btnBaru)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.DGX)
        Me.Name = "Purchase_Return"
        Me.Text = "Retur Pembelian"
        CType(Me.DGX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNoTrx As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtTanggal As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboLocation As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtKode_S As System.Windows.Forms.TextBox
    Friend WithEvents btnCariSupplier As System.Windows.Forms.Button
    Friend WithEvents txtNama_S As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNoFakBeli As System.Windows.Forms.TextBox
    Friend WithEvents btnCariFaktur As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtKodeBrg As System.Windows.Forms.TextBox
    Friend WithEvents btnCariBarang As System.Windows.Forms.Button
    Friend WithEvents txtNamaBrg As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents txtSatuan As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtHPP As System.Windows.Forms.TextBox
    Friend WithEvents btnTambah As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtKeterangan As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents btnBaru As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents DGX As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
End Class
