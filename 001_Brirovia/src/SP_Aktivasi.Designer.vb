<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SP_Aktivasi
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
        Me.lblJudul = New System.Windows.Forms.Label()
        Me.lblPetunjuk = New System.Windows.Forms.Label()
        Me.lblWA = New System.Windows.Forms.Label()
        Me.txtWA = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblWaHint = New System.Windows.Forms.Label()
        Me.btnKirimKode = New System.Windows.Forms.Button()
        Me.lblKanal = New System.Windows.Forms.Label()
        Me.lblOTP = New System.Windows.Forms.Label()
        Me.txtOTP = New System.Windows.Forms.TextBox()
        Me.btnAktifkan = New System.Windows.Forms.Button()
        Me.btnKirimUlang = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.btnTutup = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblJudul
        '
        Me.lblJudul.AutoSize = True
        Me.lblJudul.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblJudul.Location = New System.Drawing.Point(12, 12)
        Me.lblJudul.Name = "lblJudul"
        Me.lblJudul.Size = New System.Drawing.Size(250, 21)
        Me.lblJudul.TabIndex = 0
        Me.lblJudul.Text = "Aktivasi PPOB Server Pulsa"
        '
        'lblPetunjuk
        '
        Me.lblPetunjuk.Location = New System.Drawing.Point(12, 40)
        Me.lblPetunjuk.Name = "lblPetunjuk"
        Me.lblPetunjuk.Size = New System.Drawing.Size(536, 34)
        Me.lblPetunjuk.TabIndex = 1
        Me.lblPetunjuk.Text = "Aktifkan sekali per toko: isi nomor WhatsApp & email, minta kode aktivasi, lalu ma" & _
            "sukkan kode yang diterima. Kode agen & kode akses akan terisi otomatis."
        '
        'lblWA
        '
        Me.lblWA.AutoSize = True
        Me.lblWA.Location = New System.Drawing.Point(12, 82)
        Me.lblWA.Name = "lblWA"
        Me.lblWA.Size = New System.Drawing.Size(160, 17)
        Me.lblWA.TabIndex = 2
        Me.lblWA.Text = "Nomor WhatsApp (wajib)"
        '
        'txtWA
        '
        Me.txtWA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtWA.Location = New System.Drawing.Point(12, 102)
        Me.txtWA.Name = "txtWA"
        Me.txtWA.Size = New System.Drawing.Size(240, 25)
        Me.txtWA.TabIndex = 3
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(268, 82)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(42, 17)
        Me.lblEmail.TabIndex = 4
        Me.lblEmail.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEmail.Location = New System.Drawing.Point(268, 102)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(280, 25)
        Me.txtEmail.TabIndex = 5
        '
        'lblWaHint
        '
        Me.lblWaHint.Location = New System.Drawing.Point(12, 130)
        Me.lblWaHint.Name = "lblWaHint"
        Me.lblWaHint.Size = New System.Drawing.Size(536, 20)
        Me.lblWaHint.TabIndex = 6
        Me.lblWaHint.Text = "Nomor WhatsApp WAJIB diisi (contoh 0812xxxxxxx atau 62812xxxxxxx)."
        '
        'btnKirimKode
        '
        Me.btnKirimKode.Location = New System.Drawing.Point(12, 156)
        Me.btnKirimKode.Name = "btnKirimKode"
        Me.btnKirimKode.Size = New System.Drawing.Size(150, 30)
        Me.btnKirimKode.TabIndex = 7
        Me.btnKirimKode.Text = "Kirim Kode"
        Me.btnKirimKode.UseVisualStyleBackColor = True
        '
        'lblKanal
        '
        Me.lblKanal.Location = New System.Drawing.Point(12, 196)
        Me.lblKanal.Name = "lblKanal"
        Me.lblKanal.Size = New System.Drawing.Size(536, 22)
        Me.lblKanal.TabIndex = 8
        '
        'lblOTP
        '
        Me.lblOTP.AutoSize = True
        Me.lblOTP.Location = New System.Drawing.Point(12, 224)
        Me.lblOTP.Name = "lblOTP"
        Me.lblOTP.Size = New System.Drawing.Size(64, 17)
        Me.lblOTP.TabIndex = 9
        Me.lblOTP.Text = "Kode OTP"
        '
        'txtOTP
        '
        Me.txtOTP.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOTP.Location = New System.Drawing.Point(12, 244)
        Me.txtOTP.Name = "txtOTP"
        Me.txtOTP.Size = New System.Drawing.Size(160, 25)
        Me.txtOTP.TabIndex = 10
        '
        'btnAktifkan
        '
        Me.btnAktifkan.Location = New System.Drawing.Point(180, 242)
        Me.btnAktifkan.Name = "btnAktifkan"
        Me.btnAktifkan.Size = New System.Drawing.Size(180, 30)
        Me.btnAktifkan.TabIndex = 11
        Me.btnAktifkan.Text = "Verifikasi && Aktifkan"
        Me.btnAktifkan.UseVisualStyleBackColor = True
        '
        'btnKirimUlang
        '
        Me.btnKirimUlang.Location = New System.Drawing.Point(368, 242)
        Me.btnKirimUlang.Name = "btnKirimUlang"
        Me.btnKirimUlang.Size = New System.Drawing.Size(120, 30)
        Me.btnKirimUlang.TabIndex = 12
        Me.btnKirimUlang.Text = "Kirim Ulang"
        Me.btnKirimUlang.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStatus.Location = New System.Drawing.Point(12, 284)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(536, 66)
        Me.lblStatus.TabIndex = 13
        '
        'btnTutup
        '
        Me.btnTutup.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnTutup.Location = New System.Drawing.Point(448, 358)
        Me.btnTutup.Name = "btnTutup"
        Me.btnTutup.Size = New System.Drawing.Size(100, 30)
        Me.btnTutup.TabIndex = 14
        Me.btnTutup.Text = "Tutup"
        Me.btnTutup.UseVisualStyleBackColor = True
        '
        'SP_Aktivasi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnTutup
        Me.ClientSize = New System.Drawing.Size(560, 402)
        Me.Controls.Add(Me.btnTutup)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.btnKirimUlang)
        Me.Controls.Add(Me.btnAktifkan)
        Me.Controls.Add(Me.txtOTP)
        Me.Controls.Add(Me.lblOTP)
        Me.Controls.Add(Me.lblKanal)
        Me.Controls.Add(Me.btnKirimKode)
        Me.Controls.Add(Me.lblWaHint)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtWA)
        Me.Controls.Add(Me.lblWA)
        Me.Controls.Add(Me.lblPetunjuk)
        Me.Controls.Add(Me.lblJudul)
        Me.EnableGlass = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SP_Aktivasi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Aktivasi PPOB (Server Pulsa)"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblJudul As System.Windows.Forms.Label
    Friend WithEvents lblPetunjuk As System.Windows.Forms.Label
    Friend WithEvents lblWA As System.Windows.Forms.Label
    Friend WithEvents txtWA As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblWaHint As System.Windows.Forms.Label
    Friend WithEvents btnKirimKode As System.Windows.Forms.Button
    Friend WithEvents lblKanal As System.Windows.Forms.Label
    Friend WithEvents lblOTP As System.Windows.Forms.Label
    Friend WithEvents txtOTP As System.Windows.Forms.TextBox
    Friend WithEvents btnAktifkan As System.Windows.Forms.Button
    Friend WithEvents btnKirimUlang As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnTutup As System.Windows.Forms.Button
End Class
