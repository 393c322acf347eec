<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class R_Stock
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(R_Stock))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnStock_Without_Location = New System.Windows.Forms.Button()
        Me.btnStockFisik = New System.Windows.Forms.Button()
        Me.btnStock_Awal = New System.Windows.Forms.Button()
        Me.chkEmpty = New System.Windows.Forms.CheckBox()
        Me.chkAllJenis = New System.Windows.Forms.CheckBox()
        Me.chkAllLocation = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboLocation = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboJenis = New System.Windows.Forms.ComboBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.CR = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.btnLayout = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.btnStock_Without_Location)
        Me.GroupBox1.Controls.Add(Me.btnStockFisik)
        Me.GroupBox1.Controls.Add(Me.btnStock_Awal)
        Me.GroupBox1.Controls.Add(Me.chkEmpty)
        Me.GroupBox1.Controls.Add(Me.chkAllJenis)
        Me.GroupBox1.Controls.Add(Me.chkAllLocation)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cboLocation)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cboJenis)
        Me.GroupBox1.Controls.Add(Me.btnRefresh)
        Me.GroupBox1.Location = New System.Drawing.Point(2, -3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(132, 529)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'btnStock_Without_Location
        '
        Me.btnStock_Without_Location.BackColor = System.Drawing.SystemColors.Control
        Me.btnStock_Without_Location.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStock_Without_Location.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStock_Without_Location.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStock_Without_Location.ForeColor = System.Drawing.Color.Black
        Me.btnStock_Without_Location.Image = CType(resources.GetObject("btnStock_Without_Location.Image"), System.Drawing.Image)
        Me.btnStock_Without_Location.Location = New System.Drawing.Point(8, 317)
        Me.btnStock_Without_Location.Name = "btnStock_Without_Location"
        Me.btnStock_Without_Location.Size = New System.Drawing.Size(119, 50)
        Me.btnStock_Without_Location.TabIndex = 257
        Me.btnStock_Without_Location.Text = "Tampilkan Stock Gabungan Semua Lokasi"
        Me.btnStock_Without_Location.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStock_Without_Location.UseVisualStyleBackColor = True
        '
        'btnStockFisik
        '
        Me.btnStockFisik.BackColor = System.Drawing.SystemColors.Control
        Me.btnStockFisik.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStockFisik.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStockFisik.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStockFisik.ForeColor = System.Drawing.Color.Black
        Me.btnStockFisik.Image = CType(resources.GetObject("btnStockFisik.Image"), System.Drawing.Image)
        Me.btnStockFisik.Location = New System.Drawing.Point(8, 418)
        Me.btnStockFisik.Name = "btnStockFisik"
        Me.btnStockFisik.Size = New System.Drawing.Size(119, 52)
        Me.btnStockFisik.TabIndex = 256
        Me.btnStockFisik.Text = "Lembar Perhitungan Stock Fisik"
        Me.btnStockFisik.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStockFisik.UseVisualStyleBackColor = True
        '
        'btnStock_Awal
        '
        Me.btnStock_Awal.BackColor = System.Drawing.SystemColors.Control
        Me.btnStock_Awal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStock_Awal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStock_Awal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStock_Awal.ForeColor = System.Drawing.Color.Black
        Me.btnStock_Awal.Image = CType(resources.GetObject("btnStock_Awal.Image"), System.Drawing.Image)
        Me.btnStock_Awal.Location = New System.Drawing.Point(7, 373)
        Me.btnStock_Awal.Name = "btnStock_Awal"
        Me.btnStock_Awal.Size = New System.Drawing.Size(119, 39)
        Me.btnStock_Awal.TabIndex = 255
        Me.btnStock_Awal.Text = "Stock Awal"
        Me.btnStock_Awal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStock_Awal.UseVisualStyleBackColor = True
        '
        'chkEmpty
        '
        Me.chkEmpty.AutoEllipsis = True
        Me.chkEmpty.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmpty.Location = New System.Drawing.Point(6, 161)
        Me.chkEmpty.Name = "chkEmpty"
        Me.chkEmpty.Size = New System.Drawing.Size(119, 43)
        Me.chkEmpty.TabIndex = 254
        Me.chkEmpty.Text = "Tampilkan Stock Kosong Tanpa Transaksi"
        Me.chkEmpty.UseVisualStyleBackColor = True
        '
        'chkAllJenis
        '
        Me.chkAllJenis.AutoSize = True
        Me.chkAllJenis.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAllJenis.Location = New System.Drawing.Point(6, 138)
        Me.chkAllJenis.Name = "chkAllJenis"
        Me.chkAllJenis.Size = New System.Drawing.Size(88, 17)
        Me.chkAllJenis.TabIndex = 253
        Me.chkAllJenis.Text = "Semua Jenis"
        Me.chkAllJenis.UseVisualStyleBackColor = True
        '
        'chkAllLocation
        '
        Me.chkAllLocation.AutoSize = True
        Me.chkAllLocation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAllLocation.Location = New System.Drawing.Point(6, 64)
        Me.chkAllLocation.Name = "chkAllLocation"
        Me.chkAllLocation.Size = New System.Drawing.Size(95, 17)
        Me.chkAllLocation.TabIndex = 252
        Me.chkAllLocation.Text = "Semua Lokasi"
        Me.chkAllLocation.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 251
        Me.Label2.Text = "Lokasi :"
        '
        'cboLocation
        '
        Me.cboLocation.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboLocation.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLocation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLocation.FormattingEnabled = True
        Me.cboLocation.Location = New System.Drawing.Point(6, 37)
        Me.cboLocation.Name = "cboLocation"
        Me.cboLocation.Size = New System.Drawing.Size(120, 21)
        Me.cboLocation.TabIndex = 250
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 95)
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
        Me.cboJenis.Location = New System.Drawing.Point(6, 111)
        Me.cboJenis.Name = "cboJenis"
        Me.cboJenis.Size = New System.Drawing.Size(120, 21)
        Me.cboJenis.TabIndex = 150
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.SystemColors.Control
        Me.btnRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRefresh.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.ForeColor = System.Drawing.Color.Black
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Location = New System.Drawing.Point(7, 272)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(119, 39)
        Me.btnRefresh.TabIndex = 149
        Me.btnRefresh.Text = "Tampilkan Stock"
        Me.btnRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'CR
        '
        Me.CR.ActiveViewIndex = -1
        Me.CR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.CR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CR.DisplayGroupTree = False
        Me.CR.Location = New System.Drawing.Point(140, 5)
        Me.CR.Name = "CR"
        Me.CR.SelectionFormula = ""
        Me.CR.ShowRefreshButton = False
        Me.CR.Size = New System.Drawing.Size(880, 521)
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
        'R_Stock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1020, 528)
        Me.Controls.Add(Me.btnLayout)
        Me.Controls.Add(Me.CR)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "R_Stock"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Stock"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboJenis As System.Windows.Forms.ComboBox
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents chkAllLocation As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboLocation As System.Windows.Forms.ComboBox
    Friend WithEvents CR As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents chkAllJenis As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmpty As System.Windows.Forms.CheckBox
    Friend WithEvents btnStock_Awal As System.Windows.Forms.Button
    Friend WithEvents btnStockFisik As System.Windows.Forms.Button
    Friend WithEvents btnStock_Without_Location As System.Windows.Forms.Button
    Friend WithEvents btnLayout As System.Windows.Forms.Button
End Class
