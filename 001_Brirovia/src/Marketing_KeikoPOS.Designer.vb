<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Marketing_KeikoPOS
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        Try
            If disposing AndAlso (Not components Is Nothing) Then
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Marketing_KeikoPOS))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblSubtitle = New System.Windows.Forms.Label()
        Me.lineDivider = New System.Windows.Forms.Label()
        Me.pnlPromo = New System.Windows.Forms.Panel()
        Me.lblKodePromo = New System.Windows.Forms.Label()
        Me.txtKodeAktivasi = New System.Windows.Forms.TextBox()
        Me.btnCopyKode = New System.Windows.Forms.Button()
        Me.lblPromoTitle = New System.Windows.Forms.Label()
        Me.lblPromoDetail = New System.Windows.Forms.Label()
        Me.pnlMigration = New System.Windows.Forms.Panel()
        Me.lblMigrationTitle = New System.Windows.Forms.Label()
        Me.lblMigrationDetail = New System.Windows.Forms.Label()
        Me.lblFooter = New System.Windows.Forms.Label()
        Me.lnkPlayVideo = New System.Windows.Forms.LinkLabel()
        Me.chkDontShow = New System.Windows.Forms.CheckBox()
        Me.btnDownload = New System.Windows.Forms.Button()
        Me.btnPlayStore = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.PanelVideo = New System.Windows.Forms.Panel()
        Me.lblDisclaimer = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlPromo.SuspendLayout()
        Me.pnlMigration.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lblTitle.Location = New System.Drawing.Point(12, 112)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(212, 20)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Kenapa Beralih ke KeikoPOS?"
        '
        'lblSubtitle
        '
        Me.lblSubtitle.AutoSize = True
        Me.lblSubtitle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lblSubtitle.Location = New System.Drawing.Point(13, 141)
        Me.lblSubtitle.Name = "lblSubtitle"
        Me.lblSubtitle.Size = New System.Drawing.Size(339, 15)
        Me.lblSubtitle.TabIndex = 1
        Me.lblSubtitle.Text = "Sistem POS Modern berbasis Cross-Platform untuk Bisnis Anda"
        '
        'lineDivider
        '
        Me.lineDivider.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lineDivider.Location = New System.Drawing.Point(12, 11)
        Me.lineDivider.Name = "lineDivider"
        Me.lineDivider.Size = New System.Drawing.Size(600, 2)
        Me.lineDivider.TabIndex = 2
        '
        'pnlPromo
        '
        Me.pnlPromo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.pnlPromo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPromo.Controls.Add(Me.lblKodePromo)
        Me.pnlPromo.Controls.Add(Me.txtKodeAktivasi)
        Me.pnlPromo.Controls.Add(Me.btnCopyKode)
        Me.pnlPromo.Controls.Add(Me.lblPromoTitle)
        Me.pnlPromo.Controls.Add(Me.lblPromoDetail)
        Me.pnlPromo.Location = New System.Drawing.Point(626, 386)
        Me.pnlPromo.Name = "pnlPromo"
        Me.pnlPromo.Size = New System.Drawing.Size(712, 100)
        Me.pnlPromo.TabIndex = 3
        Me.pnlPromo.Visible = False
        '
        'lblKodePromo
        '
        Me.lblKodePromo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblKodePromo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.lblKodePromo.Location = New System.Drawing.Point(16, 66)
        Me.lblKodePromo.Name = "lblKodePromo"
        Me.lblKodePromo.Size = New System.Drawing.Size(110, 24)
        Me.lblKodePromo.TabIndex = 4
        Me.lblKodePromo.Text = "Kode Promo Anda"
        Me.lblKodePromo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKodeAktivasi
        '
        Me.txtKodeAktivasi.BackColor = System.Drawing.Color.White
        Me.txtKodeAktivasi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKodeAktivasi.Font = New System.Drawing.Font("Consolas", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtKodeAktivasi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtKodeAktivasi.Location = New System.Drawing.Point(126, 67)
        Me.txtKodeAktivasi.Name = "txtKodeAktivasi"
        Me.txtKodeAktivasi.ReadOnly = True
        Me.txtKodeAktivasi.Size = New System.Drawing.Size(280, 23)
        Me.txtKodeAktivasi.TabIndex = 2
        '
        'btnCopyKode
        '
        Me.btnCopyKode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyKode.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnCopyKode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCopyKode.Location = New System.Drawing.Point(412, 66)
        Me.btnCopyKode.Name = "btnCopyKode"
        Me.btnCopyKode.Size = New System.Drawing.Size(55, 24)
        Me.btnCopyKode.TabIndex = 3
        Me.btnCopyKode.Text = "Copy"
        Me.btnCopyKode.UseVisualStyleBackColor = True
        '
        'lblPromoTitle
        '
        Me.lblPromoTitle.AutoSize = True
        Me.lblPromoTitle.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblPromoTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPromoTitle.Location = New System.Drawing.Point(15, 8)
        Me.lblPromoTitle.Name = "lblPromoTitle"
        Me.lblPromoTitle.Size = New System.Drawing.Size(391, 20)
        Me.lblPromoTitle.TabIndex = 0
        Me.lblPromoTitle.Text = "GRATIS 1 TAHUN Enterprise untuk Pengguna Brirovia!"
        '
        'lblPromoDetail
        '
        Me.lblPromoDetail.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblPromoDetail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.lblPromoDetail.Location = New System.Drawing.Point(15, 32)
        Me.lblPromoDetail.Name = "lblPromoDetail"
        Me.lblPromoDetail.Size = New System.Drawing.Size(580, 30)
        Me.lblPromoDetail.TabIndex = 1
        Me.lblPromoDetail.Text = "Masukkan Kode Aktivasi Brirovia Anda saat registrasi KeikoPOS. Akun Enterprise (fi" & _
    "tur lengkap) akan diaktifkan selama 6 bulan— tanpa biaya."
        '
        'pnlMigration
        '
        Me.pnlMigration.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.pnlMigration.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMigration.Controls.Add(Me.lblMigrationTitle)
        Me.pnlMigration.Controls.Add(Me.lblMigrationDetail)
        Me.pnlMigration.Location = New System.Drawing.Point(626, 492)
        Me.pnlMigration.Name = "pnlMigration"
        Me.pnlMigration.Size = New System.Drawing.Size(712, 80)
        Me.pnlMigration.TabIndex = 7
        '
        'lblMigrationTitle
        '
        Me.lblMigrationTitle.AutoSize = True
        Me.lblMigrationTitle.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblMigrationTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(27, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.lblMigrationTitle.Location = New System.Drawing.Point(15, 8)
        Me.lblMigrationTitle.Name = "lblMigrationTitle"
        Me.lblMigrationTitle.Size = New System.Drawing.Size(349, 20)
        Me.lblMigrationTitle.TabIndex = 0
        Me.lblMigrationTitle.Text = "Migrasi 1 Klik — Data Brirovia Langsung Pindah!"
        '
        'lblMigrationDetail
        '
        Me.lblMigrationDetail.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblMigrationDetail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.lblMigrationDetail.Location = New System.Drawing.Point(15, 32)
        Me.lblMigrationDetail.Name = "lblMigrationDetail"
        Me.lblMigrationDetail.Size = New System.Drawing.Size(580, 45)
        Me.lblMigrationDetail.TabIndex = 1
        Me.lblMigrationDetail.Text = "Semua data Barang, Customer, Supplier, Stok, dan Harga bisa dipindahkan ke KeikoP" & _
    "OS dalam 1 klik. Tidak perlu input ulang. Format data Brirovia langsung kompatib" & _
    "el — siap pakai di hari yang sama."
        '
        'lblFooter
        '
        Me.lblFooter.AutoSize = True
        Me.lblFooter.Font = New System.Drawing.Font("Segoe UI", 8.5!, System.Drawing.FontStyle.Italic)
        Me.lblFooter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblFooter.Location = New System.Drawing.Point(1008, 586)
        Me.lblFooter.Name = "lblFooter"
        Me.lblFooter.Size = New System.Drawing.Size(330, 15)
        Me.lblFooter.TabIndex = 4
        Me.lblFooter.Text = "https://pos-vendor.example/product/keikopos  |  Hubungi: 080000000000"
        '
        'lnkPlayVideo
        '
        Me.lnkPlayVideo.AutoSize = True
        Me.lnkPlayVideo.Font = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Bold)
        Me.lnkPlayVideo.Location = New System.Drawing.Point(13, 622)
        Me.lnkPlayVideo.Name = "lnkPlayVideo"
        Me.lnkPlayVideo.Size = New System.Drawing.Size(159, 17)
        Me.lnkPlayVideo.TabIndex = 8
        Me.lnkPlayVideo.TabStop = True
        Me.lnkPlayVideo.Text = "▶ Lihat Demo KeikoPOS"
        '
        'chkDontShow
        '
        Me.chkDontShow.AutoSize = True
        Me.chkDontShow.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkDontShow.Location = New System.Drawing.Point(626, 586)
        Me.chkDontShow.Name = "chkDontShow"
        Me.chkDontShow.Size = New System.Drawing.Size(141, 19)
        Me.chkDontShow.TabIndex = 9
        Me.chkDontShow.Text = "Jangan tampilkan lagi"
        Me.chkDontShow.UseVisualStyleBackColor = True
        '
        'btnDownload
        '
        Me.btnDownload.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnDownload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDownload.FlatAppearance.BorderSize = 0
        Me.btnDownload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDownload.Font = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Bold)
        Me.btnDownload.ForeColor = System.Drawing.Color.White
        Me.btnDownload.Location = New System.Drawing.Point(964, 611)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(197, 38)
        Me.btnDownload.TabIndex = 5
        Me.btnDownload.Text = "Download untuk Windows"
        Me.btnDownload.UseVisualStyleBackColor = False
        '
        'btnPlayStore
        '
        Me.btnPlayStore.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(34, Byte), Integer))
        Me.btnPlayStore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPlayStore.FlatAppearance.BorderSize = 0
        Me.btnPlayStore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlayStore.Font = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Bold)
        Me.btnPlayStore.ForeColor = System.Drawing.Color.White
        Me.btnPlayStore.Location = New System.Drawing.Point(1167, 611)
        Me.btnPlayStore.Name = "btnPlayStore"
        Me.btnPlayStore.Size = New System.Drawing.Size(171, 38)
        Me.btnPlayStore.TabIndex = 10
        Me.btnPlayStore.Text = "Download di Play Store"
        Me.btnPlayStore.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnClose.Location = New System.Drawing.Point(626, 611)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 38)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Nanti Saja"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'PanelVideo
        '
        Me.PanelVideo.Location = New System.Drawing.Point(626, 12)
        Me.PanelVideo.Name = "PanelVideo"
        Me.PanelVideo.Size = New System.Drawing.Size(712, 368)
        Me.PanelVideo.TabIndex = 11
        '
        'lblDisclaimer
        '
        Me.lblDisclaimer.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisclaimer.ForeColor = System.Drawing.Color.Crimson
        Me.lblDisclaimer.Location = New System.Drawing.Point(12, 22)
        Me.lblDisclaimer.Name = "lblDisclaimer"
        Me.lblDisclaimer.Size = New System.Drawing.Size(600, 79)
        Me.lblDisclaimer.TabIndex = 12
        Me.lblDisclaimer.Text = resources.GetString("lblDisclaimer.Text")
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(12, 101)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(600, 2)
        Me.Label1.TabIndex = 13
        '
        'Marketing_KeikoPOS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1350, 661)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblDisclaimer)
        Me.Controls.Add(Me.PanelVideo)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblSubtitle)
        Me.Controls.Add(Me.lineDivider)
        Me.Controls.Add(Me.pnlPromo)
        Me.Controls.Add(Me.pnlMigration)
        Me.Controls.Add(Me.lblFooter)
        Me.Controls.Add(Me.lnkPlayVideo)
        Me.Controls.Add(Me.chkDontShow)
        Me.Controls.Add(Me.btnDownload)
        Me.Controls.Add(Me.btnPlayStore)
        Me.Controls.Add(Me.btnClose)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Marketing_KeikoPOS"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "KeikoPOS - Upgrade ke Sistem POS Modern"
        Me.pnlPromo.ResumeLayout(False)
        Me.pnlPromo.PerformLayout()
        Me.pnlMigration.ResumeLayout(False)
        Me.pnlMigration.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblSubtitle As Label
    Friend WithEvents lineDivider As Label
    Friend WithEvents pnlPromo As Panel
    Friend WithEvents lblPromoTitle As Label
    Friend WithEvents lblPromoDetail As Label
    Friend WithEvents txtKodeAktivasi As TextBox
    Friend WithEvents btnCopyKode As Button
    Friend WithEvents pnlMigration As Panel
    Friend WithEvents lblMigrationTitle As Label
    Friend WithEvents lblMigrationDetail As Label
    Friend WithEvents lblFooter As Label
    Friend WithEvents lnkPlayVideo As LinkLabel
    Friend WithEvents chkDontShow As CheckBox
    Friend WithEvents btnDownload As Button
    Friend WithEvents btnPlayStore As Button
    Friend WithEvents btnClose As Button
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents PanelVideo As Panel
    Friend WithEvents lblKodePromo As Label
    Friend WithEvents lblDisclaimer As Label
    Friend WithEvents Label1 As Label
End Class
