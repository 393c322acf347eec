<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Payment_CashBack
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
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.lblKembali = New System.Windows.Forms.Label()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.SP = New System.IO.Ports.SerialPort(Me.components)
        Me.lblPoint = New System.Windows.Forms.Label()
        Me.lblCetakVoucher = New System.Windows.Forms.Label()
        Me.btnPrintHotspot = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OK_Button.Location = New System.Drawing.Point(456, 247)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(73, 35)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Kembali"
        '
        'lblKembali
        '
        Me.lblKembali.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblKembali.Font = New System.Drawing.Font("Segoe UI Semibold", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKembali.Location = New System.Drawing.Point(-1, 55)
        Me.lblKembali.Name = "lblKembali"
        Me.lblKembali.Size = New System.Drawing.Size(530, 94)
        Me.lblKembali.TabIndex = 2
        Me.lblKembali.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'SP
        '
        Me.SP.PortName = "COM7"
        '
        'lblPoint
        '
        Me.lblPoint.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPoint.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoint.Location = New System.Drawing.Point(-1, 149)
        Me.lblPoint.Name = "lblPoint"
        Me.lblPoint.Size = New System.Drawing.Size(530, 52)
        Me.lblPoint.TabIndex = 3
        Me.lblPoint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCetakVoucher
        '
        Me.lblCetakVoucher.AutoSize = True
        Me.lblCetakVoucher.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCetakVoucher.Location = New System.Drawing.Point(349, 223)
        Me.lblCetakVoucher.Name = "lblCetakVoucher"
        Me.lblCetakVoucher.Size = New System.Drawing.Size(180, 21)
        Me.lblCetakVoucher.TabIndex = 4
        Me.lblCetakVoucher.Text = "Cetak Voucher Hotspot ?"
        '
        'btnPrintHotspot
        '
        Me.btnPrintHotspot.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrintHotspot.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintHotspot.Location = New System.Drawing.Point(377, 247)
        Me.btnPrintHotspot.Name = "btnPrintHotspot"
        Me.btnPrintHotspot.Size = New System.Drawing.Size(73, 35)
        Me.btnPrintHotspot.TabIndex = 5
        Me.btnPrintHotspot.Text = "Yes"
        '
        'Payment_CashBack
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(530, 283)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnPrintHotspot)
        Me.Controls.Add(Me.lblCetakVoucher)
        Me.Controls.Add(Me.lblPoint)
        Me.Controls.Add(Me.lblKembali)
        Me.Controls.Add(Me.OK_Button)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Payment_CashBack"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents lblKembali As System.Windows.Forms.Label
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents SP As System.IO.Ports.SerialPort
    Friend WithEvents lblPoint As System.Windows.Forms.Label
    Friend WithEvents lblCetakVoucher As System.Windows.Forms.Label
    Friend WithEvents btnPrintHotspot As System.Windows.Forms.Button

End Class
