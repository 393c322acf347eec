<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Transaksi_Jurnal_Project
    Inherits Transaksi_Jurnal

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblProyek = New System.Windows.Forms.Label()
        Me.txtProyek = New System.Windows.Forms.TextBox()
        Me.btnCariProyek = New System.Windows.Forms.Button()
        Me.txtNamaProyek = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lblProyek
        '
        Me.lblProyek.Location = New System.Drawing.Point(12, 41)
        Me.lblProyek.Size = New System.Drawing.Size(80, 23)
        Me.lblProyek.Text = "Proyek"
        '
        'txtProyek
        '
        Me.txtProyek.Location = New System.Drawing.Point(98, 41)
        Me.txtProyek.Name = "txtProyek"
        Me.txtProyek.Size = New System.Drawing.Size(100, 23)
        '
        'btnCariProyek
        '
        Me.btnCariProyek.Location = New System.Drawing.Point(200, 41)
        Me.btnCariProyek.Name = "btnCariProyek"
        Me.btnCariProyek.Size = New System.Drawing.Size(28, 23)
        Me.btnCariProyek.Text = "..."
        '
        'txtNamaProyek
        '
        Me.txtNamaProyek.Location = New System.Drawing.Point(234, 41)
        Me.txtNamaProyek.Name = "txtNamaProyek"
        Me.txtNamaProyek.ReadOnly = True
        Me.txtNamaProyek.Size = New System.Drawing.Size(250, 23)
        '
        'Transaksi_Jurnal_Project
        '
        Me.Controls.Add(Me.lblProyek)
        Me.Controls.Add(Me.txtProyek)
        Me.Controls.Add(Me.btnCariProyek)
        Me.Controls.Add(Me.txtNamaProyek)
        Me.Name = "Transaksi_Jurnal_Project"
        Me.Text = "Jurnal Proyek"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblProyek As System.Windows.Forms.Label
    Friend WithEvents txtProyek As System.Windows.Forms.TextBox
    Friend WithEvents btnCariProyek As System.Windows.Forms.Button
    Friend WithEvents txtNamaProyek As System.Windows.Forms.TextBox
End Class
