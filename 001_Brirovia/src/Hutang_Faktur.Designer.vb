<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Hutang_Faktur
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
        Me.txtNoFaktur = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtTanggal = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtKode_S = New System.Windows.Forms.TextBox()
        Me.btnCariSupplier = New System.Windows.Forms.Button()
        Me.txtNama_S = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNoFakBeli = New System.Windows.Forms.TextBox()
        Me.btnCari = New System.Windows.Forms.Button()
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
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 23)
        Me.Label1.Text = "No Bayar"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNoFaktur
        '
        Me.txtNoFaktur.Location = New System.Drawing.Point(98, 12)
        Me.txtNoFaktur.Name = "txtNoFaktur"
        Me.txtNoFaktur.Size = New System.Drawing.Size(130, 23)
        Me.txtNoFaktur.ReadOnly = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(234, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 23)
        Me.Label2.Text = "Tanggal"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtTanggal
        '
        Me.dtTanggal.Location = New System.Drawing.Point(297, 12)
        Me.dtTanggal.Name = "dtTanggal"
        Me.dtTanggal.Size = New System.Drawing.Size(110, 23)
        Me.dtTanggal.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 23)
        Me.Label3.Text = "Supplier"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKode_S
        '
        Me.txtKode_S.Location = New System.Drawing.Point(98, 42)
        Me.txtKode_S.Name = "txtKode_S"
        Me.txtKode_S.Size = New System.Drawing.Size(100, 23)
        '
        'btnCariSupplier
        '
        Me.btnCariSupplier.Location = New System.Drawing.Point(204, 42)
        Me.btnCariSupplier.Name = "btnCariSupplier"
        Me.btnCariSupplier.Size = New System.Drawing.Size(40, 23)
        Me.btnCariSupplier.Text = "..."
        '
        'txtNama_S
        '
        Me.txtNama_S.Location = New System.Drawing.Point(250, 42)
        Me.txtNama_S.Name = "txtNama_S"
        Me.txtNama_S.Size = New System.Drawing.Size(300, 23)
        Me.txtNama_S.ReadOnly = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 23)
        Me.Label4.Text = "Faktur Beli"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNoFakBeli
        '
        Me.txtNoFakBeli.Location = New System.Drawing.Point(103, 72)
        Me.txtNoFakBeli.Name = "txtNoFakBeli"
        Me.txtNoFakBeli.Size = New System.Drawing.Size(130, 23)
        Me.txtNoFakBeli.ReadOnly = True
        '
        'btnCari
        '
        Me.btnCari.Location = New System.Drawing.Point(239, 72)
        Me.btnCari.Name = "btnCari"
        Me.btnCari.Size = New System.Drawing.Size(100, 23)
        Me.btnCari.Text = "Cari Faktur"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 23)
        Me.Label5.Text = "Nominal"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNominal
        '
        Me.txtNominal.Location = New System.Drawing.Point(98, 102)
        Me.txtNominal.Name = "txtNominal"
        Me.txtNominal.Size = New System.Drawing.Size(130, 23)
        Me.txtNominal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(234, 105)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 23)
        Me.Label6.Text = "Keterangan"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKeterangan
        '
        Me.txtKeterangan.Location = New System.Drawing.Point(318, 102)
        Me.txtKeterangan.Name = "txtKeterangan"
        Me.txtKeterangan.Size = New System.Drawing.Size(276, 23)
        '
        'btnSimpan
        '
        Me.btnSimpan.Location = New System.Drawing.Point(12, 132)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(90, 23)
        Me.btnSimpan.Text = "Simpan"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(108, 132)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 23)
        Me.btnClose.Text = "Tutup"
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'Hutang_Faktur
        '
        Me.ClientSize = New System.Drawing.Size(600, 170)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtNoFaktur)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtTanggal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtKode_S)
        Me.Controls.Add(Me.btnCariSupplier)
        Me.Controls.Add(Me.txtNama_S)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtNoFakBeli)
        Me.Controls.Add(Me.btnCari)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtNominal)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtKeterangan)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "Hutang_Faktur"
        Me.Text = "Pembayaran Hutang"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNoFaktur As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtTanggal As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtKode_S As System.Windows.Forms.TextBox
    Friend WithEvents btnCariSupplier As System.Windows.Forms.Button
    Friend WithEvents txtNama_S As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNoFakBeli As System.Windows.Forms.TextBox
    Friend WithEvents btnCari As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNominal As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtKeterangan As System.Windows.Forms.TextBox
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
End Class
