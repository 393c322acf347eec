<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Hitung_Kas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Hitung_Kas))
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.Head = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtD2_1 = New System.Windows.Forms.TextBox()
        Me.txtD2_2 = New System.Windows.Forms.TextBox()
        Me.txtD2_3 = New System.Windows.Forms.TextBox()
        Me.txtD2_4 = New System.Windows.Forms.TextBox()
        Me.txtD2_5 = New System.Windows.Forms.TextBox()
        Me.txtD2_6 = New System.Windows.Forms.TextBox()
        Me.txtD2_7 = New System.Windows.Forms.TextBox()
        Me.txtD2_8 = New System.Windows.Forms.TextBox()
        Me.txtD2_9 = New System.Windows.Forms.TextBox()
        Me.txtD2_11 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtD0_9 = New System.Windows.Forms.Label()
        Me.txtD0_8 = New System.Windows.Forms.Label()
        Me.txtD0_7 = New System.Windows.Forms.Label()
        Me.txtD0_6 = New System.Windows.Forms.Label()
        Me.txtD0_5 = New System.Windows.Forms.Label()
        Me.txtD0_4 = New System.Windows.Forms.Label()
        Me.txtD0_3 = New System.Windows.Forms.Label()
        Me.txtD0_2 = New System.Windows.Forms.Label()
        Me.txtD0_1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtD1_1 = New System.Windows.Forms.TextBox()
        Me.txtD1_2 = New System.Windows.Forms.TextBox()
        Me.txtD1_3 = New System.Windows.Forms.TextBox()
        Me.txtD1_4 = New System.Windows.Forms.TextBox()
        Me.txtD1_5 = New System.Windows.Forms.TextBox()
        Me.txtD1_6 = New System.Windows.Forms.TextBox()
        Me.txtD1_7 = New System.Windows.Forms.TextBox()
        Me.txtD1_8 = New System.Windows.Forms.TextBox()
        Me.txtD1_9 = New System.Windows.Forms.TextBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnSetModal = New System.Windows.Forms.Button()
        Me.Head.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'Head
        '
        Me.Head.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Head.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Head.Controls.Add(Me.Label2)
        Me.Head.Controls.Add(Me.PictureBox2)
        Me.Head.Location = New System.Drawing.Point(0, 0)
        Me.Head.Name = "Head"
        Me.Head.Size = New System.Drawing.Size(677, 37)
        Me.Head.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(74, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(358, 32)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Lembar Perhitungan Kas Kasir"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(15, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(53, 46)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 144.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 91.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 412.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD2_1, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD2_2, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD2_3, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD2_4, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD2_5, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD2_6, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD2_7, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD2_8, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD2_9, 2, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD2_11, 2, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD0_9, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD0_8, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD0_7, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD0_6, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD0_5, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD0_4, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD0_3, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD0_2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD0_1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label15, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD1_1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD1_2, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD1_3, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD1_4, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD1_5, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD1_6, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD1_7, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD1_8, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.txtD1_9, 1, 9)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 43)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 12
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(653, 428)
        Me.TableLayoutPanel1.TabIndex = 16
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(244, 2)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(406, 40)
        Me.Label16.TabIndex = 24
        Me.Label16.Text = "JUMLAH"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtD2_1
        '
        Me.txtD2_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtD2_1.Enabled = False
        Me.txtD2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_1.Location = New System.Drawing.Point(244, 47)
        Me.txtD2_1.Name = "txtD2_1"
        Me.txtD2_1.Size = New System.Drawing.Size(406, 29)
        Me.txtD2_1.TabIndex = 25
        Me.txtD2_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD2_2
        '
        Me.txtD2_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtD2_2.Enabled = False
        Me.txtD2_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_2.Location = New System.Drawing.Point(244, 81)
        Me.txtD2_2.Name = "txtD2_2"
        Me.txtD2_2.Size = New System.Drawing.Size(406, 29)
        Me.txtD2_2.TabIndex = 26
        Me.txtD2_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD2_3
        '
        Me.txtD2_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtD2_3.Enabled = False
        Me.txtD2_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_3.Location = New System.Drawing.Point(244, 115)
        Me.txtD2_3.Name = "txtD2_3"
        Me.txtD2_3.Size = New System.Drawing.Size(406, 29)
        Me.txtD2_3.TabIndex = 27
        Me.txtD2_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD2_4
        '
        Me.txtD2_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtD2_4.Enabled = False
        Me.txtD2_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_4.Location = New System.Drawing.Point(244, 149)
        Me.txtD2_4.Name = "txtD2_4"
        Me.txtD2_4.Size = New System.Drawing.Size(406, 29)
        Me.txtD2_4.TabIndex = 28
        Me.txtD2_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD2_5
        '
        Me.txtD2_5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtD2_5.Enabled = False
        Me.txtD2_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_5.Location = New System.Drawing.Point(244, 183)
        Me.txtD2_5.Name = "txtD2_5"
        Me.txtD2_5.Size = New System.Drawing.Size(406, 29)
        Me.txtD2_5.TabIndex = 29
        Me.txtD2_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD2_6
        '
        Me.txtD2_6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtD2_6.Enabled = False
        Me.txtD2_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_6.Location = New System.Drawing.Point(244, 217)
        Me.txtD2_6.Name = "txtD2_6"
        Me.txtD2_6.Size = New System.Drawing.Size(406, 29)
        Me.txtD2_6.TabIndex = 30
        Me.txtD2_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD2_7
        '
        Me.txtD2_7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtD2_7.Enabled = False
        Me.txtD2_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_7.Location = New System.Drawing.Point(244, 251)
        Me.txtD2_7.Name = "txtD2_7"
        Me.txtD2_7.Size = New System.Drawing.Size(406, 29)
        Me.txtD2_7.TabIndex = 31
        Me.txtD2_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD2_8
        '
        Me.txtD2_8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtD2_8.Enabled = False
        Me.txtD2_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_8.Location = New System.Drawing.Point(244, 285)
        Me.txtD2_8.Name = "txtD2_8"
        Me.txtD2_8.Size = New System.Drawing.Size(406, 29)
        Me.txtD2_8.TabIndex = 32
        Me.txtD2_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD2_9
        '
        Me.txtD2_9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtD2_9.Enabled = False
        Me.txtD2_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_9.Location = New System.Drawing.Point(244, 319)
        Me.txtD2_9.Name = "txtD2_9"
        Me.txtD2_9.Size = New System.Drawing.Size(406, 29)
        Me.txtD2_9.TabIndex = 33
        Me.txtD2_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD2_11
        '
        Me.txtD2_11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtD2_11.Enabled = False
        Me.txtD2_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_11.Location = New System.Drawing.Point(244, 387)
        Me.txtD2_11.Name = "txtD2_11"
        Me.txtD2_11.Size = New System.Drawing.Size(406, 35)
        Me.txtD2_11.TabIndex = 35
        Me.txtD2_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(151, 2)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(85, 40)
        Me.Label14.TabIndex = 11
        Me.Label14.Text = "QTY"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(5, 2)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(138, 40)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "DENOMINASI"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtD0_9
        '
        Me.txtD0_9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD0_9.AutoSize = True
        Me.txtD0_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD0_9.Location = New System.Drawing.Point(5, 316)
        Me.txtD0_9.Name = "txtD0_9"
        Me.txtD0_9.Size = New System.Drawing.Size(138, 32)
        Me.txtD0_9.TabIndex = 8
        Me.txtD0_9.Text = "100"
        Me.txtD0_9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtD0_8
        '
        Me.txtD0_8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD0_8.AutoSize = True
        Me.txtD0_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD0_8.Location = New System.Drawing.Point(5, 282)
        Me.txtD0_8.Name = "txtD0_8"
        Me.txtD0_8.Size = New System.Drawing.Size(138, 32)
        Me.txtD0_8.TabIndex = 7
        Me.txtD0_8.Text = "500"
        Me.txtD0_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtD0_7
        '
        Me.txtD0_7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD0_7.AutoSize = True
        Me.txtD0_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD0_7.Location = New System.Drawing.Point(5, 248)
        Me.txtD0_7.Name = "txtD0_7"
        Me.txtD0_7.Size = New System.Drawing.Size(138, 32)
        Me.txtD0_7.TabIndex = 6
        Me.txtD0_7.Text = "1.000"
        Me.txtD0_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtD0_6
        '
        Me.txtD0_6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD0_6.AutoSize = True
        Me.txtD0_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD0_6.Location = New System.Drawing.Point(5, 214)
        Me.txtD0_6.Name = "txtD0_6"
        Me.txtD0_6.Size = New System.Drawing.Size(138, 32)
        Me.txtD0_6.TabIndex = 5
        Me.txtD0_6.Text = "2.000"
        Me.txtD0_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtD0_5
        '
        Me.txtD0_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD0_5.AutoSize = True
        Me.txtD0_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD0_5.Location = New System.Drawing.Point(5, 180)
        Me.txtD0_5.Name = "txtD0_5"
        Me.txtD0_5.Size = New System.Drawing.Size(138, 32)
        Me.txtD0_5.TabIndex = 4
        Me.txtD0_5.Text = "5.000"
        Me.txtD0_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtD0_4
        '
        Me.txtD0_4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD0_4.AutoSize = True
        Me.txtD0_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD0_4.Location = New System.Drawing.Point(5, 146)
        Me.txtD0_4.Name = "txtD0_4"
        Me.txtD0_4.Size = New System.Drawing.Size(138, 32)
        Me.txtD0_4.TabIndex = 3
        Me.txtD0_4.Text = "10.000"
        Me.txtD0_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtD0_3
        '
        Me.txtD0_3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD0_3.AutoSize = True
        Me.txtD0_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD0_3.Location = New System.Drawing.Point(5, 112)
        Me.txtD0_3.Name = "txtD0_3"
        Me.txtD0_3.Size = New System.Drawing.Size(138, 32)
        Me.txtD0_3.TabIndex = 2
        Me.txtD0_3.Text = "20.000"
        Me.txtD0_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtD0_2
        '
        Me.txtD0_2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD0_2.AutoSize = True
        Me.txtD0_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD0_2.Location = New System.Drawing.Point(5, 78)
        Me.txtD0_2.Name = "txtD0_2"
        Me.txtD0_2.Size = New System.Drawing.Size(138, 32)
        Me.txtD0_2.TabIndex = 1
        Me.txtD0_2.Text = "50.000"
        Me.txtD0_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtD0_1
        '
        Me.txtD0_1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD0_1.AutoSize = True
        Me.txtD0_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD0_1.Location = New System.Drawing.Point(5, 44)
        Me.txtD0_1.Name = "txtD0_1"
        Me.txtD0_1.Size = New System.Drawing.Size(138, 32)
        Me.txtD0_1.TabIndex = 0
        Me.txtD0_1.Text = "100.000"
        Me.txtD0_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(5, 384)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(138, 42)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "TOTAL"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtD1_1
        '
        Me.txtD1_1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD1_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD1_1.Location = New System.Drawing.Point(151, 47)
        Me.txtD1_1.Name = "txtD1_1"
        Me.txtD1_1.Size = New System.Drawing.Size(85, 29)
        Me.txtD1_1.TabIndex = 13
        Me.txtD1_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD1_2
        '
        Me.txtD1_2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD1_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD1_2.Location = New System.Drawing.Point(151, 81)
        Me.txtD1_2.Name = "txtD1_2"
        Me.txtD1_2.Size = New System.Drawing.Size(85, 29)
        Me.txtD1_2.TabIndex = 14
        Me.txtD1_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD1_3
        '
        Me.txtD1_3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD1_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD1_3.Location = New System.Drawing.Point(151, 115)
        Me.txtD1_3.Name = "txtD1_3"
        Me.txtD1_3.Size = New System.Drawing.Size(85, 29)
        Me.txtD1_3.TabIndex = 15
        Me.txtD1_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD1_4
        '
        Me.txtD1_4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD1_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD1_4.Location = New System.Drawing.Point(151, 149)
        Me.txtD1_4.Name = "txtD1_4"
        Me.txtD1_4.Size = New System.Drawing.Size(85, 29)
        Me.txtD1_4.TabIndex = 16
        Me.txtD1_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD1_5
        '
        Me.txtD1_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD1_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD1_5.Location = New System.Drawing.Point(151, 183)
        Me.txtD1_5.Name = "txtD1_5"
        Me.txtD1_5.Size = New System.Drawing.Size(85, 29)
        Me.txtD1_5.TabIndex = 17
        Me.txtD1_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD1_6
        '
        Me.txtD1_6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD1_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD1_6.Location = New System.Drawing.Point(151, 217)
        Me.txtD1_6.Name = "txtD1_6"
        Me.txtD1_6.Size = New System.Drawing.Size(85, 29)
        Me.txtD1_6.TabIndex = 18
        Me.txtD1_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD1_7
        '
        Me.txtD1_7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD1_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD1_7.Location = New System.Drawing.Point(151, 251)
        Me.txtD1_7.Name = "txtD1_7"
        Me.txtD1_7.Size = New System.Drawing.Size(85, 29)
        Me.txtD1_7.TabIndex = 19
        Me.txtD1_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD1_8
        '
        Me.txtD1_8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD1_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD1_8.Location = New System.Drawing.Point(151, 285)
        Me.txtD1_8.Name = "txtD1_8"
        Me.txtD1_8.Size = New System.Drawing.Size(85, 29)
        Me.txtD1_8.TabIndex = 20
        Me.txtD1_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD1_9
        '
        Me.txtD1_9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD1_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD1_9.Location = New System.Drawing.Point(151, 319)
        Me.txtD1_9.Name = "txtD1_9"
        Me.txtD1_9.Size = New System.Drawing.Size(85, 29)
        Me.txtD1_9.TabIndex = 21
        Me.txtD1_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.Lavender
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ForeColor = System.Drawing.Color.Black
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(12, 479)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(82, 38)
        Me.btnPrint.TabIndex = 17
        Me.btnPrint.Text = "Print"
        Me.btnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPrint.UseMnemonic = False
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnSetModal
        '
        Me.btnSetModal.BackColor = System.Drawing.Color.Lavender
        Me.btnSetModal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSetModal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSetModal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetModal.ForeColor = System.Drawing.Color.Black
        Me.btnSetModal.Image = CType(resources.GetObject("btnSetModal.Image"), System.Drawing.Image)
        Me.btnSetModal.Location = New System.Drawing.Point(558, 479)
        Me.btnSetModal.Name = "btnSetModal"
        Me.btnSetModal.Size = New System.Drawing.Size(107, 38)
        Me.btnSetModal.TabIndex = 18
        Me.btnSetModal.Text = "Set Modal"
        Me.btnSetModal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSetModal.UseMnemonic = False
        Me.btnSetModal.UseVisualStyleBackColor = False
        '
        'Hitung_Kas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(677, 520)
        Me.Controls.Add(Me.btnSetModal)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Head)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Hitung_Kas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Head.ResumeLayout(False)
        Me.Head.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents Head As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtD0_1 As System.Windows.Forms.Label
    Friend WithEvents txtD0_2 As System.Windows.Forms.Label
    Friend WithEvents txtD0_3 As System.Windows.Forms.Label
    Friend WithEvents txtD0_4 As System.Windows.Forms.Label
    Friend WithEvents txtD0_5 As System.Windows.Forms.Label
    Friend WithEvents txtD0_6 As System.Windows.Forms.Label
    Friend WithEvents txtD0_7 As System.Windows.Forms.Label
    Friend WithEvents txtD0_8 As System.Windows.Forms.Label
    Friend WithEvents txtD0_9 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtD1_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtD1_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtD1_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtD1_4 As System.Windows.Forms.TextBox
    Friend WithEvents txtD1_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtD1_6 As System.Windows.Forms.TextBox
    Friend WithEvents txtD1_7 As System.Windows.Forms.TextBox
    Friend WithEvents txtD1_8 As System.Windows.Forms.TextBox
    Friend WithEvents txtD1_9 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtD2_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtD2_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtD2_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtD2_4 As System.Windows.Forms.TextBox
    Friend WithEvents txtD2_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtD2_6 As System.Windows.Forms.TextBox
    Friend WithEvents txtD2_7 As System.Windows.Forms.TextBox
    Friend WithEvents txtD2_8 As System.Windows.Forms.TextBox
    Friend WithEvents txtD2_9 As System.Windows.Forms.TextBox
    Friend WithEvents txtD2_11 As System.Windows.Forms.TextBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnSetModal As System.Windows.Forms.Button
End Class
