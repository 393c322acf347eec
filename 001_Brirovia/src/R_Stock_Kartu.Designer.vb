<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class R_Stock_Kartu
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtKodeBrg = New System.Windows.Forms.TextBox()
        Me.txtNamaBrg = New System.Windows.Forms.TextBox()
        Me.btnCari = New System.Windows.Forms.Button()
        Me.cboLokasi = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtDari = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtSampai = New System.Windows.Forms.DateTimePicker()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblSaldoAwal = New System.Windows.Forms.Label()
        Me.DGX = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.lblSaldo = New System.Windows.Forms.Label()
        CType(Me.DGX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 20)
        Me.Label3.Text = "Barang"
        '
        'txtKodeBrg
        '
        Me.txtKodeBrg.Location = New System.Drawing.Point(76, 12)
        Me.txtKodeBrg.Name = "txtKodeBrg"
        Me.txtKodeBrg.Size = New System.Drawing.Size(100, 20)
        Me.txtKodeBrg.TabIndex = 1
        '
        'txtNamaBrg
        '
        Me.txtNamaBrg.Location = New System.Drawing.Point(180, 12)
        Me.txtNamaBrg.Name = "txtNamaBrg"
        Me.txtNamaBrg.Size = New System.Drawing.Size(220, 20)
        Me.txtNamaBrg.TabIndex = 2
        Me.txtNamaBrg.ReadOnly = True
        Me.txtNamaBrg.TabStop = False
        '
        'btnCari
        '
        Me.btnCari.Location = New System.Drawing.Point(404, 10)
        Me.btnCari.Name = "btnCari"
        Me.btnCari.Size = New System.Drawing.Size(70, 25)
        Me.btnCari.TabIndex = 3
        Me.btnCari.Text = "Cari (F5)"
        '
        'cboLokasi
        '
        Me.cboLokasi.Location = New System.Drawing.Point(76, 38)
        Me.cboLokasi.Name = "cboLokasi"
        Me.cboLokasi.Size = New System.Drawing.Size(100, 21)
        Me.cboLokasi.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 20)
        Me.Label4.Text = "Lokasi"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 20)
        Me.Label1.Text = "Dari"
        '
        'dtDari
        '
        Me.dtDari.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtDari.Location = New System.Drawing.Point(56, 64)
        Me.dtDari.Name = "dtDari"
        Me.dtDari.Size = New System.Drawing.Size(100, 20)
        Me.dtDari.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(166, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 20)
        Me.Label2.Text = "Sampai"
        '
        'dtSampai
        '
        Me.dtSampai.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtSampai.Location = New System.Drawing.Point(220, 64)
        Me.dtSampai.Name = "dtSampai"
        Me.dtSampai.Size = New System.Drawing.Size(100, 20)
        Me.dtSampai.TabIndex = 9
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(332, 62)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(90, 25)
        Me.btnRefresh.TabIndex = 10
        Me.btnRefresh.Text = "Tampilkan"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(658, 62)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 25)
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "Tutup"
        Me.btnClose.Anchor = CType(9, System.Windows.Forms.AnchorStyles)
        '
        'lblSaldoAwal
        '
        Me.lblSaldoAwal.Location = New System.Drawing.Point(480, 14)
        Me.lblSaldoAwal.Name = "lblSaldoAwal"
        Me.lblSaldoAwal.Size = New System.Drawing.Size(268, 20)
        Me.lblSaldoAwal.Text = ""
        Me.lblSaldoAwal.Anchor = CType(10, System.Windows.Forms.AnchorStyles)
        Me.lblSaldoAwal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DGX
        '
        Me.DGX.AllowUserToAddRows = False
        Me.DGX.AllowUserToDeleteRows = False
        Me.DGX.ReadOnly = True
        Me.DGX.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGX.Anchor = CType(15, System.Windows.Forms.AnchorStyles)
        Me.DGX.Location = New System.Drawing.Point(12, 94)
        Me.DGX.Name = "DGX"
        Me.DGX.Size = New System.Drawing.Size(736, 330)
        Me.DGX.TabIndex = 13
        '
        'lblSaldo
        '
        Me.lblSaldo.Location = New System.Drawing.Point(448, 432)
        Me.lblSaldo.Name = "lblSaldo"
        Me.lblSaldo.Size = New System.Drawing.Size(300, 24)
        Me.lblSaldo.Text = ""
        Me.lblSaldo.Anchor = CType(10, System.Windows.Forms.AnchorStyles)
        Me.lblSaldo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'R_Stock_Kartu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 470)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtKodeBrg)
        Me.Controls.Add(Me.txtNamaBrg)
        Me.Controls.Add(Me.btnCari)
        Me.Controls.Add(Me.cboLokasi)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtDari)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtSampai)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblSaldoAwal)
        Me.Controls.Add(Me.DGX)
        Me.Controls.Add(Me.lblSaldo)
        Me.KeyPreview = True
        Me.Name = "R_Stock_Kartu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kartu Stock"
        CType(Me.DGX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtKodeBrg As System.Windows.Forms.TextBox
    Friend WithEvents txtNamaBrg As System.Windows.Forms.TextBox
    Friend WithEvents btnCari As System.Windows.Forms.Button
    Friend WithEvents cboLokasi As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtDari As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtSampai As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblSaldoAwal As System.Windows.Forms.Label
    Friend WithEvents DGX As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents lblSaldo As System.Windows.Forms.Label
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
End Class
