<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XMPP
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XMPP))
        Me.txtMsg = New System.Windows.Forms.TextBox
        Me.btnSend = New System.Windows.Forms.Button
        Me.RTB = New System.Windows.Forms.RichTextBox
        Me.btnConnect = New System.Windows.Forms.Button
        Me.TimerIncoming = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblConected = New System.Windows.Forms.Label
        Me.btnClear = New System.Windows.Forms.Button
        Me.SP = New System.IO.Ports.SerialPort(Me.components)
        Me.txtMsg0 = New System.Windows.Forms.TextBox
        Me.txtNominal = New System.Windows.Forms.TextBox
        Me.txtPass = New System.Windows.Forms.TextBox
        Me.btnSend2 = New System.Windows.Forms.Button
        Me.btnLoadLog = New System.Windows.Forms.Button
        Me.TimerConnection = New System.Windows.Forms.Timer(Me.components)
        Me.btnClearChat = New System.Windows.Forms.Button
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.mnuSales = New System.Windows.Forms.ToolStripMenuItem
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtJID_Sender = New System.Windows.Forms.TextBox
        Me.txtJID_Password = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtJID_Reciever = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.grpSetting = New System.Windows.Forms.GroupBox
        Me.btnSetting = New System.Windows.Forms.Button
        Me.grpPulsa = New System.Windows.Forms.GroupBox
        Me.MenuStrip.SuspendLayout()
        Me.grpSetting.SuspendLayout()
        Me.grpPulsa.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtMsg
        '
        Me.txtMsg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMsg.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMsg.Location = New System.Drawing.Point(88, 231)
        Me.txtMsg.Name = "txtMsg"
        Me.txtMsg.Size = New System.Drawing.Size(426, 50)
        Me.txtMsg.TabIndex = 0
        '
        'btnSend
        '
        Me.btnSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSend.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSend.Location = New System.Drawing.Point(733, 231)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(59, 50)
        Me.btnSend.TabIndex = 1
        Me.btnSend.Text = "Send"
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'RTB
        '
        Me.RTB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTB.BackColor = System.Drawing.Color.Black
        Me.RTB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RTB.Font = New System.Drawing.Font("Lucida Console", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTB.ForeColor = System.Drawing.Color.LimeGreen
        Me.RTB.Location = New System.Drawing.Point(6, 19)
        Me.RTB.Name = "RTB"
        Me.RTB.Size = New System.Drawing.Size(721, 206)
        Me.RTB.TabIndex = 2
        Me.RTB.Text = ""
        '
        'btnConnect
        '
        Me.btnConnect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConnect.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConnect.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnConnect.Location = New System.Drawing.Point(733, 186)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(143, 39)
        Me.btnConnect.TabIndex = 3
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'TimerIncoming
        '
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(756, 139)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 17)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Connection Status :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblConected
        '
        Me.lblConected.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblConected.BackColor = System.Drawing.Color.Transparent
        Me.lblConected.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConected.Location = New System.Drawing.Point(755, 156)
        Me.lblConected.Name = "lblConected"
        Me.lblConected.Size = New System.Drawing.Size(121, 27)
        Me.lblConected.TabIndex = 5
        Me.lblConected.Text = "Disconected"
        Me.lblConected.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Location = New System.Drawing.Point(733, 52)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(143, 27)
        Me.btnClear.TabIndex = 6
        Me.btnClear.Text = "Hapus History Transaksi"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'SP
        '
        Me.SP.PortName = "COM3"
        '
        'txtMsg0
        '
        Me.txtMsg0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMsg0.Enabled = False
        Me.txtMsg0.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMsg0.Location = New System.Drawing.Point(6, 231)
        Me.txtMsg0.Name = "txtMsg0"
        Me.txtMsg0.Size = New System.Drawing.Size(76, 50)
        Me.txtMsg0.TabIndex = 7
        Me.txtMsg0.Text = "ISI"
        '
        'txtNominal
        '
        Me.txtNominal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNominal.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNominal.Location = New System.Drawing.Point(520, 231)
        Me.txtNominal.Name = "txtNominal"
        Me.txtNominal.Size = New System.Drawing.Size(83, 50)
        Me.txtNominal.TabIndex = 8
        '
        'txtPass
        '
        Me.txtPass.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPass.Enabled = False
        Me.txtPass.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPass.Location = New System.Drawing.Point(609, 231)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.Size = New System.Drawing.Size(118, 50)
        Me.txtPass.TabIndex = 9
        Me.txtPass.Text = "1111"
        '
        'btnSend2
        '
        Me.btnSend2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSend2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSend2.Location = New System.Drawing.Point(817, 231)
        Me.btnSend2.Name = "btnSend2"
        Me.btnSend2.Size = New System.Drawing.Size(59, 50)
        Me.btnSend2.TabIndex = 10
        Me.btnSend2.Text = "Send" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Other"
        Me.btnSend2.UseVisualStyleBackColor = True
        '
        'btnLoadLog
        '
        Me.btnLoadLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLoadLog.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoadLog.Location = New System.Drawing.Point(733, 19)
        Me.btnLoadLog.Name = "btnLoadLog"
        Me.btnLoadLog.Size = New System.Drawing.Size(143, 27)
        Me.btnLoadLog.TabIndex = 11
        Me.btnLoadLog.Text = "History Transaksi"
        Me.btnLoadLog.UseVisualStyleBackColor = True
        '
        'TimerConnection
        '
        Me.TimerConnection.Interval = 2000
        '
        'btnClearChat
        '
        Me.btnClearChat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearChat.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearChat.Location = New System.Drawing.Point(733, 83)
        Me.btnClearChat.Name = "btnClearChat"
        Me.btnClearChat.Size = New System.Drawing.Size(143, 27)
        Me.btnClearChat.TabIndex = 12
        Me.btnClearChat.Text = "Kosongkan Chat"
        Me.btnClearChat.UseVisualStyleBackColor = True
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSales})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(906, 24)
        Me.MenuStrip.TabIndex = 13
        Me.MenuStrip.Visible = False
        '
        'mnuSales
        '
        Me.mnuSales.Name = "mnuSales"
        Me.mnuSales.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuSales.Size = New System.Drawing.Size(45, 20)
        Me.mnuSales.Text = "Sales"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 17)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "XMPP Account"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtJID_Sender
        '
        Me.txtJID_Sender.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtJID_Sender.Location = New System.Drawing.Point(114, 19)
        Me.txtJID_Sender.Name = "txtJID_Sender"
        Me.txtJID_Sender.Size = New System.Drawing.Size(128, 20)
        Me.txtJID_Sender.TabIndex = 15
        '
        'txtJID_Password
        '
        Me.txtJID_Password.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtJID_Password.Location = New System.Drawing.Point(114, 45)
        Me.txtJID_Password.Name = "txtJID_Password"
        Me.txtJID_Password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtJID_Password.Size = New System.Drawing.Size(128, 20)
        Me.txtJID_Password.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 17)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Password"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 17)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Reciever"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtJID_Reciever
        '
        Me.txtJID_Reciever.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtJID_Reciever.Location = New System.Drawing.Point(114, 71)
        Me.txtJID_Reciever.Name = "txtJID_Reciever"
        Me.txtJID_Reciever.Size = New System.Drawing.Size(128, 20)
        Me.txtJID_Reciever.TabIndex = 18
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(183, 97)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(59, 26)
        Me.btnSave.TabIndex = 20
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'grpSetting
        '
        Me.grpSetting.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSetting.Controls.Add(Me.Label2)
        Me.grpSetting.Controls.Add(Me.btnSave)
        Me.grpSetting.Controls.Add(Me.txtJID_Sender)
        Me.grpSetting.Controls.Add(Me.Label4)
        Me.grpSetting.Controls.Add(Me.txtJID_Password)
        Me.grpSetting.Controls.Add(Me.txtJID_Reciever)
        Me.grpSetting.Controls.Add(Me.Label3)
        Me.grpSetting.Location = New System.Drawing.Point(466, 19)
        Me.grpSetting.Name = "grpSetting"
        Me.grpSetting.Size = New System.Drawing.Size(261, 134)
        Me.grpSetting.TabIndex = 21
        Me.grpSetting.TabStop = False
        Me.grpSetting.Text = "Setting"
        '
        'btnSetting
        '
        Me.btnSetting.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSetting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSetting.Image = CType(resources.GetObject("btnSetting.Image"), System.Drawing.Image)
        Me.btnSetting.Location = New System.Drawing.Point(839, 111)
        Me.btnSetting.Name = "btnSetting"
        Me.btnSetting.Size = New System.Drawing.Size(37, 25)
        Me.btnSetting.TabIndex = 192
        Me.btnSetting.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSetting.UseVisualStyleBackColor = True
        '
        'grpPulsa
        '
        Me.grpPulsa.Controls.Add(Me.txtPass)
        Me.grpPulsa.Controls.Add(Me.btnSend2)
        Me.grpPulsa.Controls.Add(Me.txtNominal)
        Me.grpPulsa.Controls.Add(Me.btnSetting)
        Me.grpPulsa.Controls.Add(Me.txtMsg0)
        Me.grpPulsa.Controls.Add(Me.grpSetting)
        Me.grpPulsa.Controls.Add(Me.txtMsg)
        Me.grpPulsa.Controls.Add(Me.btnClearChat)
        Me.grpPulsa.Controls.Add(Me.btnLoadLog)
        Me.grpPulsa.Controls.Add(Me.lblConected)
        Me.grpPulsa.Controls.Add(Me.btnClear)
        Me.grpPulsa.Controls.Add(Me.Label1)
        Me.grpPulsa.Controls.Add(Me.btnConnect)
        Me.grpPulsa.Controls.Add(Me.btnSend)
        Me.grpPulsa.Controls.Add(Me.RTB)
        Me.grpPulsa.Location = New System.Drawing.Point(3, 12)
        Me.grpPulsa.Name = "grpPulsa"
        Me.grpPulsa.Size = New System.Drawing.Size(882, 287)
        Me.grpPulsa.TabIndex = 193
        Me.grpPulsa.TabStop = False
        Me.grpPulsa.Text = "Pulsa Elektrik"
        '
        'XMPP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(906, 544)
        Me.Controls.Add(Me.grpPulsa)
        Me.Controls.Add(Me.MenuStrip)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "XMPP"
        Me.Text = "TOKO VOUCHER"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.grpSetting.ResumeLayout(False)
        Me.grpSetting.PerformLayout()
        Me.grpPulsa.ResumeLayout(False)
        Me.grpPulsa.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtMsg As System.Windows.Forms.TextBox
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents RTB As System.Windows.Forms.RichTextBox
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents TimerIncoming As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblConected As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents SP As System.IO.Ports.SerialPort
    Friend WithEvents txtMsg0 As System.Windows.Forms.TextBox
    Friend WithEvents txtNominal As System.Windows.Forms.TextBox
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents btnSend2 As System.Windows.Forms.Button
    Friend WithEvents btnLoadLog As System.Windows.Forms.Button
    Friend WithEvents TimerConnection As System.Windows.Forms.Timer
    Friend WithEvents btnClearChat As System.Windows.Forms.Button
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuSales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtJID_Sender As System.Windows.Forms.TextBox
    Friend WithEvents txtJID_Password As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtJID_Reciever As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents grpSetting As System.Windows.Forms.GroupBox
    Friend WithEvents btnSetting As System.Windows.Forms.Button
    Friend WithEvents grpPulsa As System.Windows.Forms.GroupBox

End Class
