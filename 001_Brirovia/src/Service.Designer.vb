<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Service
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
        Me.txtKodeBarang = New System.Windows.Forms.TextBox()
        Me.lblNamaBrg = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNoFaktur = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtKeluhan = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtKeterangan = New System.Windows.Forms.TextBox()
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
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "No Service"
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
        Me.txtNama_C.Size = New System.Drawing.Size(300, 20)
        Me.txtNama_C.TabIndex = 6
        Me.txtNama_C.ReadOnly = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Barang"
        '
        'txtKodeBarang
        '
        Me.txtKodeBarang.Location = New System.Drawing.Point(110, 68)
        Me.txtKodeBarang.Name = "txtKodeBarang"
        Me.txtKodeBarang.Size = New System.Drawing.Size(100, 20)
        Me.txtKodeBarang.TabIndex = 8
        '
        'lblNamaBrg
        '
        Me.lblNamaBrg.Location = New System.Drawing.Point(250, 68)
        Me.lblNamaBrg.Name = "lblNamaBrg"
        Me.lblNamaBrg.Size = New System.Drawing.Size(300, 20)
        Me.lblNamaBrg.TabIndex = 9
        Me.lblNamaBrg.Text = "-"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 20)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "No Faktur"
        '
        'txtNoFaktur
        '
        Me.txtNoFaktur.Location = New System.Drawing.Point(110, 96)
        Me.txtNoFaktur.Name = "txtNoFaktur"
        Me.txtNoFaktur.Size = New System.Drawing.Size(150, 20)
        Me.txtNoFaktur.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 20)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Keluhan"
        '
        'txtKeluhan
        '
        Me.txtKeluhan.Location = New System.Drawing.Point(110, 124)
        Me.txtKeluhan.Name = "txtKeluhan"
        Me.txtKeluhan.Size = New System.Drawing.Size(440, 20)
        Me.txtKeluhan.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 152)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 20)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Status"
        '
        'cboStatus
        '
        Me.cboStatus.Location = New System.Drawing.Point(110, 152)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(150, 21)
        Me.cboStatus.TabIndex = 15
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(270, 152)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 20)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Keterangan"
        '
        'txtKeterangan
        '
        Me.txtKeterangan.Location = New System.Drawing.Point(350, 152)
        Me.txtKeterangan.Name = "txtKeterangan"
        Me.txtKeterangan.Size = New System.Drawing.Size(200, 20)
        Me.txtKeterangan.TabIndex = 17
        '
        'btnSimpan
        '
        Me.btnSimpan.Location = New System.Drawing.Point(560, 10)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(128, 30)
        Me.btnSimpan.TabIndex = 18
        Me.btnSimpan.Text = "Simpan"
        '
        'btnBaru
        '
        Me.btnBaru.Location = New System.Drawing.Point(560, 46)
        Me.btnBaru.Name = "btnBaru"
        Me.btnBaru.Size = New System.Drawing.Size(128, 30)
        Me.btnBaru.TabIndex = 19
        Me.btnBaru.Text = "Baru"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(560, 82)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(128, 30)
        Me.btnClose.TabIndex = 20
        Me.btnClose.Text = "Tutup"
        '
        'DGX
        '
        Me.DGX.Location = New System.Drawing.Point(12, 184)
        Me.DGX.Name = "DGX"
        Me.DGX.Size = New System.Drawing.Size(676, 284)
        Me.DGX.TabIndex = 21
        Me.DGX.AllowUserToAddRows = False
        Me.DGX.ReadOnly = True
        Me.DGX.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGX.Anchor = CType(15, System.Windows.Forms.AnchorStyles)
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'Service
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 480)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtNoTrx)
        Me.Controls.Add(Me.dtTanggal)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtKode_C)
        Me.Controls.Add(Me.btnCariCustomer)
        Me.Controls.Add(Me.txtNama_C)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtKodeBarang)
        Me.Controls.Add(Me.lblNamaBrg)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtNoFaktur)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtKeluhan)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboStatus)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtKeterangan)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.btnBaru)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.DGX)
        Me.KeyPreview = True
        Me.Name = "Service"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Service Garansi"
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
    Friend WithEvents txtKodeBarang As System.Windows.Forms.TextBox
    Friend WithEvents lblNamaBrg As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNoFaktur As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtKeluhan As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtKeterangan As System.Windows.Forms.TextBox
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents btnBaru As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents DGX As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
End Class
