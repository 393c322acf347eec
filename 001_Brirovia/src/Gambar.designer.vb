<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Gambar
    Inherits System.Windows.Forms.Form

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
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.LblLokasiGambar = New System.Windows.Forms.Label()
        Me.PicGambar = New System.Windows.Forms.PictureBox()
        CType(Me.PicGambar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(533, 459)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'LblLokasiGambar
        '
        Me.LblLokasiGambar.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLokasiGambar.Location = New System.Drawing.Point(241, 229)
        Me.LblLokasiGambar.Name = "LblLokasiGambar"
        Me.LblLokasiGambar.Size = New System.Drawing.Size(122, 27)
        Me.LblLokasiGambar.TabIndex = 261
        Me.LblLokasiGambar.Visible = False
        '
        'PicGambar
        '
        Me.PicGambar.Location = New System.Drawing.Point(1, 1)
        Me.PicGambar.Name = "PicGambar"
        Me.PicGambar.Size = New System.Drawing.Size(600, 450)
        Me.PicGambar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicGambar.TabIndex = 258
        Me.PicGambar.TabStop = False
        '
        'Gambar
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(602, 485)
        Me.ControlBox = False
        Me.Controls.Add(Me.LblLokasiGambar)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.PicGambar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Gambar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gambar"
        CType(Me.PicGambar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents PicGambar As System.Windows.Forms.PictureBox
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents LblLokasiGambar As System.Windows.Forms.Label

End Class
