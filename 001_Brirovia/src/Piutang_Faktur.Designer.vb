<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Piutang_Faktur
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
        Me.dtTanggal = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtKode_C = New System.Windows.Forms.TextBox()
        Me.btnCariCustomer = New System.Windows.Forms.Button()
        Me.txtNama_C = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNoFakJual = New System.Windows.Forms.TextBox()
        Me.btnCari = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSalesman = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNominal = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtKeterangan = New System.Windows.Forms.TextBox()
        Me.btnSimpan = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Tanggal"
        '
        'dtTanggal
        '
        Me.dtTanggal.Location = New System.Drawing.Point(110, 12)
        Me.dtTanggal.Name = "dtTanggal"
        Me.dtTanggal.Size = New System.Drawing.Size(130, 20)
        Me.dtTanggal.TabIndex = 1
        Me.dtTanggal.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Customer"
        '
        'txtKode_C
        '
        Me.txtKode_C.Location = New System.Drawing.Point(110, 40)
        Me.txtKode_C.Name = "txtKode_C"
        Me.txtKode_C.Size = New System.Drawing.Size(100, 20)
        Me.txtKode_C.TabIndex = 3
        '
        'btnCariCustomer
        '
        Me.btnCariCustomer.Location = New System.Drawing.Point(214, 38)
        Me.btnCariCustomer.Name = "btnCariCustomer"
        Me.btnCariCustomer.Size = New System.Drawing.Size(30, 23)
        Me.btnCariCustomer.TabIndex = 4
        Me.btnCariCustomer.Text = "..."
        '
        'txtNama_C
        '
        Me.txtNama_C.Location = New System.Drawing.Point(250, 40)
        Me.txtNama_C.Name = "txtNama_C"
        Me.txtNama_C.Size = New System.Drawing.Size(258, 20)
        Me.txtNama_C.TabIndex = 5
        Me.txtNama_C.ReadOnly = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "No Faktur"
        '
        'txtNoFakJual
        '
        Me.txtNoFakJual.Location = New System.Drawing.Point(110, 68)
        Me.txtNoFakJual.Name = "txtNoFakJual"
        Me.txtNoFakJual.Size = New System.Drawing.Size(130, 20)
        Me.txtNoFakJual.TabIndex = 7
        Me.txtNoFakJual.ReadOnly = True
        '
        'btnCari
        '
        Me.btnCari.Location = New System.Drawing.Point(244, 66)
        Me.btnCari.Name = "btnCari"
        Me.btnCari.Size = New System.Drawing.Size(80, 23)
        Me.btnCari.TabIndex = 8
        Me.btnCari.Text = "Cari"
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 20)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Salesman"
        '
        'txtSalesman
        '
        Me.txtSalesman.Location = New System.Drawing.Point(110, 96)
        Me.txtSalesman.Name = "txtSalesman"
        Me.txtSalesman.Size = New System.Drawing.Size(130, 20)
        Me.txtSalesman.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 20)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Nominal"
        '
        'txtNominal
        '
        Me.txtNominal.Location = New System.Drawing.Point(110, 124)
        Me.txtNominal.Name = "txtNominal"
        Me.txtNominal.Size = New System.Drawing.Size(130, 20)
        Me.txtNominal.TabIndex = 13
        Me.txtNominal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 152)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 20)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Keterangan"
        '
        'txtKeterangan
        '
        Me.txtKeterangan.Location = New System.Drawing.Point(110, 152)
        Me.txtKeterangan.Name = "txtKeterangan"
        Me.txtKeterangan.Size = New System.Drawing.Size(398, 20)
        Me.txtKeterangan.TabIndex = 15
        '
        'btnSimpan
        '
        Me.btnSimpan.Location = New System.Drawing.Point(322, 240)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(90, 30)
        Me.btnSimpan.TabIndex = 16
        Me.btnSimpan.Text = "Simpan"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(418, 240)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 30)
        Me.btnClose.TabIndex = 17
        Me.btnClose.Text = "Tutup"
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'Piutang_Faktur
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 290)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtTanggal)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtKode_C)
        Me.Controls.Add(Me.btnCariCustomer)
        Me.Controls.Add(Me.txtNama_C)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNoFakJual)
        Me.Controls.Add(Me.btnCari)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtSalesman)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtNominal)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtKeterangan)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.btnClose)
        Me.KeyPreview = True
        Me.Name = "Piutang_Faktur"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pembayaran Piutang"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtTanggal As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtKode_C As System.Windows.Forms.TextBox
    Friend WithEvents btnCariCustomer As System.Windows.Forms.Button
    Friend WithEvents txtNama_C As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNoFakJual As System.Windows.Forms.TextBox
    Friend WithEvents btnCari As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSalesman As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNominal As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtKeterangan As System.Windows.Forms.TextBox
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
End Class
