<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Transaksi_Jurnal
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
        Me.txtNo_Trx = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtTanggal = New System.Windows.Forms.DateTimePicker()
        Me.lblKas = New System.Windows.Forms.Label()
        Me.txtKas = New System.Windows.Forms.TextBox()
        Me.txtNamaKas = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNokun = New System.Windows.Forms.TextBox()
        Me.btnCari = New System.Windows.Forms.Button()
        Me.txtNakun = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtKet = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDebet = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtKredit = New System.Windows.Forms.TextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.DG = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTotalDebet = New System.Windows.Forms.TextBox()
        Me.txtTotalKredit = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Size = New System.Drawing.Size(80, 23)
        Me.Label1.Text = "No. Jurnal"
        '
        'txtNo_Trx
        '
        Me.txtNo_Trx.Location = New System.Drawing.Point(98, 12)
        Me.txtNo_Trx.Name = "txtNo_Trx"
        Me.txtNo_Trx.ReadOnly = True
        Me.txtNo_Trx.Size = New System.Drawing.Size(130, 23)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(240, 12)
        Me.Label2.Size = New System.Drawing.Size(60, 23)
        Me.Label2.Text = "Tanggal"
        '
        'dtTanggal
        '
        Me.dtTanggal.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtTanggal.Location = New System.Drawing.Point(306, 12)
        Me.dtTanggal.Name = "dtTanggal"
        Me.dtTanggal.Size = New System.Drawing.Size(110, 23)
        '
        'lblKas
        '
        Me.lblKas.Location = New System.Drawing.Point(12, 41)
        Me.lblKas.Size = New System.Drawing.Size(80, 23)
        Me.lblKas.Text = "Akun Kas"
        '
        'txtKas
        '
        Me.txtKas.Location = New System.Drawing.Point(98, 41)
        Me.txtKas.Name = "txtKas"
        Me.txtKas.Size = New System.Drawing.Size(130, 23)
        '
        'txtNamaKas
        '
        Me.txtNamaKas.Location = New System.Drawing.Point(234, 41)
        Me.txtNamaKas.Name = "txtNamaKas"
        Me.txtNamaKas.ReadOnly = True
        Me.txtNamaKas.Size = New System.Drawing.Size(250, 23)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 80)
        Me.Label3.Size = New System.Drawing.Size(80, 23)
        Me.Label3.Text = "No. Akun"
        '
        'txtNokun
        '
        Me.txtNokun.Location = New System.Drawing.Point(98, 80)
        Me.txtNokun.Name = "txtNokun"
        Me.txtNokun.Size = New System.Drawing.Size(100, 23)
        '
        'btnCari
        '
        Me.btnCari.Location = New System.Drawing.Point(200, 80)
        Me.btnCari.Name = "btnCari"
        Me.btnCari.Size = New System.Drawing.Size(28, 23)
        Me.btnCari.Text = "..."
        '
        'txtNakun
        '
        Me.txtNakun.Location = New System.Drawing.Point(234, 80)
        Me.txtNakun.Name = "txtNakun"
        Me.txtNakun.ReadOnly = True
        Me.txtNakun.Size = New System.Drawing.Size(250, 23)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 109)
        Me.Label4.Size = New System.Drawing.Size(80, 23)
        Me.Label4.Text = "Keterangan"
        '
        'txtKet
        '
        Me.txtKet.Location = New System.Drawing.Point(98, 109)
        Me.txtKet.Name = "txtKet"
        Me.txtKet.Size = New System.Drawing.Size(386, 23)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 138)
        Me.Label5.Size = New System.Drawing.Size(80, 23)
        Me.Label5.Text = "Debet"
        '
        'txtDebet
        '
        Me.txtDebet.Location = New System.Drawing.Point(98, 138)
        Me.txtDebet.Name = "txtDebet"
        Me.txtDebet.Size = New System.Drawing.Size(130, 23)
        Me.txtDebet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(240, 138)
        Me.Label6.Size = New System.Drawing.Size(60, 23)
        Me.Label6.Text = "Kredit"
        '
        'txtKredit
        '
        Me.txtKredit.Location = New System.Drawing.Point(306, 138)
        Me.txtKredit.Name = "txtKredit"
        Me.txtKredit.Size = New System.Drawing.Size(130, 23)
        Me.txtKredit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(442, 138)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(80, 23)
        Me.btnAdd.Text = "Tambah"
        '
        'DG
        '
        Me.DG.AllowUserToAddRows = False
        Me.DG.AllowUserToDeleteRows = False
        Me.DG.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG.Location = New System.Drawing.Point(12, 170)
        Me.DG.Name = "DG"
        Me.DG.ReadOnly = True
        Me.DG.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DG.Size = New System.Drawing.Size(696, 240)
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.Location = New System.Drawing.Point(12, 419)
        Me.Label7.Size = New System.Drawing.Size(80, 23)
        Me.Label7.Text = "Total"
        '
        'txtTotalDebet
        '
        Me.txtTotalDebet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotalDebet.Location = New System.Drawing.Point(98, 419)
        Me.txtTotalDebet.Name = "txtTotalDebet"
        Me.txtTotalDebet.ReadOnly = True
        Me.txtTotalDebet.Size = New System.Drawing.Size(130, 23)
        Me.txtTotalDebet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalKredit
        '
        Me.txtTotalKredit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotalKredit.Location = New System.Drawing.Point(306, 419)
        Me.txtTotalKredit.Name = "txtTotalKredit"
        Me.txtTotalKredit.ReadOnly = True
        Me.txtTotalKredit.Size = New System.Drawing.Size(130, 23)
        Me.txtTotalKredit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(456, 419)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 23)
        Me.btnSave.Text = "Simpan"
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Location = New System.Drawing.Point(542, 419)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(80, 23)
        Me.btnNew.Text = "Baru"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(628, 419)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 23)
        Me.btnClose.Text = "Tutup"
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'Transaksi_Jurnal
        '
        Me.ClientSize = New System.Drawing.Size(720, 454)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtNo_Trx)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtTanggal)
        Me.Controls.Add(Me.lblKas)
        Me.Controls.Add(Me.txtKas)
        Me.Controls.Add(Me.txtNamaKas)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNokun)
        Me.Controls.Add(Me.btnCari)
        Me.Controls.Add(Me.txtNakun)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtKet)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtDebet)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtKredit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.DG)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTotalDebet)
        Me.Controls.Add(Me.txtTotalKredit)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnClose)
        Me.KeyPreview = True
        Me.Name = "Transaksi_Jurnal"
        Me.Text = "Transaksi Jurnal"
        CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNo_Trx As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtTanggal As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblKas As System.Windows.Forms.Label
    Friend WithEvents txtKas As System.Windows.Forms.TextBox
    Friend WithEvents txtNamaKas As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNokun As System.Windows.Forms.TextBox
    Friend WithEvents btnCari As System.Windows.Forms.Button
    Friend WithEvents txtNakun As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtKet As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDebet As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtKredit As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents DG As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTotalDebet As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalKredit As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
End Class
