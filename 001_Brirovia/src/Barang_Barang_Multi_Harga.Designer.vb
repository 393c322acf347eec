<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Barang_Barang_Multi_Harga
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
        Me.txtNama = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSatuanStandard = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtHarga_S = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtQty_Min = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtSatuan = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtHarga = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtHarga_Gab = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtBarcode = New System.Windows.Forms.TextBox()
        Me.btnSimpan = New System.Windows.Forms.Button()
        Me.btnHapus = New System.Windows.Forms.Button()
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
        Me.Label1.Size = New System.Drawing.Size(50, 23)
        Me.Label1.Text = "Nama"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNama
        '
        Me.txtNama.Location = New System.Drawing.Point(68, 12)
        Me.txtNama.Name = "txtNama"
        Me.txtNama.Size = New System.Drawing.Size(300, 23)
        Me.txtNama.ReadOnly = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(374, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 23)
        Me.Label2.Text = "Satuan"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSatuanStandard
        '
        Me.txtSatuanStandard.Location = New System.Drawing.Point(430, 12)
        Me.txtSatuanStandard.Name = "txtSatuanStandard"
        Me.txtSatuanStandard.Size = New System.Drawing.Size(70, 23)
        Me.txtSatuanStandard.ReadOnly = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(506, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 23)
        Me.Label3.Text = "Harga"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHarga_S
        '
        Me.txtHarga_S.Location = New System.Drawing.Point(557, 12)
        Me.txtHarga_S.Name = "txtHarga_S"
        Me.txtHarga_S.Size = New System.Drawing.Size(110, 23)
        Me.txtHarga_S.ReadOnly = True
        Me.txtHarga_S.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 23)
        Me.Label4.Text = "Qty Min"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtQty_Min
        '
        Me.txtQty_Min.Location = New System.Drawing.Point(75, 42)
        Me.txtQty_Min.Name = "txtQty_Min"
        Me.txtQty_Min.Size = New System.Drawing.Size(70, 23)
        Me.txtQty_Min.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(151, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 23)
        Me.Label5.Text = "Satuan"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSatuan
        '
        Me.txtSatuan.Location = New System.Drawing.Point(207, 42)
        Me.txtSatuan.Name = "txtSatuan"
        Me.txtSatuan.Size = New System.Drawing.Size(80, 23)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(293, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 23)
        Me.Label6.Text = "Harga"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHarga
        '
        Me.txtHarga.Location = New System.Drawing.Point(344, 42)
        Me.txtHarga.Name = "txtHarga"
        Me.txtHarga.Size = New System.Drawing.Size(100, 23)
        Me.txtHarga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(450, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 23)
        Me.Label7.Text = "Harga Gab"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHarga_Gab
        '
        Me.txtHarga_Gab.Location = New System.Drawing.Point(527, 42)
        Me.txtHarga_Gab.Name = "txtHarga_Gab"
        Me.txtHarga_Gab.Size = New System.Drawing.Size(110, 23)
        Me.txtHarga_Gab.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(12, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 23)
        Me.Label8.Text = "Barcode"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBarcode
        '
        Me.txtBarcode.Location = New System.Drawing.Point(75, 72)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(160, 23)
        '
        'btnSimpan
        '
        Me.btnSimpan.Location = New System.Drawing.Point(241, 72)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(80, 23)
        Me.btnSimpan.Text = "Simpan"
        '
        'btnHapus
        '
        Me.btnHapus.Location = New System.Drawing.Point(327, 72)
        Me.btnHapus.Name = "btnHapus"
        Me.btnHapus.Size = New System.Drawing.Size(80, 23)
        Me.btnHapus.Text = "Hapus"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(413, 72)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 23)
        Me.btnClose.Text = "Tutup"
        '
        'DGX
        '
        Me.DGX.Location = New System.Drawing.Point(12, 102)
        Me.DGX.Name = "DGX"
        Me.DGX.Size = New System.Drawing.Size(796, 346)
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
        'Barang_Barang_Multi_Harga
        '
        Me.ClientSize = New System.Drawing.Size(820, 460)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtNama)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSatuanStandard)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtHarga_S)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtQty_Min)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtSatuan)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtHarga)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtHarga_Gab)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtBarcode)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.btnHapus)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.DGX)
        Me.Name = "Barang_Barang_Multi_Harga"
        Me.Text = "Multi Harga / Satuan Grosir"
        CType(Me.DGX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNama As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSatuanStandard As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtHarga_S As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtQty_Min As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSatuan As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtHarga As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtHarga_Gab As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtBarcode As System.Windows.Forms.TextBox
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents btnHapus As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents DGX As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
End Class
