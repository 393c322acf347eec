<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SP_DepositSaldo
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
        Me.lblJudul = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblJumlah = New System.Windows.Forms.Label()
        Me.lblMetode = New System.Windows.Forms.Label()
        Me.cboMetode = New System.Windows.Forms.ComboBox()
        Me.txtJumlah = New System.Windows.Forms.TextBox()
        Me.btnAjukan = New System.Windows.Forms.Button()
        Me.txtInstruksi = New System.Windows.Forms.TextBox()
        Me.btnSalin = New System.Windows.Forms.Button()
        Me.lblRiwayat = New System.Windows.Forms.Label()
        Me.DGX = New System.Windows.Forms.DataGridView()
        Me.btnTutup = New System.Windows.Forms.Button()
        CType(Me.DGX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblJudul
        '
        Me.lblJudul.AutoSize = True
        Me.lblJudul.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblJudul.Location = New System.Drawing.Point(12, 12)
        Me.lblJudul.Name = "lblJudul"
        Me.lblJudul.Size = New System.Drawing.Size(230, 21)
        Me.lblJudul.TabIndex = 0
        Me.lblJudul.Text = "Setor Saldo Server Pulsa"
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(12, 40)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(616, 32)
        Me.lblInfo.TabIndex = 1
        Me.lblInfo.Text = "Saldo masuk otomatis setelah transfer dicocokkan. Transfer angka & nomor rekening" & _
            " di bawah APA ADANYA (termasuk kode unik) — angka yang dihitung ulang sendiri memb" & _
            "uat transfer yang benar tampak tidak cocok."
        '
        'lblJumlah
        '
        Me.lblJumlah.AutoSize = True
        Me.lblJumlah.Location = New System.Drawing.Point(12, 82)
        Me.lblJumlah.Name = "lblJumlah"
        Me.lblJumlah.Size = New System.Drawing.Size(180, 17)
        Me.lblJumlah.TabIndex = 2
        Me.lblJumlah.Text = "Jumlah setoran (Rp, min. 200.000)"
        '
        'txtJumlah
        '
        Me.txtJumlah.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtJumlah.Location = New System.Drawing.Point(12, 102)
        Me.txtJumlah.Name = "txtJumlah"
        Me.txtJumlah.Size = New System.Drawing.Size(180, 25)
        Me.txtJumlah.TabIndex = 3
        '
        'btnAjukan
        '
        Me.btnAjukan.Location = New System.Drawing.Point(200, 100)
        Me.btnAjukan.Name = "btnAjukan"
        Me.btnAjukan.Size = New System.Drawing.Size(160, 30)
        Me.btnAjukan.TabIndex = 4
        Me.btnAjukan.Text = "Ajukan Setoran"
        Me.btnAjukan.UseVisualStyleBackColor = True
        '
        'lblMetode
        '
        Me.lblMetode.AutoSize = True
        Me.lblMetode.Location = New System.Drawing.Point(376, 82)
        Me.lblMetode.Name = "lblMetode"
        Me.lblMetode.Size = New System.Drawing.Size(180, 17)
        Me.lblMetode.TabIndex = 10
        Me.lblMetode.Text = "Metode setoran"
        '
        'cboMetode
        '
        Me.cboMetode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMetode.Location = New System.Drawing.Point(376, 102)
        Me.cboMetode.Name = "cboMetode"
        Me.cboMetode.Size = New System.Drawing.Size(252, 25)
        Me.cboMetode.TabIndex = 11
        '
        'txtInstruksi
        '
        Me.txtInstruksi.BackColor = System.Drawing.Color.White
        Me.txtInstruksi.Font = New System.Drawing.Font("Consolas", 9.75!)
        Me.txtInstruksi.Location = New System.Drawing.Point(12, 140)
        Me.txtInstruksi.Multiline = True
        Me.txtInstruksi.Name = "txtInstruksi"
        Me.txtInstruksi.ReadOnly = True
        Me.txtInstruksi.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInstruksi.Size = New System.Drawing.Size(616, 128)
        Me.txtInstruksi.TabIndex = 5
        '
        'btnSalin
        '
        Me.btnSalin.Location = New System.Drawing.Point(12, 274)
        Me.btnSalin.Name = "btnSalin"
        Me.btnSalin.Size = New System.Drawing.Size(140, 28)
        Me.btnSalin.TabIndex = 6
        Me.btnSalin.Text = "Salin Instruksi"
        Me.btnSalin.UseVisualStyleBackColor = True
        '
        'lblRiwayat
        '
        Me.lblRiwayat.AutoSize = True
        Me.lblRiwayat.Location = New System.Drawing.Point(168, 280)
        Me.lblRiwayat.Name = "lblRiwayat"
        Me.lblRiwayat.Size = New System.Drawing.Size(220, 17)
        Me.lblRiwayat.TabIndex = 7
        Me.lblRiwayat.Text = "Riwayat tiket setoran (50 terakhir)"
        '
        'DGX
        '
        Me.DGX.AllowUserToAddRows = False
        Me.DGX.AllowUserToDeleteRows = False
        Me.DGX.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGX.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGX.BackgroundColor = System.Drawing.Color.White
        Me.DGX.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGX.Location = New System.Drawing.Point(12, 306)
        Me.DGX.Name = "DGX"
        Me.DGX.ReadOnly = True
        Me.DGX.RowHeadersVisible = False
        Me.DGX.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGX.Size = New System.Drawing.Size(616, 118)
        Me.DGX.TabIndex = 8
        '
        'btnTutup
        '
        Me.btnTutup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTutup.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnTutup.Location = New System.Drawing.Point(528, 430)
        Me.btnTutup.Name = "btnTutup"
        Me.btnTutup.Size = New System.Drawing.Size(100, 28)
        Me.btnTutup.TabIndex = 9
        Me.btnTutup.Text = "Tutup"
        Me.btnTutup.UseVisualStyleBackColor = True
        '
        'SP_DepositSaldo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnTutup
        Me.ClientSize = New System.Drawing.Size(640, 470)
        Me.Controls.Add(Me.btnTutup)
        Me.Controls.Add(Me.DGX)
        Me.Controls.Add(Me.lblRiwayat)
        Me.Controls.Add(Me.btnSalin)
        Me.Controls.Add(Me.txtInstruksi)
        Me.Controls.Add(Me.btnAjukan)
        Me.Controls.Add(Me.cboMetode)
        Me.Controls.Add(Me.lblMetode)
        Me.Controls.Add(Me.txtJumlah)
        Me.Controls.Add(Me.lblJumlah)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblJudul)
        Me.EnableGlass = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SP_DepositSaldo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Setor Saldo (Server Pulsa)"
        CType(Me.DGX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblJudul As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblJumlah As System.Windows.Forms.Label
    Friend WithEvents lblMetode As System.Windows.Forms.Label
    Friend WithEvents cboMetode As System.Windows.Forms.ComboBox
    Friend WithEvents txtJumlah As System.Windows.Forms.TextBox
    Friend WithEvents btnAjukan As System.Windows.Forms.Button
    Friend WithEvents txtInstruksi As System.Windows.Forms.TextBox
    Friend WithEvents btnSalin As System.Windows.Forms.Button
    Friend WithEvents lblRiwayat As System.Windows.Forms.Label
    Friend WithEvents DGX As System.Windows.Forms.DataGridView
    Friend WithEvents btnTutup As System.Windows.Forms.Button
End Class
