<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Reports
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
        Me.CR = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.lblReport = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtDari = New System.Windows.Forms.DateTimePicker()
        Me.lblSampai = New System.Windows.Forms.Label()
        Me.dtSampai = New System.Windows.Forms.DateTimePicker()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.grpDetail = New System.Windows.Forms.GroupBox()
        Me.txtKode = New System.Windows.Forms.TextBox()
        Me.txtNama = New System.Windows.Forms.TextBox()
        Me.btnCari = New System.Windows.Forms.Button()
        Me.btnLayout = New System.Windows.Forms.Button()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.GroupBox.SuspendLayout()
        Me.grpDetail.SuspendLayout()
        Me.SuspendLayout()
        '
        'CR
        '
        Me.CR.ActiveViewIndex = -1
        Me.CR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CR.DisplayGroupTree = False
        Me.CR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CR.Name = "CR"
        Me.CR.TabIndex = 1
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.lblReport)
        Me.GroupBox.Controls.Add(Me.Label1)
        Me.GroupBox.Controls.Add(Me.dtDari)
        Me.GroupBox.Controls.Add(Me.lblSampai)
        Me.GroupBox.Controls.Add(Me.dtSampai)
        Me.GroupBox.Controls.Add(Me.btnPreview)
        Me.GroupBox.Controls.Add(Me.grpDetail)
        Me.GroupBox.Controls.Add(Me.btnLayout)
        Me.GroupBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(934, 60)
        Me.GroupBox.TabIndex = 0
        Me.GroupBox.TabStop = False
        '
        'lblReport
        '
        Me.lblReport.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblReport.Location = New System.Drawing.Point(8, 12)
        Me.lblReport.Name = "lblReport"
        Me.lblReport.Size = New System.Drawing.Size(330, 18)
        Me.lblReport.Text = "Report"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 18)
        Me.Label1.Text = "Dari"
        '
        'dtDari
        '
        Me.dtDari.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtDari.Location = New System.Drawing.Point(48, 33)
        Me.dtDari.Name = "dtDari"
        Me.dtDari.Size = New System.Drawing.Size(100, 20)
        Me.dtDari.TabIndex = 0
        '
        'lblSampai
        '
        Me.lblSampai.Location = New System.Drawing.Point(154, 36)
        Me.lblSampai.Name = "lblSampai"
        Me.lblSampai.Size = New System.Drawing.Size(46, 18)
        Me.lblSampai.Text = "Sampai"
        '
        'dtSampai
        '
        Me.dtSampai.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtSampai.Location = New System.Drawing.Point(202, 33)
        Me.dtSampai.Name = "dtSampai"
        Me.dtSampai.Size = New System.Drawing.Size(100, 20)
        Me.dtSampai.TabIndex = 1
        '
        'btnPreview
        '
        Me.btnPreview.Location = New System.Drawing.Point(310, 31)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(80, 24)
        Me.btnPreview.TabIndex = 2
        Me.btnPreview.Text = "Preview"
        '
        'grpDetail
        '
        Me.grpDetail.Controls.Add(Me.txtKode)
        Me.grpDetail.Controls.Add(Me.txtNama)
        Me.grpDetail.Controls.Add(Me.btnCari)
        Me.grpDetail.Location = New System.Drawing.Point(400, 8)
        Me.grpDetail.Name = "grpDetail"
        Me.grpDetail.Size = New System.Drawing.Size(410, 48)
        Me.grpDetail.TabIndex = 3
        Me.grpDetail.TabStop = False
        Me.grpDetail.Text = "Kode"
        Me.grpDetail.Visible = False
        '
        'txtKode
        '
        Me.txtKode.Location = New System.Drawing.Point(8, 18)
        Me.txtKode.Name = "txtKode"
        Me.txtKode.Size = New System.Drawing.Size(100, 20)
        Me.txtKode.TabIndex = 0
        '
        'txtNama
        '
        Me.txtNama.Location = New System.Drawing.Point(112, 18)
        Me.txtNama.Name = "txtNama"
        Me.txtNama.ReadOnly = True
        Me.txtNama.Size = New System.Drawing.Size(220, 20)
        Me.txtNama.TabStop = False
        '
        'btnCari
        '
        Me.btnCari.Location = New System.Drawing.Point(338, 16)
        Me.btnCari.Name = "btnCari"
        Me.btnCari.Size = New System.Drawing.Size(64, 24)
        Me.btnCari.TabIndex = 1
        Me.btnCari.Text = "Cari (F5)"
        '
        'btnLayout
        '
        Me.btnLayout.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLayout.Location = New System.Drawing.Point(826, 31)
        Me.btnLayout.Name = "btnLayout"
        Me.btnLayout.Size = New System.Drawing.Size(99, 24)
        Me.btnLayout.TabIndex = 4
        Me.btnLayout.Text = "Ubah Laporan"
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        '
        'Reports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(934, 542)
        Me.Controls.Add(Me.CR)
        Me.Controls.Add(Me.GroupBox)
        Me.DoubleBuffered = True
        Me.Name = "Reports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Report"
        Me.grpDetail.ResumeLayout(False)
        Me.grpDetail.PerformLayout()
        Me.GroupBox.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents CR As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents lblReport As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtDari As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblSampai As System.Windows.Forms.Label
    Friend WithEvents dtSampai As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents grpDetail As System.Windows.Forms.GroupBox
    Friend WithEvents txtKode As System.Windows.Forms.TextBox
    Friend WithEvents txtNama As System.Windows.Forms.TextBox
    Friend WithEvents btnCari As System.Windows.Forms.Button
    Friend WithEvents btnLayout As System.Windows.Forms.Button
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
End Class
