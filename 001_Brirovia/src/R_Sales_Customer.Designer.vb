<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class R_Sales_Customer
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtKodeCustomer = New System.Windows.Forms.TextBox()
        Me.txtNamaCustomer = New System.Windows.Forms.TextBox()
        Me.btnCariCustomer = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtKodeBarang = New System.Windows.Forms.TextBox()
        Me.txtNamaBarang = New System.Windows.Forms.TextBox()
        Me.btnCariBarang = New System.Windows.Forms.Button()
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
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 20)
        Me.Label3.Text = "Customer"
        '
        'txtKodeCustomer
        '
        Me.txtKodeCustomer.Location = New System.Drawing.Point(76, 42)
        Me.txtKodeCustomer.Name = "txtKodeCustomer"
        Me.txtKodeCustomer.Size = New System.Drawing.Size(90, 20)
        Me.txtKodeCustomer.TabIndex = 6
        '
        'txtNamaCustomer
        '
        Me.txtNamaCustomer.Location = New System.Drawing.Point(170, 42)
        Me.txtNamaCustomer.Name = "txtNamaCustomer"
        Me.txtNamaCustomer.Size = New System.Drawing.Size(180, 20)
        Me.txtNamaCustomer.TabIndex = 7
        Me.txtNamaCustomer.ReadOnly = True
        Me.txtNamaCustomer.TabStop = False
        '
        'btnCariCustomer
        '
        Me.btnCariCustomer.Location = New System.Drawing.Point(354, 40)
        Me.btnCariCustomer.Name = "btnCariCustomer"
        Me.btnCariCustomer.Size = New System.Drawing.Size(50, 25)
        Me.btnCariCustomer.TabIndex = 8
        Me.btnCariCustomer.Text = "Cari"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(420, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 20)
        Me.Label4.Text = "Barang"
        '
        'txtKodeBarang
        '
        Me.txtKodeBarang.Location = New System.Drawing.Point(474, 42)
        Me.txtKodeBarang.Name = "txtKodeBarang"
        Me.txtKodeBarang.Size = New System.Drawing.Size(90, 20)
        Me.txtKodeBarang.TabIndex = 10
        '
        'txtNamaBarang
        '
        Me.txtNamaBarang.Location = New System.Drawing.Point(568, 42)
        Me.txtNamaBarang.Name = "txtNamaBarang"
        Me.txtNamaBarang.Size = New System.Drawing.Size(200, 20)
        Me.txtNamaBarang.TabIndex = 11
        Me.txtNamaBarang.ReadOnly = True
        Me.txtNamaBarang.TabStop = False
        '
        'btnCariBarang
        '
        Me.btnCariBarang.Location = New System.Drawing.Point(772, 40)
        Me.btnCariBarang.Name = "btnCariBarang"
        Me.btnCariBarang.Size = New System.Drawing.Size(50, 25)
        Me.btnCariBarang.TabIndex = 12
        Me.btnCariBarang.Text = "Cari"
        '
        'CR
        '
        Me.CR.ActiveViewIndex = -1
        Me.CR.DisplayGroupTree = False
        Me.CR.Location = New System.Drawing.Point(0, 76)
        Me.CR.Name = "CR"
        Me.CR.Size = New System.Drawing.Size(934, 466)
        Me.CR.TabIndex = 13
        Me.CR.Anchor = CType(15, System.Windows.Forms.AnchorStyles)
        Me.CR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'R_Sales_Customer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(934, 542)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtDari)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtSampai)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtKodeCustomer)
        Me.Controls.Add(Me.txtNamaCustomer)
        Me.Controls.Add(Me.btnCariCustomer)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtKodeBarang)
        Me.Controls.Add(Me.txtNamaBarang)
        Me.Controls.Add(Me.btnCariBarang)
        Me.Controls.Add(Me.CR)
        Me.KeyPreview = True
        Me.Name = "R_Sales_Customer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Laporan Penjualan Per Customer"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtDari As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtSampai As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtKodeCustomer As System.Windows.Forms.TextBox
    Friend WithEvents txtNamaCustomer As System.Windows.Forms.TextBox
    Friend WithEvents btnCariCustomer As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtKodeBarang As System.Windows.Forms.TextBox
    Friend WithEvents txtNamaBarang As System.Windows.Forms.TextBox
    Friend WithEvents btnCariBarang As System.Windows.Forms.Button
    Friend WithEvents CR As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
End Class
