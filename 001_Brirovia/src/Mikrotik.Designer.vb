<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Mikrotik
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
        Me.btnGenerate = New System.Windows.Forms.Button()
        Me.cboHari = New System.Windows.Forms.ComboBox()
        Me.cboJam = New System.Windows.Forms.ComboBox()
        Me.cboMenit = New System.Windows.Forms.ComboBox()
        Me.uptimeCB = New System.Windows.Forms.CheckBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cboProfileHotspot = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPanjangVoucher = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtJumlahVoucher = New System.Windows.Forms.TextBox()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtVoucherMinimumSales = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkPrintConfirm = New System.Windows.Forms.CheckBox()
        Me.chkPrintOnSales = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkDataLimit = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDataLimit = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtHostPassword = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtHostUser = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtHostIP = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnGenerate
        '
        Me.btnGenerate.Location = New System.Drawing.Point(265, 149)
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnGenerate.Size = New System.Drawing.Size(75, 23)
        Me.btnGenerate.TabIndex = 0
        Me.btnGenerate.Text = "Generate"
        Me.btnGenerate.UseVisualStyleBackColor = True
        '
        'cboHari
        '
        Me.cboHari.FormattingEnabled = True
        Me.cboHari.Location = New System.Drawing.Point(112, 83)
        Me.cboHari.Name = "cboHari"
        Me.cboHari.Size = New System.Drawing.Size(72, 21)
        Me.cboHari.TabIndex = 1
        '
        'cboJam
        '
        Me.cboJam.FormattingEnabled = True
        Me.cboJam.Location = New System.Drawing.Point(190, 83)
        Me.cboJam.Name = "cboJam"
        Me.cboJam.Size = New System.Drawing.Size(72, 21)
        Me.cboJam.TabIndex = 2
        '
        'cboMenit
        '
        Me.cboMenit.FormattingEnabled = True
        Me.cboMenit.Location = New System.Drawing.Point(268, 83)
        Me.cboMenit.Name = "cboMenit"
        Me.cboMenit.Size = New System.Drawing.Size(72, 21)
        Me.cboMenit.TabIndex = 3
        '
        'uptimeCB
        '
        Me.uptimeCB.AutoSize = True
        Me.uptimeCB.Checked = True
        Me.uptimeCB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uptimeCB.Location = New System.Drawing.Point(47, 85)
        Me.uptimeCB.Name = "uptimeCB"
        Me.uptimeCB.Size = New System.Drawing.Size(59, 17)
        Me.uptimeCB.TabIndex = 4
        Me.uptimeCB.Text = "Uptime"
        Me.uptimeCB.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(7, 9)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(131, 16)
        Me.lblStatus.TabIndex = 6
        Me.lblStatus.Text = "Status Koneksi : OFF"
        '
        'cboProfileHotspot
        '
        Me.cboProfileHotspot.FormattingEnabled = True
        Me.cboProfileHotspot.Location = New System.Drawing.Point(112, 56)
        Me.cboProfileHotspot.Name = "cboProfileHotspot"
        Me.cboProfileHotspot.Size = New System.Drawing.Size(228, 21)
        Me.cboProfileHotspot.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Profile Hotspot"
        '
        'txtPanjangVoucher
        '
        Me.txtPanjangVoucher.Location = New System.Drawing.Point(109, 97)
        Me.txtPanjangVoucher.Name = "txtPanjangVoucher"
        Me.txtPanjangVoucher.Size = New System.Drawing.Size(71, 20)
        Me.txtPanjangVoucher.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Panjang Voucher "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Jumlah Voucher "
        '
        'txtJumlahVoucher
        '
        Me.txtJumlahVoucher.Location = New System.Drawing.Point(112, 30)
        Me.txtJumlahVoucher.Name = "txtJumlahVoucher"
        Me.txtJumlahVoucher.Size = New System.Drawing.Size(72, 20)
        Me.txtJumlahVoucher.TabIndex = 11
        '
        'btnConnect
        '
        Me.btnConnect.Location = New System.Drawing.Point(112, 149)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(72, 23)
        Me.btnConnect.TabIndex = 13
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtJumlahVoucher)
        Me.GroupBox1.Controls.Add(Me.btnConnect)
        Me.GroupBox1.Controls.Add(Me.btnGenerate)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cboHari)
        Me.GroupBox1.Controls.Add(Me.cboJam)
        Me.GroupBox1.Controls.Add(Me.cboMenit)
        Me.GroupBox1.Controls.Add(Me.uptimeCB)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboProfileHotspot)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(358, 182)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Voucher"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtVoucherMinimumSales)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.chkPrintConfirm)
        Me.GroupBox2.Controls.Add(Me.btnSave)
        Me.GroupBox2.Controls.Add(Me.chkPrintOnSales)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.chkDataLimit)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtDataLimit)
        Me.GroupBox2.Controls.Add(Me.txtHostPassword)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtHostUser)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtHostIP)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtPanjangVoucher)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(374, 34)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(254, 266)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Host Setting"
        '
        'txtVoucherMinimumSales
        '
        Me.txtVoucherMinimumSales.Location = New System.Drawing.Point(109, 201)
        Me.txtVoucherMinimumSales.Name = "txtVoucherMinimumSales"
        Me.txtVoucherMinimumSales.Size = New System.Drawing.Size(124, 20)
        Me.txtVoucherMinimumSales.TabIndex = 23
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(11, 204)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(86, 13)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Belanja Minimum"
        '
        'chkPrintConfirm
        '
        Me.chkPrintConfirm.AutoSize = True
        Me.chkPrintConfirm.Location = New System.Drawing.Point(14, 178)
        Me.chkPrintConfirm.Name = "chkPrintConfirm"
        Me.chkPrintConfirm.Size = New System.Drawing.Size(160, 17)
        Me.chkPrintConfirm.TabIndex = 22
        Me.chkPrintConfirm.Text = "Konfirmasi Saat Print di Kasir"
        Me.chkPrintConfirm.UseVisualStyleBackColor = True
        '
        'chkPrintOnSales
        '
        Me.chkPrintOnSales.AutoSize = True
        Me.chkPrintOnSales.Location = New System.Drawing.Point(14, 155)
        Me.chkPrintOnSales.Name = "chkPrintOnSales"
        Me.chkPrintOnSales.Size = New System.Drawing.Size(151, 17)
        Me.chkPrintOnSales.TabIndex = 21
        Me.chkPrintOnSales.Text = "Print Pada Nota Penjualan"
        Me.chkPrintOnSales.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(186, 126)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 13)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Bytes"
        '
        'chkDataLimit
        '
        Me.chkDataLimit.AutoSize = True
        Me.chkDataLimit.Checked = True
        Me.chkDataLimit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDataLimit.Location = New System.Drawing.Point(14, 125)
        Me.chkDataLimit.Name = "chkDataLimit"
        Me.chkDataLimit.Size = New System.Drawing.Size(73, 17)
        Me.chkDataLimit.TabIndex = 19
        Me.chkDataLimit.Text = "Data Limit"
        Me.chkDataLimit.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(186, 100)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Karakter"
        '
        'txtDataLimit
        '
        Me.txtDataLimit.Location = New System.Drawing.Point(109, 123)
        Me.txtDataLimit.Name = "txtDataLimit"
        Me.txtDataLimit.Size = New System.Drawing.Size(71, 20)
        Me.txtDataLimit.TabIndex = 15
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(109, 227)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(124, 23)
        Me.btnSave.TabIndex = 17
        Me.btnSave.Text = "Save Setting"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'txtHostPassword
        '
        Me.txtHostPassword.Location = New System.Drawing.Point(109, 71)
        Me.txtHostPassword.Name = "txtHostPassword"
        Me.txtHostPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtHostPassword.Size = New System.Drawing.Size(124, 20)
        Me.txtHostPassword.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Host Password"
        '
        'txtHostUser
        '
        Me.txtHostUser.Location = New System.Drawing.Point(109, 45)
        Me.txtHostUser.Name = "txtHostUser"
        Me.txtHostUser.Size = New System.Drawing.Size(124, 20)
        Me.txtHostUser.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Host UserName"
        '
        'txtHostIP
        '
        Me.txtHostIP.Location = New System.Drawing.Point(109, 19)
        Me.txtHostIP.Name = "txtHostIP"
        Me.txtHostIP.Size = New System.Drawing.Size(124, 20)
        Me.txtHostIP.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Host IP"
        '
        'Mikrotik
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 313)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblStatus)
        Me.DoubleBuffered = True
        Me.Name = "Mikrotik"
        Me.Text = "Mikrotik Voucher Generator"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnGenerate As System.Windows.Forms.Button
    Friend WithEvents cboHari As System.Windows.Forms.ComboBox
    Friend WithEvents cboJam As System.Windows.Forms.ComboBox
    Friend WithEvents cboMenit As System.Windows.Forms.ComboBox
    Friend WithEvents uptimeCB As System.Windows.Forms.CheckBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cboProfileHotspot As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPanjangVoucher As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtJumlahVoucher As System.Windows.Forms.TextBox
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtHostPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtHostUser As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtHostIP As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkDataLimit As System.Windows.Forms.CheckBox
    Friend WithEvents txtDataLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkPrintConfirm As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintOnSales As System.Windows.Forms.CheckBox
    Friend WithEvents txtVoucherMinimumSales As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
