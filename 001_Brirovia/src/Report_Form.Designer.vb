<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Report_Form
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Report_Form))
    Me.GroupBox = New System.Windows.Forms.GroupBox()
    Me.btnRefresh = New System.Windows.Forms.Button()
    Me.dtSampai = New System.Windows.Forms.DateTimePicker()
    Me.dtDari = New System.Windows.Forms.DateTimePicker()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.btnPreview = New System.Windows.Forms.Button()
    Me.btnClose = New System.Windows.Forms.Button()
    Me.Progress = New System.Windows.Forms.ProgressBar()
    Me.GroupBox3 = New System.Windows.Forms.GroupBox()
    Me.rdoRL_Project = New System.Windows.Forms.RadioButton()
    Me.rdoRL_Divisi = New System.Windows.Forms.RadioButton()
    Me.rdoRL_Project_All = New System.Windows.Forms.RadioButton()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.rdoNV = New System.Windows.Forms.RadioButton()
    Me.rdoNS = New System.Windows.Forms.RadioButton()
    Me.rdoNH = New System.Windows.Forms.RadioButton()
    Me.rdoRL_Chart = New System.Windows.Forms.RadioButton()
    Me.rdoRL = New System.Windows.Forms.RadioButton()
    Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
    Me.rdoRLPeriodic = New System.Windows.Forms.RadioButton()
    Me.GroupBox.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    Me.SuspendLayout()
    '
    'GroupBox
    '
    Me.GroupBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GroupBox.BackColor = System.Drawing.Color.Transparent
    Me.GroupBox.Controls.Add(Me.btnRefresh)
    Me.GroupBox.Controls.Add(Me.dtSampai)
    Me.GroupBox.Controls.Add(Me.dtDari)
    Me.GroupBox.Controls.Add(Me.Label1)
    Me.GroupBox.Controls.Add(Me.Label5)
    Me.GroupBox.Location = New System.Drawing.Point(19, 2)
    Me.GroupBox.Name = "GroupBox"
    Me.GroupBox.Size = New System.Drawing.Size(346, 56)
    Me.GroupBox.TabIndex = 147
    Me.GroupBox.TabStop = False
    Me.GroupBox.Text = "Periode"
    '
    'btnRefresh
    '
    Me.btnRefresh.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
    Me.btnRefresh.Location = New System.Drawing.Point(302, 19)
    Me.btnRefresh.Name = "btnRefresh"
    Me.btnRefresh.Size = New System.Drawing.Size(33, 25)
    Me.btnRefresh.TabIndex = 152
    Me.btnRefresh.UseVisualStyleBackColor = True
    '
    'dtSampai
    '
    Me.dtSampai.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.dtSampai.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dtSampai.Location = New System.Drawing.Point(183, 19)
    Me.dtSampai.Name = "dtSampai"
    Me.dtSampai.Size = New System.Drawing.Size(113, 25)
    Me.dtSampai.TabIndex = 151
    '
    'dtDari
    '
    Me.dtDari.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.dtDari.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dtDari.Location = New System.Drawing.Point(45, 19)
    Me.dtDari.Name = "dtDari"
    Me.dtDari.Size = New System.Drawing.Size(103, 25)
    Me.dtDari.TabIndex = 150
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(154, 22)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(22, 17)
    Me.Label1.TabIndex = 147
    Me.Label1.Text = "To"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.Location = New System.Drawing.Point(4, 22)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(38, 17)
    Me.Label5.TabIndex = 144
    Me.Label5.Text = "From"
    '
    'btnPreview
    '
    Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnPreview.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnPreview.Image = CType(resources.GetObject("btnPreview.Image"), System.Drawing.Image)
    Me.btnPreview.Location = New System.Drawing.Point(236, 356)
    Me.btnPreview.Name = "btnPreview"
    Me.btnPreview.Size = New System.Drawing.Size(90, 25)
    Me.btnPreview.TabIndex = 153
    Me.btnPreview.Text = "Preview"
    Me.btnPreview.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.btnPreview.UseVisualStyleBackColor = True
    '
    'btnClose
    '
    Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
    Me.btnClose.Location = New System.Drawing.Point(332, 356)
    Me.btnClose.Name = "btnClose"
    Me.btnClose.Size = New System.Drawing.Size(33, 25)
    Me.btnClose.TabIndex = 155
    Me.btnClose.UseVisualStyleBackColor = True
    '
    'Progress
    '
    Me.Progress.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Progress.Location = New System.Drawing.Point(19, 64)
    Me.Progress.Maximum = 175
    Me.Progress.Name = "Progress"
    Me.Progress.Size = New System.Drawing.Size(345, 20)
    Me.Progress.TabIndex = 156
    '
    'GroupBox3
    '
    Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
    Me.GroupBox3.Controls.Add(Me.rdoRLPeriodic)
    Me.GroupBox3.Controls.Add(Me.rdoRL_Project)
    Me.GroupBox3.Controls.Add(Me.rdoRL_Divisi)
    Me.GroupBox3.Controls.Add(Me.rdoRL_Project_All)
    Me.GroupBox3.Controls.Add(Me.Label3)
    Me.GroupBox3.Controls.Add(Me.Label2)
    Me.GroupBox3.Controls.Add(Me.rdoNV)
    Me.GroupBox3.Controls.Add(Me.rdoNS)
    Me.GroupBox3.Controls.Add(Me.rdoNH)
    Me.GroupBox3.Controls.Add(Me.rdoRL_Chart)
    Me.GroupBox3.Controls.Add(Me.rdoRL)
    Me.GroupBox3.Location = New System.Drawing.Point(13, 95)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(351, 253)
    Me.GroupBox3.TabIndex = 159
    Me.GroupBox3.TabStop = False
    '
    'rdoRL_Project
    '
    Me.rdoRL_Project.AutoSize = True
    Me.rdoRL_Project.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.rdoRL_Project.Location = New System.Drawing.Point(32, 203)
    Me.rdoRL_Project.Name = "rdoRL_Project"
    Me.rdoRL_Project.Size = New System.Drawing.Size(132, 17)
    Me.rdoRL_Project.TabIndex = 170
    Me.rdoRL_Project.Text = "Rugi Laba Per Proyek"
    Me.rdoRL_Project.UseVisualStyleBackColor = True
    '
    'rdoRL_Divisi
    '
    Me.rdoRL_Divisi.AutoSize = True
    Me.rdoRL_Divisi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.rdoRL_Divisi.Location = New System.Drawing.Point(32, 226)
    Me.rdoRL_Divisi.Name = "rdoRL_Divisi"
    Me.rdoRL_Divisi.Size = New System.Drawing.Size(106, 17)
    Me.rdoRL_Divisi.TabIndex = 169
    Me.rdoRL_Divisi.Text = "Rugi Laba Divisi"
    Me.rdoRL_Divisi.UseVisualStyleBackColor = True
    '
    'rdoRL_Project_All
    '
    Me.rdoRL_Project_All.AutoSize = True
    Me.rdoRL_Project_All.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.rdoRL_Project_All.Location = New System.Drawing.Point(32, 180)
    Me.rdoRL_Project_All.Name = "rdoRL_Project_All"
    Me.rdoRL_Project_All.Size = New System.Drawing.Size(150, 17)
    Me.rdoRL_Project_All.TabIndex = 168
    Me.rdoRL_Project_All.Text = "Rugi Laba Semua Proyek"
    Me.rdoRL_Project_All.UseVisualStyleBackColor = True
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.Location = New System.Drawing.Point(10, 116)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(59, 15)
    Me.Label3.TabIndex = 165
    Me.Label3.Text = "Rugi Laba"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(10, 21)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(44, 15)
    Me.Label2.TabIndex = 164
    Me.Label2.Text = "Neraca"
    '
    'rdoNV
    '
    Me.rdoNV.AutoSize = True
    Me.rdoNV.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.rdoNV.Location = New System.Drawing.Point(32, 85)
    Me.rdoNV.Name = "rdoNV"
    Me.rdoNV.Size = New System.Drawing.Size(96, 17)
    Me.rdoNV.TabIndex = 163
    Me.rdoNV.Text = "Neraca Staffel"
    Me.rdoNV.UseVisualStyleBackColor = True
    '
    'rdoNS
    '
    Me.rdoNS.AutoSize = True
    Me.rdoNS.Checked = True
    Me.rdoNS.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.rdoNS.Location = New System.Drawing.Point(32, 39)
    Me.rdoNS.Name = "rdoNS"
    Me.rdoNS.Size = New System.Drawing.Size(117, 17)
    Me.rdoNS.TabIndex = 161
    Me.rdoNS.TabStop = True
    Me.rdoNS.Text = "Neraca Percobaan"
    Me.rdoNS.UseVisualStyleBackColor = True
    '
    'rdoNH
    '
    Me.rdoNH.AutoSize = True
    Me.rdoNH.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.rdoNH.Location = New System.Drawing.Point(32, 62)
    Me.rdoNH.Name = "rdoNH"
    Me.rdoNH.Size = New System.Drawing.Size(104, 17)
    Me.rdoNH.TabIndex = 162
    Me.rdoNH.Text = "Neraca Skontro"
    Me.rdoNH.UseVisualStyleBackColor = True
    '
    'rdoRL_Chart
    '
    Me.rdoRL_Chart.AutoSize = True
    Me.rdoRL_Chart.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.rdoRL_Chart.Location = New System.Drawing.Point(32, 157)
    Me.rdoRL_Chart.Name = "rdoRL_Chart"
    Me.rdoRL_Chart.Size = New System.Drawing.Size(135, 17)
    Me.rdoRL_Chart.TabIndex = 160
    Me.rdoRL_Chart.Text = "Rugi Laba With Chart"
    Me.rdoRL_Chart.UseVisualStyleBackColor = True
    '
    'rdoRL
    '
    Me.rdoRL.AutoSize = True
    Me.rdoRL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.rdoRL.Location = New System.Drawing.Point(32, 134)
    Me.rdoRL.Name = "rdoRL"
    Me.rdoRL.Size = New System.Drawing.Size(76, 17)
    Me.rdoRL.TabIndex = 159
    Me.rdoRL.Text = "Rugi Laba"
    Me.rdoRL.UseVisualStyleBackColor = True
    '
    'StyleManager
    '
    Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
    Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
    '
    'rdoRLPeriodic
    '
    Me.rdoRLPeriodic.AutoSize = True
    Me.rdoRLPeriodic.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.rdoRLPeriodic.Location = New System.Drawing.Point(128, 134)
    Me.rdoRLPeriodic.Name = "rdoRLPeriodic"
    Me.rdoRLPeriodic.Size = New System.Drawing.Size(120, 17)
    Me.rdoRLPeriodic.TabIndex = 171
    Me.rdoRLPeriodic.Text = "Rugi Laba Periodic"
    Me.rdoRLPeriodic.UseVisualStyleBackColor = True
    '
    'Report_Form
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.btnClose
    Me.ClientSize = New System.Drawing.Size(377, 393)
    Me.Controls.Add(Me.GroupBox3)
    Me.Controls.Add(Me.Progress)
    Me.Controls.Add(Me.btnClose)
    Me.Controls.Add(Me.btnPreview)
    Me.Controls.Add(Me.GroupBox)
    Me.DoubleBuffered = True
    Me.Name = "Report_Form"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.Text = "Report"
    Me.GroupBox.ResumeLayout(False)
    Me.GroupBox.PerformLayout()
    Me.GroupBox3.ResumeLayout(False)
    Me.GroupBox3.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
  Friend WithEvents btnRefresh As System.Windows.Forms.Button
  Friend WithEvents dtSampai As System.Windows.Forms.DateTimePicker
  Friend WithEvents dtDari As System.Windows.Forms.DateTimePicker
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents btnPreview As System.Windows.Forms.Button
  Friend WithEvents btnClose As System.Windows.Forms.Button
  Friend WithEvents Progress As System.Windows.Forms.ProgressBar
  Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
  Friend WithEvents rdoNV As System.Windows.Forms.RadioButton
  Friend WithEvents rdoNS As System.Windows.Forms.RadioButton
  Friend WithEvents rdoNH As System.Windows.Forms.RadioButton
  Friend WithEvents rdoRL_Chart As System.Windows.Forms.RadioButton
  Friend WithEvents rdoRL As System.Windows.Forms.RadioButton
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
  Friend WithEvents rdoRL_Divisi As System.Windows.Forms.RadioButton
  Friend WithEvents rdoRL_Project_All As System.Windows.Forms.RadioButton
  Friend WithEvents rdoRL_Project As System.Windows.Forms.RadioButton
  Friend WithEvents rdoRLPeriodic As System.Windows.Forms.RadioButton
End Class
