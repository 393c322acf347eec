<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class R_Sales_Sumaries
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
        Me.dtDari = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtSampai = New System.Windows.Forms.DateTimePicker()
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
        Me.Label1.Text = "Dari"
        '
        'dtDari
        '
        Me.dtDari.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtDari.Location = New System.Drawing.Point(56, 12)
        Me.dtDari.Name = "dtDari"
        Me.dtDari.Size = New System.Drawing.Size(100, 20)
        Me.dtDari.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(166, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 20)
        Me.Label2.Text = "Sampai"
        '
        'dtSampai
        '
        Me.dtSampai.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtSampai.Location = New System.Drawing.Point(220, 12)
        Me.dtSampai.Name = "dtSampai"
        Me.dtSampai.Size = New System.Drawing.Size(100, 20)
        Me.dtSampai.TabIndex = 3
        '
        'btnPreview
        '
        Me.btnPreview.Location = New System.Drawing.Point(332, 10)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(90, 25)
        Me.btnPreview.TabIndex = 4
        Me.btnPreview.Text = "Preview"
        '
        'CR
        '
        Me.CR.ActiveViewIndex = -1
        Me.CR.DisplayGroupTree = False
        Me.CR.Location = New System.Drawing.Point(0, 44)
        Me.CR.Name = "CR"
        Me.CR.Size = New System.Drawing.Size(934, 498)
        Me.CR.TabIndex = 5
        Me.CR.Anchor = CType(15, System.Windows.Forms.AnchorStyles)
        Me.CR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'R_Sales_Sumaries
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(934, 542)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtDari)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtSampai)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.CR)
        Me.KeyPreview = True
        Me.Name = "R_Sales_Sumaries"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Laporan Penjualan Sumaries"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtDari As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtSampai As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents CR As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
End Class
