<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Update_Downloader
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
        Me.btnDownload = New System.Windows.Forms.Button()
        Me.lblln = New System.Windows.Forms.Label()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.PB = New DevComponents.DotNetBar.Controls.CircularProgress()
        Me.btnManualDownload = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnDownload
        '
        Me.btnDownload.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDownload.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDownload.Location = New System.Drawing.Point(12, 275)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(435, 40)
        Me.btnDownload.TabIndex = 1
        Me.btnDownload.Text = "Download Sekarang"
        Me.btnDownload.UseVisualStyleBackColor = True
        '
        'lblln
        '
        Me.lblln.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblln.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblln.Location = New System.Drawing.Point(-5, 179)
        Me.lblln.Name = "lblln"
        Me.lblln.Size = New System.Drawing.Size(452, 93)
        Me.lblln.TabIndex = 3
        Me.lblln.Text = "Downloaded"
        Me.lblln.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'PB
        '
        Me.PB.BackgroundStyle.Class = ""
        Me.PB.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.PB.Dock = System.Windows.Forms.DockStyle.Top
        Me.PB.Location = New System.Drawing.Point(0, 0)
        Me.PB.Name = "PB"
        Me.PB.ProgressColor = System.Drawing.Color.Black
        Me.PB.ProgressTextVisible = True
        Me.PB.Size = New System.Drawing.Size(459, 161)
        Me.PB.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeXP
        Me.PB.TabIndex = 4
        '
        'btnManualDownload
        '
        Me.btnManualDownload.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnManualDownload.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnManualDownload.Location = New System.Drawing.Point(12, 327)
        Me.btnManualDownload.Name = "btnManualDownload"
        Me.btnManualDownload.Size = New System.Drawing.Size(435, 40)
        Me.btnManualDownload.TabIndex = 5
        Me.btnManualDownload.Text = "Download Manual"
        Me.btnManualDownload.UseVisualStyleBackColor = True
        '
        'Update_Downloader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(459, 379)
        Me.Controls.Add(Me.btnManualDownload)
        Me.Controls.Add(Me.PB)
        Me.Controls.Add(Me.lblln)
        Me.Controls.Add(Me.btnDownload)
        Me.DoubleBuffered = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Update_Downloader"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Download Update"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnDownload As System.Windows.Forms.Button
    Friend WithEvents lblln As System.Windows.Forms.Label
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents PB As DevComponents.DotNetBar.Controls.CircularProgress
    Friend WithEvents btnManualDownload As System.Windows.Forms.Button
End Class
