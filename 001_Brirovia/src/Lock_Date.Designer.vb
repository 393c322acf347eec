<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Lock_Date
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
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.BackgroundInsert = New System.ComponentModel.BackgroundWorker()
        Me.TimerInsert = New System.Windows.Forms.Timer(Me.components)
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.grpUbahPassword = New System.Windows.Forms.GroupBox()
        Me.PswBaru2Txt = New System.Windows.Forms.TextBox()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.btnSavePassword = New System.Windows.Forms.Button()
        Me.PswBaruTxt = New System.Windows.Forms.TextBox()
        Me.PswLamaTxt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnLock = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtTanggal = New System.Windows.Forms.DateTimePicker()
        Me.btnChangePassword = New System.Windows.Forms.Button()
        Me.grpUbahPassword.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'BackgroundInsert
        '
        Me.BackgroundInsert.WorkerReportsProgress = True
        '
        'TimerInsert
        '
        Me.TimerInsert.Interval = 5000
        '
        'txtPassword
        '
        Me.txtPassword.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(160, 50)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(180, 23)
        Me.txtPassword.TabIndex = 186
        '
        'grpUbahPassword
        '
        Me.grpUbahPassword.Controls.Add(Me.PswBaru2Txt)
        Me.grpUbahPassword.Controls.Add(Me.Label112)
        Me.grpUbahPassword.Controls.Add(Me.btnSavePassword)
        Me.grpUbahPassword.Controls.Add(Me.PswBaruTxt)
        Me.grpUbahPassword.Controls.Add(Me.PswLamaTxt)
        Me.grpUbahPassword.Controls.Add(Me.Label1)
        Me.grpUbahPassword.Controls.Add(Me.Label114)
        Me.grpUbahPassword.Location = New System.Drawing.Point(12, 154)
        Me.grpUbahPassword.Name = "grpUbahPassword"
        Me.grpUbahPassword.Size = New System.Drawing.Size(354, 162)
        Me.grpUbahPassword.TabIndex = 289
        Me.grpUbahPassword.TabStop = False
        Me.grpUbahPassword.Text = "Ubah Password Kunci/Tutup Transaksi"
        Me.grpUbahPassword.Visible = False
        '
        'PswBaru2Txt
        '
        Me.PswBaru2Txt.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PswBaru2Txt.Location = New System.Drawing.Point(127, 80)
        Me.PswBaru2Txt.Name = "PswBaru2Txt"
        Me.PswBaru2Txt.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PswBaru2Txt.Size = New System.Drawing.Size(213, 23)
        Me.PswBaru2Txt.TabIndex = 185
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(19, 83)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(84, 15)
        Me.Label112.TabIndex = 187
        Me.Label112.Text = "Password Baru"
        '
        'btnSavePassword
        '
        Me.btnSavePassword.AutoSize = True
        Me.btnSavePassword.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSavePassword.Location = New System.Drawing.Point(127, 109)
        Me.btnSavePassword.Name = "btnSavePassword"
        Me.btnSavePassword.Size = New System.Drawing.Size(213, 33)
        Me.btnSavePassword.TabIndex = 186
        Me.btnSavePassword.Text = "Ubah"
        '
        'PswBaruTxt
        '
        Me.PswBaruTxt.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PswBaruTxt.Location = New System.Drawing.Point(127, 51)
        Me.PswBaruTxt.Name = "PswBaruTxt"
        Me.PswBaruTxt.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PswBaruTxt.Size = New System.Drawing.Size(213, 23)
        Me.PswBaruTxt.TabIndex = 184
        '
        'PswLamaTxt
        '
        Me.PswLamaTxt.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PswLamaTxt.Location = New System.Drawing.Point(127, 21)
        Me.PswLamaTxt.Name = "PswLamaTxt"
        Me.PswLamaTxt.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PswLamaTxt.Size = New System.Drawing.Size(213, 23)
        Me.PswLamaTxt.TabIndex = 183
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 15)
        Me.Label1.TabIndex = 182
        Me.Label1.Text = "Password Baru"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.Location = New System.Drawing.Point(19, 24)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(89, 15)
        Me.Label114.TabIndex = 181
        Me.Label114.Text = "Password Lama"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnChangePassword)
        Me.GroupBox1.Controls.Add(Me.dtTanggal)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.btnLock)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtPassword)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(354, 127)
        Me.GroupBox1.TabIndex = 290
        Me.GroupBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(19, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 15)
        Me.Label4.TabIndex = 181
        Me.Label4.Text = "Password"
        '
        'btnLock
        '
        Me.btnLock.AutoSize = True
        Me.btnLock.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLock.Location = New System.Drawing.Point(160, 79)
        Me.btnLock.Name = "btnLock"
        Me.btnLock.Size = New System.Drawing.Size(180, 33)
        Me.btnLock.TabIndex = 186
        Me.btnLock.Text = "Proses"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(19, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(123, 15)
        Me.Label2.TabIndex = 187
        Me.Label2.Text = "Kunci Sampai Tanggal"
        '
        'dtTanggal
        '
        Me.dtTanggal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTanggal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtTanggal.Location = New System.Drawing.Point(160, 19)
        Me.dtTanggal.Name = "dtTanggal"
        Me.dtTanggal.Size = New System.Drawing.Size(180, 25)
        Me.dtTanggal.TabIndex = 188
        '
        'btnChangePassword
        '
        Me.btnChangePassword.AutoSize = True
        Me.btnChangePassword.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChangePassword.Location = New System.Drawing.Point(22, 79)
        Me.btnChangePassword.Name = "btnChangePassword"
        Me.btnChangePassword.Size = New System.Drawing.Size(132, 33)
        Me.btnChangePassword.TabIndex = 189
        Me.btnChangePassword.Text = "Ubah Password"
        '
        'Lock_Date
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(379, 326)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpUbahPassword)
        Me.DoubleBuffered = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Lock_Date"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kunci/Tutup Transaksi"
        Me.grpUbahPassword.ResumeLayout(False)
        Me.grpUbahPassword.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents BackgroundInsert As System.ComponentModel.BackgroundWorker
    Friend WithEvents TimerInsert As System.Windows.Forms.Timer
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents grpUbahPassword As System.Windows.Forms.GroupBox
    Friend WithEvents PswBaru2Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents btnSavePassword As System.Windows.Forms.Button
    Friend WithEvents PswBaruTxt As System.Windows.Forms.TextBox
    Friend WithEvents PswLamaTxt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnLock As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtTanggal As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnChangePassword As System.Windows.Forms.Button
End Class
