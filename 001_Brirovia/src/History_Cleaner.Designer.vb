<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class History_Cleaner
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(History_Cleaner))
        Me.OKButton = New System.Windows.Forms.Button()
        Me.StartButton = New System.Windows.Forms.Button()
        Me.PB_All = New System.Windows.Forms.ProgressBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.chkStock = New System.Windows.Forms.CheckBox()
        Me.chkPiutang = New System.Windows.Forms.CheckBox()
        Me.chkHutang = New System.Windows.Forms.CheckBox()
        Me.chkAccounting = New System.Windows.Forms.CheckBox()
        Me.chkResetAll = New System.Windows.Forms.CheckBox()
        Me.dtSampai = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PB = New System.Windows.Forms.ProgressBar()
        Me.btnDelArchived = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        ' 
        ' OKButton
        ' 
        Me.OKButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.OKButton.Location = New System.Drawing.Point(513, 268)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(75, 23)
        Me.OKButton.TabIndex = 23
        Me.OKButton.Text = "&OK"
        ' 
        ' StartButton
        ' 
        Me.StartButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.StartButton.Location = New System.Drawing.Point(12, 268)
        Me.StartButton.Name = "StartButton"
        Me.StartButton.Size = New System.Drawing.Size(75, 23)
        Me.StartButton.TabIndex = 24
        Me.StartButton.Text = "&Start"
        ' 
        ' PB_All
        ' 
        Me.PB_All.Location = New System.Drawing.Point(11, 219)
        Me.PB_All.Maximum = 490
        Me.PB_All.Name = "PB_All"
        Me.PB_All.Size = New System.Drawing.Size(576, 43)
        Me.PB_All.TabIndex = 26
        ' 
        ' Label3
        ' 
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(9, 40)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(351, 119)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Perhatian!!!!!!!!!!!" & vbCr & vbLf & "Proses Ini Akan Menghapus Semua History Transaksi Anda." & vbCr & vbLf & "Saldo Akhir Ak" & _
            "an Menjadi Saldo Awal :" & vbCr & vbLf & "- Stock" & vbCr & vbLf & "- Piutang" & vbCr & vbLf & "- Hutang" & vbCr & vbLf & "- Laporan Keuangan"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' StyleManager
        ' 
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        ' 
        ' chkStock
        ' 
        Me.chkStock.AutoSize = True
        Me.chkStock.Location = New System.Drawing.Point(420, 40)
        Me.chkStock.Name = "chkStock"
        Me.chkStock.Size = New System.Drawing.Size(137, 17)
        Me.chkStock.TabIndex = 28
        Me.chkStock.Text = "Kosongkan Stock Awal"
        Me.chkStock.UseVisualStyleBackColor = True
        ' 
        ' chkPiutang
        ' 
        Me.chkPiutang.AutoSize = True
        Me.chkPiutang.Location = New System.Drawing.Point(420, 63)
        Me.chkPiutang.Name = "chkPiutang"
        Me.chkPiutang.Size = New System.Drawing.Size(149, 17)
        Me.chkPiutang.TabIndex = 29
        Me.chkPiutang.Text = "Kosongkan Saldo Piutang"
        Me.chkPiutang.UseVisualStyleBackColor = True
        ' 
        ' chkHutang
        ' 
        Me.chkHutang.AutoSize = True
        Me.chkHutang.Location = New System.Drawing.Point(420, 86)
        Me.chkHutang.Name = "chkHutang"
        Me.chkHutang.Size = New System.Drawing.Size(148, 17)
        Me.chkHutang.TabIndex = 30
        Me.chkHutang.Text = "Kosongkan Saldo Hutang"
        Me.chkHutang.UseVisualStyleBackColor = True
        ' 
        ' chkAccounting
        ' 
        Me.chkAccounting.AutoSize = True
        Me.chkAccounting.Location = New System.Drawing.Point(420, 109)
        Me.chkAccounting.Name = "chkAccounting"
        Me.chkAccounting.Size = New System.Drawing.Size(174, 17)
        Me.chkAccounting.TabIndex = 31
        Me.chkAccounting.Text = "Kosongkan Laporan Keuangan"
        Me.chkAccounting.UseVisualStyleBackColor = True
        ' 
        ' chkResetAll
        ' 
        Me.chkResetAll.AutoSize = True
        Me.chkResetAll.Location = New System.Drawing.Point(420, 132)
        Me.chkResetAll.Name = "chkResetAll"
        Me.chkResetAll.Size = New System.Drawing.Size(160, 30)
        Me.chkResetAll.TabIndex = 32
        Me.chkResetAll.Text = "Hapus Semua Data" & vbCr & vbLf & "(Barang, Customer, Supplier)"
        Me.chkResetAll.UseVisualStyleBackColor = True
        ' 
        ' dtSampai
        ' 
        Me.dtSampai.Font = New System.Drawing.Font("Segoe UI", 9.75F)
        Me.dtSampai.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtSampai.Location = New System.Drawing.Point(420, 9)
        Me.dtSampai.Name = "dtSampai"
        Me.dtSampai.Size = New System.Drawing.Size(113, 25)
        Me.dtSampai.TabIndex = 147
        ' 
        ' Label1
        ' 
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75F)
        Me.Label1.Location = New System.Drawing.Point(214, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(186, 17)
        Me.Label1.TabIndex = 148
        Me.Label1.Text = "Hapus History Sampai Periode"
        ' 
        ' PB
        ' 
        Me.PB.Location = New System.Drawing.Point(12, 190)
        Me.PB.Maximum = 380
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(576, 23)
        Me.PB.TabIndex = 149
        ' 
        ' btnDelArchived
        ' 
        Me.btnDelArchived.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnDelArchived.Location = New System.Drawing.Point(420, 268)
        Me.btnDelArchived.Name = "btnDelArchived"
        Me.btnDelArchived.Size = New System.Drawing.Size(87, 23)
        Me.btnDelArchived.TabIndex = 150
        Me.btnDelArchived.Text = "Hapus Arsip"
        ' 
        ' History_Cleaner
        ' 
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6F, 13F)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(599, 303)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnDelArchived)
        Me.Controls.Add(Me.PB)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtSampai)
        Me.Controls.Add(Me.chkResetAll)
        Me.Controls.Add(Me.chkAccounting)
        Me.Controls.Add(Me.chkHutang)
        Me.Controls.Add(Me.chkPiutang)
        Me.Controls.Add(Me.chkStock)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PB_All)
        Me.Controls.Add(Me.StartButton)
        Me.Controls.Add(Me.OKButton)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "History_Cleaner"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Hapus History Transaksi"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OKButton As System.Windows.Forms.Button
    Friend WithEvents StartButton As System.Windows.Forms.Button
    Friend WithEvents PB_All As System.Windows.Forms.ProgressBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents chkStock As System.Windows.Forms.CheckBox
    Friend WithEvents chkPiutang As System.Windows.Forms.CheckBox
    Friend WithEvents chkHutang As System.Windows.Forms.CheckBox
    Friend WithEvents chkAccounting As System.Windows.Forms.CheckBox
    Friend WithEvents chkResetAll As System.Windows.Forms.CheckBox
    Friend WithEvents dtSampai As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PB As System.Windows.Forms.ProgressBar
    Friend WithEvents btnDelArchived As System.Windows.Forms.Button
End Class
