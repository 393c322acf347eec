<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class R_Daftar_Produk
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
        Me.cboJenis = New System.Windows.Forms.ComboBox()
        Me.chkAllJenis = New System.Windows.Forms.CheckBox()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.CR = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 20)
        Me.Label1.Text = "Jenis"
        '
        'cboJenis
        '
        Me.cboJenis.Location = New System.Drawing.Point(56, 12)
        Me.cboJenis.Name = "cboJenis"
        Me.cboJenis.Size = New System.Drawing.Size(200, 21)
        Me.cboJenis.TabIndex = 1
        Me.cboJenis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'chkAllJenis
        '
        Me.chkAllJenis.Location = New System.Drawing.Point(266, 12)
        Me.chkAllJenis.Name = "chkAllJenis"
        Me.chkAllJenis.Size = New System.Drawing.Size(110, 20)
        Me.chkAllJenis.TabIndex = 2
        Me.chkAllJenis.Text = "Semua Jenis"
        '
        'btnPreview
        '
        Me.btnPreview.Location = New System.Drawing.Point(376, 10)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(90, 25)
        Me.btnPreview.TabIndex = 3
        Me.btnPreview.Text = "Preview"
        '
        'CR
        '
        Me.CR.ActiveViewIndex = -1
        Me.CR.DisplayGroupTree = False
        Me.CR.Location = New System.Drawing.Point(0, 44)
        Me.CR.Name = "CR"
        Me.CR.Size = New System.Drawing.Size(934, 498)
        Me.CR.TabIndex = 4
        Me.CR.Anchor = CType(15, System.Windows.Forms.AnchorStyles)
        Me.CR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'R_Daftar_Produk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(934, 542)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboJenis)
        Me.Controls.Add(Me.chkAllJenis)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.CR)
        Me.KeyPreview = True
        Me.Name = "R_Daftar_Produk"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Daftar Produk"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboJenis As System.Windows.Forms.ComboBox
    Friend WithEvents chkAllJenis As System.Windows.Forms.CheckBox
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents CR As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
End Class
