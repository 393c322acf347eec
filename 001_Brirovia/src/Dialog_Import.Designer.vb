<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog_Import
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dialog_Import))
        Me.btnImport = New System.Windows.Forms.Button()
        Me.rdoReplace = New System.Windows.Forms.RadioButton()
        Me.rdoAdd = New System.Windows.Forms.RadioButton()
        Me.ImportFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.CSVImport = New System.Windows.Forms.OpenFileDialog()
        Me.chkDuplikat = New System.Windows.Forms.CheckBox()
        Me.rdoPartialReplace = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnImport
        '
        Me.btnImport.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImport.Image = CType(resources.GetObject("btnImport.Image"), System.Drawing.Image)
        Me.btnImport.Location = New System.Drawing.Point(12, 171)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(468, 54)
        Me.btnImport.TabIndex = 265
        Me.btnImport.Text = "Import Barang"
        Me.btnImport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnImport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'rdoReplace
        '
        Me.rdoReplace.AutoSize = True
        Me.rdoReplace.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoReplace.Location = New System.Drawing.Point(12, 101)
        Me.rdoReplace.Name = "rdoReplace"
        Me.rdoReplace.Size = New System.Drawing.Size(86, 19)
        Me.rdoReplace.TabIndex = 266
        Me.rdoReplace.Text = "Replace All"
        Me.rdoReplace.UseVisualStyleBackColor = True
        '
        'rdoAdd
        '
        Me.rdoAdd.AutoSize = True
        Me.rdoAdd.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoAdd.Location = New System.Drawing.Point(12, 25)
        Me.rdoAdd.Name = "rdoAdd"
        Me.rdoAdd.Size = New System.Drawing.Size(47, 19)
        Me.rdoAdd.TabIndex = 267
        Me.rdoAdd.Text = "Add"
        Me.rdoAdd.UseVisualStyleBackColor = True
        '
        'ImportFileDialog
        '
        Me.ImportFileDialog.Filter = "Microsoft Excel (*.xls)|*.xls"
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'CSVImport
        '
        Me.CSVImport.Filter = "CSV Files |*.csv|Text Files|*.txt"
        '
        'chkDuplikat
        '
        Me.chkDuplikat.AutoSize = True
        Me.chkDuplikat.Location = New System.Drawing.Point(12, 148)
        Me.chkDuplikat.Name = "chkDuplikat"
        Me.chkDuplikat.Size = New System.Drawing.Size(126, 17)
        Me.chkDuplikat.TabIndex = 268
        Me.chkDuplikat.Text = "Izinkan Entri Duplikat"
        Me.chkDuplikat.UseVisualStyleBackColor = True
        '
        'rdoPartialReplace
        '
        Me.rdoPartialReplace.AutoSize = True
        Me.rdoPartialReplace.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoPartialReplace.Location = New System.Drawing.Point(12, 63)
        Me.rdoPartialReplace.Name = "rdoPartialReplace"
        Me.rdoPartialReplace.Size = New System.Drawing.Size(122, 19)
        Me.rdoPartialReplace.TabIndex = 269
        Me.rdoPartialReplace.Text = "Replace Sebagian"
        Me.rdoPartialReplace.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(36, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(279, 13)
        Me.Label1.TabIndex = 270
        Me.Label1.Text = "Tambahkan barang dengan data baru yang akan diimport"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(36, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(378, 13)
        Me.Label2.TabIndex = 271
        Me.Label2.Text = "Gantikan sebagian data yang sudah ada dengan data baru yang akan diimport"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(36, 123)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(302, 13)
        Me.Label3.TabIndex = 272
        Me.Label3.Text = " Gantikan semua barang dengan data baru yang akan diimport"
        '
        'Dialog_Import
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(492, 239)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.rdoPartialReplace)
        Me.Controls.Add(Me.chkDuplikat)
        Me.Controls.Add(Me.rdoAdd)
        Me.Controls.Add(Me.rdoReplace)
        Me.Controls.Add(Me.btnImport)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog_Import"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dialog_Import"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents rdoReplace As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAdd As System.Windows.Forms.RadioButton
    Friend WithEvents ImportFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents CSVImport As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkDuplikat As System.Windows.Forms.CheckBox
    Friend WithEvents rdoPartialReplace As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
