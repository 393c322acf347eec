<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Accessibility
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
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblBold = New System.Windows.Forms.Label()
        Me.chkNoBold = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.lblFontSize = New System.Windows.Forms.Label()
        Me.btnDecrease = New System.Windows.Forms.Button()
        Me.lblFontSizeValue = New System.Windows.Forms.Label()
        Me.btnIncrease = New System.Windows.Forms.Button()
        Me.lblPreview = New System.Windows.Forms.Label()
        Me.lblPreviewBold = New System.Windows.Forms.Label()
        Me.lblPreviewLarge = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.btnReset = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(20, 20)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(171, 21)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Accessibility Settings"
        '
        'lblBold
        '
        Me.lblBold.AutoSize = True
        Me.lblBold.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBold.Location = New System.Drawing.Point(20, 60)
        Me.lblBold.Name = "lblBold"
        Me.lblBold.Size = New System.Drawing.Size(225, 17)
        Me.lblBold.TabIndex = 1
        Me.lblBold.Text = "Nonaktifkan Teks Bold (Mata Silinder)"
        '
        'chkNoBold
        '
        Me.chkNoBold.BackgroundStyle.Class = ""
        Me.chkNoBold.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkNoBold.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNoBold.Location = New System.Drawing.Point(260, 58)
        Me.chkNoBold.Name = "chkNoBold"
        Me.chkNoBold.Size = New System.Drawing.Size(55, 22)
        Me.chkNoBold.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkNoBold.TabIndex = 2
        '
        'lblFontSize
        '
        Me.lblFontSize.AutoSize = True
        Me.lblFontSize.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFontSize.Location = New System.Drawing.Point(20, 100)
        Me.lblFontSize.Name = "lblFontSize"
        Me.lblFontSize.Size = New System.Drawing.Size(81, 17)
        Me.lblFontSize.TabIndex = 3
        Me.lblFontSize.Text = "Ukuran Font:"
        '
        'btnDecrease
        '
        Me.btnDecrease.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDecrease.Location = New System.Drawing.Point(20, 125)
        Me.btnDecrease.Name = "btnDecrease"
        Me.btnDecrease.Size = New System.Drawing.Size(45, 32)
        Me.btnDecrease.TabIndex = 4
        Me.btnDecrease.Text = "A-"
        Me.btnDecrease.UseVisualStyleBackColor = True
        '
        'lblFontSizeValue
        '
        Me.lblFontSizeValue.AutoSize = True
        Me.lblFontSizeValue.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFontSizeValue.Location = New System.Drawing.Point(75, 130)
        Me.lblFontSizeValue.Name = "lblFontSizeValue"
        Me.lblFontSizeValue.Size = New System.Drawing.Size(30, 21)
        Me.lblFontSizeValue.TabIndex = 5
        Me.lblFontSizeValue.Text = "+0"
        '
        'btnIncrease
        '
        Me.btnIncrease.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIncrease.Location = New System.Drawing.Point(125, 125)
        Me.btnIncrease.Name = "btnIncrease"
        Me.btnIncrease.Size = New System.Drawing.Size(45, 32)
        Me.btnIncrease.TabIndex = 6
        Me.btnIncrease.Text = "A+"
        Me.btnIncrease.UseVisualStyleBackColor = True
        '
        'lblPreview
        '
        Me.lblPreview.AutoSize = True
        Me.lblPreview.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreview.Location = New System.Drawing.Point(19, 212)
        Me.lblPreview.Name = "lblPreview"
        Me.lblPreview.Size = New System.Drawing.Size(127, 17)
        Me.lblPreview.TabIndex = 7
        Me.lblPreview.Text = "Contoh Teks Normal"
        '
        'lblPreviewBold
        '
        Me.lblPreviewBold.AutoSize = True
        Me.lblPreviewBold.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreviewBold.Location = New System.Drawing.Point(19, 242)
        Me.lblPreviewBold.Name = "lblPreviewBold"
        Me.lblPreviewBold.Size = New System.Drawing.Size(116, 17)
        Me.lblPreviewBold.TabIndex = 8
        Me.lblPreviewBold.Text = "Contoh Teks Bold"
        '
        'lblPreviewLarge
        '
        Me.lblPreviewLarge.AutoSize = True
        Me.lblPreviewLarge.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreviewLarge.Location = New System.Drawing.Point(19, 272)
        Me.lblPreviewLarge.Name = "lblPreviewLarge"
        Me.lblPreviewLarge.Size = New System.Drawing.Size(165, 25)
        Me.lblPreviewLarge.TabIndex = 9
        Me.lblPreviewLarge.Text = "Contoh Teks Besar"
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(20, 334)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 32)
        Me.btnSave.TabIndex = 10
        Me.btnSave.Text = "Simpan"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(311, 334)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 32)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Tutup"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'btnReset
        '
        Me.btnReset.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.Location = New System.Drawing.Point(24, 163)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(146, 29)
        Me.btnReset.TabIndex = 12
        Me.btnReset.Text = "Reset"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'Accessibility
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(423, 378)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblPreviewLarge)
        Me.Controls.Add(Me.lblPreviewBold)
        Me.Controls.Add(Me.lblPreview)
        Me.Controls.Add(Me.btnIncrease)
        Me.Controls.Add(Me.lblFontSizeValue)
        Me.Controls.Add(Me.btnDecrease)
        Me.Controls.Add(Me.lblFontSize)
        Me.Controls.Add(Me.chkNoBold)
        Me.Controls.Add(Me.lblBold)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Accessibility"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Accessibility - Pengaturan Aksesibilitas"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents lblBold As Label
    Friend WithEvents chkNoBold As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents lblFontSize As Label
    Friend WithEvents btnDecrease As Button
    Friend WithEvents lblFontSizeValue As Label
    Friend WithEvents btnIncrease As Button
    Friend WithEvents lblPreview As Label
    Friend WithEvents lblPreviewBold As Label
    Friend WithEvents lblPreviewLarge As Label
    Friend WithEvents btnSave As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents btnReset As Button
End Class
