<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class R_Sales_Customer_Extended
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(R_Sales_Customer_Extended))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnKecamatan = New System.Windows.Forms.Button()
        Me.btnKelurahan = New System.Windows.Forms.Button()
        Me.btnKabupaten = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtSampai = New System.Windows.Forms.DateTimePicker()
        Me.dtDari = New System.Windows.Forms.DateTimePicker()
        Me.chkAllJenis = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboJenis = New System.Windows.Forms.ComboBox()
        Me.btnAll = New System.Windows.Forms.Button()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.CR = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.btnLayout = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.btnKecamatan)
        Me.GroupBox1.Controls.Add(Me.btnKelurahan)
        Me.GroupBox1.Controls.Add(Me.btnKabupaten)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.dtSampai)
        Me.GroupBox1.Controls.Add(Me.dtDari)
        Me.GroupBox1.Controls.Add(Me.chkAllJenis)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cboJenis)
        Me.GroupBox1.Controls.Add(Me.btnAll)
        Me.GroupBox1.Location = New System.Drawing.Point(2, -3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(164, 529)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'btnKecamatan
        '
        Me.btnKecamatan.BackColor = System.Drawing.SystemColors.Control
        Me.btnKecamatan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnKecamatan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnKecamatan.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnKecamatan.ForeColor = System.Drawing.Color.Black
        Me.btnKecamatan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnKecamatan.Location = New System.Drawing.Point(9, 250)
        Me.btnKecamatan.Name = "btnKecamatan"
        Me.btnKecamatan.Size = New System.Drawing.Size(149, 30)
        Me.btnKecamatan.TabIndex = 262
        Me.btnKecamatan.Text = "Level Kecamatan"
        Me.btnKecamatan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnKecamatan.UseVisualStyleBackColor = True
        '
        'btnKelurahan
        '
        Me.btnKelurahan.BackColor = System.Drawing.SystemColors.Control
        Me.btnKelurahan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnKelurahan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnKelurahan.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnKelurahan.ForeColor = System.Drawing.Color.Black
        Me.btnKelurahan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnKelurahan.Location = New System.Drawing.Point(11, 286)
        Me.btnKelurahan.Name = "btnKelurahan"
        Me.btnKelurahan.Size = New System.Drawing.Size(147, 30)
        Me.btnKelurahan.TabIndex = 261
        Me.btnKelurahan.Text = "Level Kelurahan"
        Me.btnKelurahan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnKelurahan.UseVisualStyleBackColor = True
        '
        'btnKabupaten
        '
        Me.btnKabupaten.BackColor = System.Drawing.SystemColors.Control
        Me.btnKabupaten.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnKabupaten.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnKabupaten.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnKabupaten.ForeColor = System.Drawing.Color.Black
        Me.btnKabupaten.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnKabupaten.Location = New System.Drawing.Point(9, 214)
        Me.btnKabupaten.Name = "btnKabupaten"
        Me.btnKabupaten.Size = New System.Drawing.Size(149, 30)
        Me.btnKabupaten.TabIndex = 260
        Me.btnKabupaten.Text = "Level Kabupaten/Kota"
        Me.btnKabupaten.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnKabupaten.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 259
        Me.Label1.Text = "Sampai :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 258
        Me.Label4.Text = "Periode :"
        '
        'dtSampai
        '
        Me.dtSampai.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtSampai.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtSampai.Location = New System.Drawing.Point(9, 76)
        Me.dtSampai.Name = "dtSampai"
        Me.dtSampai.Size = New System.Drawing.Size(149, 22)
        Me.dtSampai.TabIndex = 257
        '
        'dtDari
        '
        Me.dtDari.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDari.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDari.Location = New System.Drawing.Point(9, 32)
        Me.dtDari.Name = "dtDari"
        Me.dtDari.Size = New System.Drawing.Size(149, 22)
        Me.dtDari.TabIndex = 256
        '
        'chkAllJenis
        '
        Me.chkAllJenis.AutoSize = True
        Me.chkAllJenis.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAllJenis.Location = New System.Drawing.Point(10, 155)
        Me.chkAllJenis.Name = "chkAllJenis"
        Me.chkAllJenis.Size = New System.Drawing.Size(88, 17)
        Me.chkAllJenis.TabIndex = 253
        Me.chkAllJenis.Text = "Semua Jenis"
        Me.chkAllJenis.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 151
        Me.Label3.Text = "Jenis :"
        '
        'cboJenis
        '
        Me.cboJenis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboJenis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboJenis.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboJenis.FormattingEnabled = True
        Me.cboJenis.Location = New System.Drawing.Point(10, 128)
        Me.cboJenis.Name = "cboJenis"
        Me.cboJenis.Size = New System.Drawing.Size(146, 21)
        Me.cboJenis.TabIndex = 150
        '
        'btnAll
        '
        Me.btnAll.BackColor = System.Drawing.SystemColors.Control
        Me.btnAll.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAll.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAll.ForeColor = System.Drawing.Color.Black
        Me.btnAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAll.Location = New System.Drawing.Point(9, 178)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(149, 30)
        Me.btnAll.TabIndex = 149
        Me.btnAll.Text = "Tampilkan Semua"
        Me.btnAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAll.UseVisualStyleBackColor = True
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'CR
        '
        Me.CR.ActiveViewIndex = -1
        Me.CR.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CR.DisplayGroupTree = False
        Me.CR.Location = New System.Drawing.Point(172, 5)
        Me.CR.Name = "CR"
        Me.CR.SelectionFormula = ""
        Me.CR.ShowRefreshButton = False
        Me.CR.Size = New System.Drawing.Size(848, 521)
        Me.CR.TabIndex = 148
        Me.CR.ViewTimeSelectionFormula = ""
        '
        'btnLayout
        '
        Me.btnLayout.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLayout.Location = New System.Drawing.Point(909, 8)
        Me.btnLayout.Name = "btnLayout"
        Me.btnLayout.Size = New System.Drawing.Size(99, 23)
        Me.btnLayout.TabIndex = 150
        Me.btnLayout.Text = "Ubah Laporan"
        Me.btnLayout.UseVisualStyleBackColor = True
        '
        'R_Sales_Customer_Extended
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1020, 528)
        Me.Controls.Add(Me.btnLayout)
        Me.Controls.Add(Me.CR)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "R_Sales_Customer_Extended"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Sales Customer Extended"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAll As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboJenis As System.Windows.Forms.ComboBox
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents CR As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents chkAllJenis As System.Windows.Forms.CheckBox
    Friend WithEvents btnKabupaten As System.Windows.Forms.Button
    Friend WithEvents btnKelurahan As System.Windows.Forms.Button
    Friend WithEvents btnKecamatan As System.Windows.Forms.Button
    Friend WithEvents btnLayout As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtSampai As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtDari As System.Windows.Forms.DateTimePicker
End Class
