<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Member_Generator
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Member_Generator))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Head = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Foot = New System.Windows.Forms.Panel()
        Me.PB = New System.Windows.Forms.ProgressBar()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.CR = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.txtSeriAwal = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSeriAkhir = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtJumlah = New System.Windows.Forms.TextBox()
        Me.btnProses = New System.Windows.Forms.Button()
        Me.btnLayout = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFront = New System.Windows.Forms.TextBox()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.Head.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Foot.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(113, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(297, 37)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Proses Cetak Member"
        '
        'Head
        '
        Me.Head.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Head.Controls.Add(Me.Label12)
        Me.Head.Controls.Add(Me.Label2)
        Me.Head.Controls.Add(Me.PictureBox2)
        Me.Head.Dock = System.Windows.Forms.DockStyle.Top
        Me.Head.Location = New System.Drawing.Point(0, 0)
        Me.Head.Name = "Head"
        Me.Head.Size = New System.Drawing.Size(976, 69)
        Me.Head.TabIndex = 14
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(117, 37)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(368, 17)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Form ini digunakan untuk mencetak tiket dalam jumlah banyak"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(15, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(65, 64)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'Foot
        '
        Me.Foot.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Foot.Controls.Add(Me.PB)
        Me.Foot.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Foot.Location = New System.Drawing.Point(0, 526)
        Me.Foot.Name = "Foot"
        Me.Foot.Size = New System.Drawing.Size(976, 31)
        Me.Foot.TabIndex = 176
        '
        'PB
        '
        Me.PB.Location = New System.Drawing.Point(3, 3)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(711, 12)
        Me.PB.TabIndex = 307
        '
        'btnPrint
        '
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPrint.Location = New System.Drawing.Point(103, 279)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(149, 37)
        Me.btnPrint.TabIndex = 166
        Me.btnPrint.Text = "Print"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'CR
        '
        Me.CR.ActiveViewIndex = -1
        Me.CR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CR.DisplayGroupTree = False
        Me.CR.Location = New System.Drawing.Point(258, 75)
        Me.CR.Name = "CR"
        Me.CR.SelectionFormula = ""
        Me.CR.ShowRefreshButton = False
        Me.CR.Size = New System.Drawing.Size(718, 445)
        Me.CR.TabIndex = 177
        Me.CR.ViewTimeSelectionFormula = ""
        '
        'txtSeriAwal
        '
        Me.txtSeriAwal.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtSeriAwal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSeriAwal.Location = New System.Drawing.Point(106, 174)
        Me.txtSeriAwal.Name = "txtSeriAwal"
        Me.txtSeriAwal.Size = New System.Drawing.Size(146, 25)
        Me.txtSeriAwal.TabIndex = 293
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label4.Location = New System.Drawing.Point(13, 177)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 17)
        Me.Label4.TabIndex = 294
        Me.Label4.Text = "No.Seri Awal"
        '
        'txtSeriAkhir
        '
        Me.txtSeriAkhir.Enabled = False
        Me.txtSeriAkhir.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtSeriAkhir.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSeriAkhir.Location = New System.Drawing.Point(106, 205)
        Me.txtSeriAkhir.Name = "txtSeriAkhir"
        Me.txtSeriAkhir.Size = New System.Drawing.Size(146, 25)
        Me.txtSeriAkhir.TabIndex = 295
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(13, 208)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 17)
        Me.Label1.TabIndex = 296
        Me.Label1.Text = "No.Seri Akhir"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label15.Location = New System.Drawing.Point(13, 115)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(84, 17)
        Me.Label15.TabIndex = 303
        Me.Label15.Text = "Jumlah Cetak"
        '
        'txtJumlah
        '
        Me.txtJumlah.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtJumlah.Location = New System.Drawing.Point(106, 112)
        Me.txtJumlah.Name = "txtJumlah"
        Me.txtJumlah.Size = New System.Drawing.Size(146, 25)
        Me.txtJumlah.TabIndex = 302
        '
        'btnProses
        '
        Me.btnProses.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProses.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProses.Image = CType(resources.GetObject("btnProses.Image"), System.Drawing.Image)
        Me.btnProses.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnProses.Location = New System.Drawing.Point(103, 236)
        Me.btnProses.Name = "btnProses"
        Me.btnProses.Size = New System.Drawing.Size(70, 37)
        Me.btnProses.TabIndex = 306
        Me.btnProses.Text = "Proses"
        Me.btnProses.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnProses.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnProses.UseVisualStyleBackColor = True
        '
        'btnLayout
        '
        Me.btnLayout.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLayout.Location = New System.Drawing.Point(877, 75)
        Me.btnLayout.Name = "btnLayout"
        Me.btnLayout.Size = New System.Drawing.Size(99, 23)
        Me.btnLayout.TabIndex = 308
        Me.btnLayout.Text = "Ubah Laporan"
        Me.btnLayout.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPreview.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreview.Image = CType(resources.GetObject("btnPreview.Image"), System.Drawing.Image)
        Me.btnPreview.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPreview.Location = New System.Drawing.Point(182, 236)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(70, 37)
        Me.btnPreview.TabIndex = 309
        Me.btnPreview.Text = "Tampilkan"
        Me.btnPreview.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPreview.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(15, 146)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 17)
        Me.Label3.TabIndex = 310
        Me.Label3.Text = "Kode Depan"
        '
        'txtFront
        '
        Me.txtFront.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtFront.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFront.Location = New System.Drawing.Point(106, 143)
        Me.txtFront.Name = "txtFront"
        Me.txtFront.Size = New System.Drawing.Size(67, 25)
        Me.txtFront.TabIndex = 311
        '
        'btnExport
        '
        Me.btnExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExport.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.Image = CType(resources.GetObject("btnExport.Image"), System.Drawing.Image)
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExport.Location = New System.Drawing.Point(103, 322)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(149, 37)
        Me.btnExport.TabIndex = 312
        Me.btnExport.Text = "Export"
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'Member_Generator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(976, 557)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.txtFront)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.btnLayout)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnProses)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtJumlah)
        Me.Controls.Add(Me.txtSeriAkhir)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSeriAwal)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CR)
        Me.Controls.Add(Me.Foot)
        Me.Controls.Add(Me.Head)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Member_Generator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Buat Member Card"
        Me.TransparencyKey = System.Drawing.Color.White
        Me.Head.ResumeLayout(False)
        Me.Head.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Foot.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Head As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Foot As System.Windows.Forms.Panel
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents CR As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents txtSeriAwal As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSeriAkhir As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtJumlah As System.Windows.Forms.TextBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnProses As System.Windows.Forms.Button
    Friend WithEvents PB As System.Windows.Forms.ProgressBar
    Friend WithEvents btnLayout As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFront As System.Windows.Forms.TextBox
    Friend WithEvents btnExport As System.Windows.Forms.Button
End Class
