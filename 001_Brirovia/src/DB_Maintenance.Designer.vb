<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DB_Maintenance
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DB_Maintenance))
        Me.PB = New System.Windows.Forms.ProgressBar()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.btnCleaner = New System.Windows.Forms.Button()
        Me.btnUpdate_Database = New System.Windows.Forms.Button()
        Me.btnQuery = New System.Windows.Forms.Button()
        Me.btnRestore = New System.Windows.Forms.Button()
        Me.btnbackup = New System.Windows.Forms.Button()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnDuplicateRemover = New System.Windows.Forms.Button()
        Me.btnResetPoint = New System.Windows.Forms.Button()
        Me.btnMarkup = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'PB
        '
        Me.PB.Location = New System.Drawing.Point(12, 420)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(317, 23)
        Me.PB.TabIndex = 10
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "Bakup files (*.Bak)|*.Bak"
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.Filter = "Bakup files (*.Bak)|*.Bak"
        '
        'Timer
        '
        Me.Timer.Interval = 50
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = CType(0, DevComponents.DotNetBar.eStyle)
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'btnCleaner
        '
        Me.btnCleaner.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCleaner.Image = CType(resources.GetObject("btnCleaner.Image"), System.Drawing.Image)
        Me.btnCleaner.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCleaner.Location = New System.Drawing.Point(99, 127)
        Me.btnCleaner.Name = "btnCleaner"
        Me.btnCleaner.Size = New System.Drawing.Size(140, 38)
        Me.btnCleaner.TabIndex = 26
        Me.btnCleaner.Text = "History Cleaner"
        Me.btnCleaner.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCleaner.UseVisualStyleBackColor = True
        '
        'btnUpdate_Database
        '
        Me.btnUpdate_Database.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate_Database.Image = CType(resources.GetObject("btnUpdate_Database.Image"), System.Drawing.Image)
        Me.btnUpdate_Database.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdate_Database.Location = New System.Drawing.Point(73, 171)
        Me.btnUpdate_Database.Name = "btnUpdate_Database"
        Me.btnUpdate_Database.Size = New System.Drawing.Size(189, 53)
        Me.btnUpdate_Database.TabIndex = 25
        Me.btnUpdate_Database.Text = "Database Upgrade"
        Me.btnUpdate_Database.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdate_Database.UseVisualStyleBackColor = True
        '
        'btnQuery
        '
        Me.btnQuery.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQuery.Image = CType(resources.GetObject("btnQuery.Image"), System.Drawing.Image)
        Me.btnQuery.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnQuery.Location = New System.Drawing.Point(99, 75)
        Me.btnQuery.Name = "btnQuery"
        Me.btnQuery.Size = New System.Drawing.Size(140, 46)
        Me.btnQuery.TabIndex = 24
        Me.btnQuery.Text = "Run Query"
        Me.btnQuery.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnQuery.UseVisualStyleBackColor = True
        '
        'btnRestore
        '
        Me.btnRestore.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRestore.Image = CType(resources.GetObject("btnRestore.Image"), System.Drawing.Image)
        Me.btnRestore.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRestore.Location = New System.Drawing.Point(241, 12)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(88, 46)
        Me.btnRestore.TabIndex = 19
        Me.btnRestore.Text = "Restore"
        Me.btnRestore.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRestore.UseVisualStyleBackColor = True
        '
        'btnbackup
        '
        Me.btnbackup.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnbackup.Image = CType(resources.GetObject("btnbackup.Image"), System.Drawing.Image)
        Me.btnbackup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnbackup.Location = New System.Drawing.Point(12, 12)
        Me.btnbackup.Name = "btnbackup"
        Me.btnbackup.Size = New System.Drawing.Size(88, 46)
        Me.btnbackup.TabIndex = 18
        Me.btnbackup.Text = "Backup"
        Me.btnbackup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnbackup.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.Image = CType(resources.GetObject("btnReset.Image"), System.Drawing.Image)
        Me.btnReset.Location = New System.Drawing.Point(73, 273)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(189, 39)
        Me.btnReset.TabIndex = 31
        Me.btnReset.Text = "Reset Jurnal"
        Me.btnReset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnReset.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'btnDuplicateRemover
        '
        Me.btnDuplicateRemover.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDuplicateRemover.Image = CType(resources.GetObject("btnDuplicateRemover.Image"), System.Drawing.Image)
        Me.btnDuplicateRemover.Location = New System.Drawing.Point(73, 230)
        Me.btnDuplicateRemover.Name = "btnDuplicateRemover"
        Me.btnDuplicateRemover.Size = New System.Drawing.Size(189, 37)
        Me.btnDuplicateRemover.TabIndex = 32
        Me.btnDuplicateRemover.Text = "Duplicate Remover"
        Me.btnDuplicateRemover.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDuplicateRemover.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDuplicateRemover.UseVisualStyleBackColor = True
        '
        'btnResetPoint
        '
        Me.btnResetPoint.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetPoint.Image = CType(resources.GetObject("btnResetPoint.Image"), System.Drawing.Image)
        Me.btnResetPoint.Location = New System.Drawing.Point(73, 318)
        Me.btnResetPoint.Name = "btnResetPoint"
        Me.btnResetPoint.Size = New System.Drawing.Size(189, 39)
        Me.btnResetPoint.TabIndex = 33
        Me.btnResetPoint.Text = "Reset Point"
        Me.btnResetPoint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnResetPoint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnResetPoint.UseVisualStyleBackColor = True
        '
        'btnMarkup
        '
        Me.btnMarkup.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMarkup.Image = CType(resources.GetObject("btnMarkup.Image"), System.Drawing.Image)
        Me.btnMarkup.Location = New System.Drawing.Point(73, 363)
        Me.btnMarkup.Name = "btnMarkup"
        Me.btnMarkup.Size = New System.Drawing.Size(189, 38)
        Me.btnMarkup.TabIndex = 301
        Me.btnMarkup.Text = "Markup Harga Jual"
        Me.btnMarkup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMarkup.UseVisualStyleBackColor = True
        '
        'DB_Maintenance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(346, 455)
        Me.Controls.Add(Me.btnMarkup)
        Me.Controls.Add(Me.btnResetPoint)
        Me.Controls.Add(Me.btnDuplicateRemover)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnCleaner)
        Me.Controls.Add(Me.btnUpdate_Database)
        Me.Controls.Add(Me.btnQuery)
        Me.Controls.Add(Me.PB)
        Me.Controls.Add(Me.btnRestore)
        Me.Controls.Add(Me.btnbackup)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DB_Maintenance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Database Maintenance"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnbackup As System.Windows.Forms.Button
    Friend WithEvents btnRestore As System.Windows.Forms.Button
    Friend WithEvents PB As System.Windows.Forms.ProgressBar
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents btnQuery As System.Windows.Forms.Button
    Friend WithEvents btnUpdate_Database As System.Windows.Forms.Button
    Friend WithEvents btnCleaner As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents btnDuplicateRemover As System.Windows.Forms.Button
    Friend WithEvents btnResetPoint As System.Windows.Forms.Button
    Friend WithEvents btnMarkup As System.Windows.Forms.Button
End Class
