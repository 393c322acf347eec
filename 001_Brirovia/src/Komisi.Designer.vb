<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Komisi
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
        Me.txtNoTrx = New System.Windows.Forms.TextBox()
        Me.btnCari = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMember = New System.Windows.Forms.TextBox()
        Me.btnCariMember = New System.Windows.Forms.Button()
        Me.txtNama = New System.Windows.Forms.TextBox()
        Me.DGX = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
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
        Me.Label2.Text = "No Faktur"
        '
        'txtNoTrx
        '
        Me.txtNoTrx.Location = New System.Drawing.Point(110, 40)
        Me.txtNoTrx.Name = "txtNoTrx"
        Me.txtNoTrx.Size = New System.Drawing.Size(130, 20)
        Me.txtNoTrx.TabIndex = 3
        '
        'btnCari
        '
        Me.btnCari.Location = New System.Drawing.Point(244, 38)
        Me.btnCari.Name = "btnCari"
        Me.btnCari.Size = New System.Drawing.Size(80, 23)
        Me.btnCari.TabIndex = 4
        Me.btnCari.Text = "Cari"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Member"
        '
        'txtMember
        '
        Me.txtMember.Location = New System.Drawing.Point(110, 68)
        Me.txtMember.Name = "txtMember"
        Me.txtMember.Size = New System.Drawing.Size(100, 20)
        Me.txtMember.TabIndex = 6
        '
        'btnCariMember
        '
        Me.btnCariMember.Location = New System.Drawing.Point(214, 66)
        Me.btnCariMember.Name = "btnCariMember"
        Me.btnCariMember.Size = New System.Drawing.Size(30, 23)
        Me.btnCariMember.TabIndex = 7
        Me.btnCariMember.Text = "..."
        '
        'txtNama
        '
        Me.txtNama.Location = New System.Drawing.Point(250, 68)
        Me.txtNama.Name = "txtNama"
        Me.txtNama.Size = New System.Drawing.Size(338, 20)
        Me.txtNama.TabIndex = 8
        '
        'DGX
        '
        Me.DGX.Location = New System.Drawing.Point(12, 96)
        Me.DGX.Name = "DGX"
        Me.DGX.Size = New System.Drawing.Size(576, 220)
        Me.DGX.TabIndex = 9
        Me.DGX.AllowUserToAddRows = False
        Me.DGX.ReadOnly = True
        Me.DGX.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGX.Anchor = CType(15, System.Windows.Forms.AnchorStyles)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(300, 324)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 20)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Total Komisi"
        '
        'txtTotal
        '
        Me.txtTotal.Location = New System.Drawing.Point(400, 324)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(188, 20)
        Me.txtTotal.TabIndex = 11
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSimpan
        '
        Me.btnSimpan.Location = New System.Drawing.Point(402, 358)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(90, 30)
        Me.btnSimpan.TabIndex = 12
        Me.btnSimpan.Text = "Simpan"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(498, 358)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 30)
        Me.btnClose.TabIndex = 13
        Me.btnClose.Text = "Tutup"
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'Komisi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 400)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtTanggal)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNoTrx)
        Me.Controls.Add(Me.btnCari)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtMember)
        Me.Controls.Add(Me.btnCariMember)
        Me.Controls.Add(Me.txtNama)
        Me.Controls.Add(Me.DGX)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.btnClose)
        Me.KeyPreview = True
        Me.Name = "Komisi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Komisi"
        CType(Me.DGX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtTanggal As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNoTrx As System.Windows.Forms.TextBox
    Friend WithEvents btnCari As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMember As System.Windows.Forms.TextBox
    Friend WithEvents btnCariMember As System.Windows.Forms.Button
    Friend WithEvents txtNama As System.Windows.Forms.TextBox
    Friend WithEvents DGX As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
End Class
