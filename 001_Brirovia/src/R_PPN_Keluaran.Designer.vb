<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class R_PPN_Keluaran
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(R_PPN_Keluaran))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnExportLain = New System.Windows.Forms.Button
        Me.btnDetail = New System.Windows.Forms.Button
        Me.btnExportLT = New System.Windows.Forms.Button
        Me.btnGabungan = New System.Windows.Forms.Button
        Me.btnGabunganDetail = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.dtSampai = New System.Windows.Forms.DateTimePicker
        Me.dtDari = New System.Windows.Forms.DateTimePicker
        Me.btnExport = New System.Windows.Forms.Button
        Me.btnList = New System.Windows.Forms.Button
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.CR = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.btnLayout = New System.Windows.Forms.Button
        Me.ExportFolder = New System.Windows.Forms.FolderBrowserDialog
        Me.PB = New System.Windows.Forms.ProgressBar
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.btnExportLain)
        Me.GroupBox1.Controls.Add(Me.btnDetail)
        Me.GroupBox1.Controls.Add(Me.btnExportLT)
        Me.GroupBox1.Controls.Add(Me.btnGabungan)
        Me.GroupBox1.Controls.Add(Me.btnGabunganDetail)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.dtSampai)
        Me.GroupBox1.Controls.Add(Me.dtDari)
        Me.GroupBox1.Controls.Add(Me.btnExport)
        Me.GroupBox1.Controls.Add(Me.btnList)
        Me.GroupBox1.Location = New System.Drawing.Point(2, -3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(132, 529)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'btnExportLain
        '
        Me.btnExportLain.BackColor = System.Drawing.SystemColors.Control
        Me.btnExportLain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExportLain.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExportLain.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportLain.ForeColor = System.Drawing.Color.Black
        Me.btnExportLain.Image = CType(resources.GetObject("btnExportLain.Image"), System.Drawing.Image)
        Me.btnExportLain.Location = New System.Drawing.Point(13, 377)
        Me.btnExportLain.Name = "btnExportLain"
        Me.btnExportLain.Size = New System.Drawing.Size(109, 48)
        Me.btnExportLain.TabIndex = 277
        Me.btnExportLain.Text = "Export Lain Lain"
        Me.btnExportLain.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExportLain.UseVisualStyleBackColor = True
        '
        'btnDetail
        '
        Me.btnDetail.BackColor = System.Drawing.SystemColors.Control
        Me.btnDetail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDetail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDetail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDetail.ForeColor = System.Drawing.Color.Black
        Me.btnDetail.Image = CType(resources.GetObject("btnDetail.Image"), System.Drawing.Image)
        Me.btnDetail.Location = New System.Drawing.Point(13, 476)
        Me.btnDetail.Name = "btnDetail"
        Me.btnDetail.Size = New System.Drawing.Size(109, 39)
        Me.btnDetail.TabIndex = 276
        Me.btnDetail.Text = "PPN keluaran Detail"
        Me.btnDetail.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDetail.UseVisualStyleBackColor = True
        Me.btnDetail.Visible = False
        '
        'btnExportLT
        '
        Me.btnExportLT.BackColor = System.Drawing.SystemColors.Control
        Me.btnExportLT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExportLT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExportLT.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportLT.ForeColor = System.Drawing.Color.Black
        Me.btnExportLT.Image = CType(resources.GetObject("btnExportLT.Image"), System.Drawing.Image)
        Me.btnExportLT.Location = New System.Drawing.Point(13, 323)
        Me.btnExportLT.Name = "btnExportLT"
        Me.btnExportLT.Size = New System.Drawing.Size(109, 48)
        Me.btnExportLT.TabIndex = 275
        Me.btnExportLT.Text = "Export Lawan Transaksi"
        Me.btnExportLT.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExportLT.UseVisualStyleBackColor = True
        '
        'btnGabungan
        '
        Me.btnGabungan.BackColor = System.Drawing.SystemColors.Control
        Me.btnGabungan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGabungan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGabungan.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGabungan.ForeColor = System.Drawing.Color.Black
        Me.btnGabungan.Image = CType(resources.GetObject("btnGabungan.Image"), System.Drawing.Image)
        Me.btnGabungan.Location = New System.Drawing.Point(13, 158)
        Me.btnGabungan.Name = "btnGabungan"
        Me.btnGabungan.Size = New System.Drawing.Size(109, 48)
        Me.btnGabungan.TabIndex = 274
        Me.btnGabungan.Text = "Faktur Pajak Gabungan"
        Me.btnGabungan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGabungan.UseVisualStyleBackColor = True
        '
        'btnGabunganDetail
        '
        Me.btnGabunganDetail.BackColor = System.Drawing.SystemColors.Control
        Me.btnGabunganDetail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGabunganDetail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGabunganDetail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGabunganDetail.ForeColor = System.Drawing.Color.Black
        Me.btnGabunganDetail.Image = CType(resources.GetObject("btnGabunganDetail.Image"), System.Drawing.Image)
        Me.btnGabunganDetail.Location = New System.Drawing.Point(13, 212)
        Me.btnGabunganDetail.Name = "btnGabunganDetail"
        Me.btnGabunganDetail.Size = New System.Drawing.Size(109, 60)
        Me.btnGabunganDetail.TabIndex = 273
        Me.btnGabunganDetail.Text = "Faktur Pajak Gabungan Detail"
        Me.btnGabunganDetail.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGabunganDetail.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 272
        Me.Label1.Text = "Sampai :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 271
        Me.Label4.Text = "Periode :"
        '
        'dtSampai
        '
        Me.dtSampai.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtSampai.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtSampai.Location = New System.Drawing.Point(13, 76)
        Me.dtSampai.Name = "dtSampai"
        Me.dtSampai.Size = New System.Drawing.Size(106, 22)
        Me.dtSampai.TabIndex = 270
        '
        'dtDari
        '
        Me.dtDari.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDari.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDari.Location = New System.Drawing.Point(13, 32)
        Me.dtDari.Name = "dtDari"
        Me.dtDari.Size = New System.Drawing.Size(106, 22)
        Me.dtDari.TabIndex = 269
        '
        'btnExport
        '
        Me.btnExport.BackColor = System.Drawing.SystemColors.Control
        Me.btnExport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExport.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.ForeColor = System.Drawing.Color.Black
        Me.btnExport.Image = CType(resources.GetObject("btnExport.Image"), System.Drawing.Image)
        Me.btnExport.Location = New System.Drawing.Point(13, 278)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(109, 39)
        Me.btnExport.TabIndex = 268
        Me.btnExport.Text = "Export CSV"
        Me.btnExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnList
        '
        Me.btnList.BackColor = System.Drawing.SystemColors.Control
        Me.btnList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnList.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnList.ForeColor = System.Drawing.Color.Black
        Me.btnList.Image = CType(resources.GetObject("btnList.Image"), System.Drawing.Image)
        Me.btnList.Location = New System.Drawing.Point(13, 113)
        Me.btnList.Name = "btnList"
        Me.btnList.Size = New System.Drawing.Size(109, 39)
        Me.btnList.TabIndex = 149
        Me.btnList.Text = "Rekap PPN keluaran"
        Me.btnList.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnList.UseVisualStyleBackColor = True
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
        Me.CR.Location = New System.Drawing.Point(140, 5)
        Me.CR.Name = "CR"
        Me.CR.SelectionFormula = ""
        Me.CR.ShowRefreshButton = False
        Me.CR.Size = New System.Drawing.Size(880, 511)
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
        'PB
        '
        Me.PB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PB.Location = New System.Drawing.Point(140, 516)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(880, 10)
        Me.PB.TabIndex = 151
        '
        'R_PPN_Keluaran
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1020, 528)
        Me.Controls.Add(Me.PB)
        Me.Controls.Add(Me.btnLayout)
        Me.Controls.Add(Me.CR)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "R_PPN_Keluaran"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Rekap PPN Keluaran"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnList As System.Windows.Forms.Button
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents CR As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents btnLayout As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtSampai As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtDari As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnGabunganDetail As System.Windows.Forms.Button
    Friend WithEvents btnGabungan As System.Windows.Forms.Button
    Friend WithEvents ExportFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnExportLT As System.Windows.Forms.Button
    Friend WithEvents btnDetail As System.Windows.Forms.Button
    Friend WithEvents btnExportLain As System.Windows.Forms.Button
    Friend WithEvents PB As System.Windows.Forms.ProgressBar
End Class
