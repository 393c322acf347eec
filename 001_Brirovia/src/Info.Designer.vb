<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Info
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents txtDrives As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtDrives = New System.Windows.Forms.TextBox()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.SuspendLayout()
        '
        'txtDrives
        '
        Me.txtDrives.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDrives.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDrives.Location = New System.Drawing.Point(0, 0)
        Me.txtDrives.Multiline = True
        Me.txtDrives.Name = "txtDrives"
        Me.txtDrives.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDrives.Size = New System.Drawing.Size(360, 285)
        Me.txtDrives.TabIndex = 0
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'Info
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(360, 285)
        Me.Controls.Add(Me.txtDrives)
        Me.DoubleBuffered = True
        Me.Name = "Info"
        Me.Text = "Drive Info"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
