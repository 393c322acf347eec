''' <summary>
''' A two-step form activates the PPOB link with the server. In step one the user enters a WhatsApp
''' number and an email and asks for a code. In step two the user enters the OTP, and the form
''' verifies it and claims an agent code and an access code. Control runs from Load to
''' TampilkanLangkahEmail, then to KirimKode, which on success calls TampilkanLangkahOtp, then to
''' btnAktifkan_Click, which calls Verifikasi and then Klaim. The start request and the claim
''' request both pass the claim token that TokenKlaim keeps in My.Settings.
''' </summary>
Public Class SP_Aktivasi

    ''' <summary>
    ''' Set to True only after a successful claim saves new credentials, and nothing in this form
    ''' sets it back to False.
    ''' </summary>
    Public KredensialBerubah As Boolean = False

    Private Sub SP_Aktivasi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Call Fungsi.GET_System()
        Catch ex As Exception
            ' abaikan — info toko hanya untuk pra-isi nomor WA
        End Try

        ' The stored phone fills the field only when it is blank, so a number already in the field
        ' is never overwritten.
        If txtWA.Text.Trim = "" AndAlso Not String.IsNullOrEmpty(GlobalVariable.Telpon) Then
            txtWA.Text = GlobalVariable.Telpon
        End If
        txtEmail.Text = My.Settings.ServerPulsaEmail

        ' The form always opens in step one, and PeriksaWa runs here so the hint matches the
        ' pre-filled number.
        TampilkanLangkahEmail()

        ' Focus goes to the WhatsApp field if it is still blank, otherwise to the email field.
        If txtWA.Text.Trim = "" Then txtWA.Select() Else txtEmail.Select()
    End Sub

    ' ==========================================================
    '  Status tampilan — terpandu berurutan (2 langkah + info)
    ' ==========================================================

    '    Langkah 1 — WA/email aktif, tombol kirim kode; OTP masih dikunci.
    Private Sub TampilkanLangkahEmail()
        txtWA.Enabled = True
        txtEmail.Enabled = True
        btnKirimKode.Enabled = True
        txtOTP.Enabled = False
        btnAktifkan.Enabled = False
        btnKirimUlang.Enabled = False
        lblKanal.Text = ""
        ' Refreshes the WhatsApp hint each time step one is shown.
        Call PeriksaWa()
    End Sub

    '    Langkah 2 — kode sudah terkirim; kunci WA/email, aktifkan input OTP.
    Private Sub TampilkanLangkahOtp(ByVal Kanal As String)
        txtWA.Enabled = False
        txtEmail.Enabled = False
        btnKirimKode.Enabled = False
        txtOTP.Enabled = True
        btnAktifkan.Enabled = True
        btnKirimUlang.Enabled = True
        ' Shows the channel the server reported for sending the code, together with the trimmed
        ' email.
        lblKanal.Text = SP_Auth.TeksKanal(Kanal, txtEmail.Text.Trim)
        ' Clears any earlier OTP so that a resend starts with an empty field.
        txtOTP.Text = ""
        txtOTP.Select()
    End Sub

    Private Sub TampilkanStatus(ByVal Pesan As String, ByVal Galat As Boolean)
        lblStatus.Text = Pesan
        ' Errors show in red and successes in green.
        lblStatus.ForeColor = If(Galat, Drawing.Color.Firebrick, Drawing.Color.ForestGreen)
    End Sub

    Private Sub PeriksaWa()
        ' SP_Auth.WaSah holds the validity rule, and txtWA_TextChanged calls this check on every
        ' edit.
        If SP_Auth.WaSah(txtWA.Text) Then
            lblWaHint.ForeColor = Drawing.Color.DimGray
            lblWaHint.Text = "Nomor ini didaftarkan sebagai identitas agen di Server Pulsa."
        Else
            lblWaHint.ForeColor = Drawing.Color.Firebrick
            lblWaHint.Text = "Nomor WhatsApp WAJIB diisi (contoh 0812xxxxxxx atau 62812xxxxxxx)."
        End If
    End Sub

    Private Sub txtWA_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtWA.TextChanged
        Call PeriksaWa()
    End Sub

    Private Function PastikanIsian() As Boolean
        ' The WhatsApp number is checked before the email. Checking stops at the first failure,
        ' which gets focus, so True means both fields passed.
        If Not SP_Auth.WaSah(txtWA.Text) Then
            TampilkanStatus("Nomor WhatsApp wajib diisi (contoh 0812xxxxxxx / 62812xxxxxxx).", True)
            txtWA.Select()
            Return False
        End If
        If Not SP_Auth.EmailSah(txtEmail.Text) Then
            TampilkanStatus("Email tidak valid.", True)
            txtEmail.Select()
            Return False
        End If
        Return True
    End Function

    Private Function UrlServer() As String
        Dim Url As String = My.Settings.ServerPulsaURL
        ' A missing or blank setting falls back to the built-in URL, and the result is always
        ' trimmed.
        If Url Is Nothing OrElse Url.Trim = "" Then Url = "https://ppob.example"
        Return Url.Trim
    End Function

    '    TokenKlaim lokal unik: disimpan di Setting sekali
    '    (kosong / format lama diperbarui otomatis).
    Private Function TokenKlaim() As String
        Dim Token As String = My.Settings.ServerPulsaTokenKlaim
        ' A token that is missing or shorter than 32 characters after trimming is replaced and
        ' saved at once. After that, every call reuses the same stored token.
        If Token Is Nothing OrElse Token.Trim.Length < 32 Then
            Token = SP_Auth.TokenKlaimBaru()
            My.Settings.ServerPulsaTokenKlaim = Token
            My.Settings.Save()
        End If
        Return Token
    End Function

    ' ==========================================================
    '  Tombol — Langkah 1: minta kode aktivasi
    ' ==========================================================
    Private Sub btnKirimKode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnKirimKode.Click
        KirimKode(False)
    End Sub

    Private Sub btnKirimUlang_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnKirimUlang.Click
        KirimKode(True)
    End Sub

    ' KirimUlang = True: minta ulang kode aktivasi.
    Private Sub KirimKode(ByVal KirimUlang As Boolean)
        ' Validation runs before the buttons are locked, so invalid input leaves the form
        ' unchanged.
        If Not PastikanIsian() Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        btnKirimKode.Enabled = False
        btnKirimUlang.Enabled = False
        Try
            ' The email is trimmed and lower-cased. btnAktifkan_Click does the same, so the start,
            ' verify and claim requests all send the same string.
            Dim Email As String = txtEmail.Text.Trim.ToLower
            Dim Klien As New SP_Pendaftaran(UrlServer())
            Dim Naper As String = ""
            Try
                ' A Nothing value, or any error reading Naper, leaves it as an empty string.
                Naper = If(GlobalVariable.Naper, "")
            Catch ex As Exception

            End Try

            Dim Hasil As SP_HasilDaftar = Klien.Mulai(Email, Naper, "", txtWA.Text.Trim, TokenKlaim(), KirimUlang)
            If Not Hasil.Ok Then
                TampilkanStatus(SP_Auth.PesanGalatDaftar(Hasil.KodeError, Hasil.Pesan), True)
                Exit Sub
            End If
            ' The email is saved only after the server accepts the request.
            My.Settings.ServerPulsaEmail = Email
            My.Settings.Save()

            '            Email sudah terverifikasi: minta kode baru sekali lagi.
            Dim KanalOTP As String = Hasil.KanalOtp
            Dim PesanUlang As String = ""
            Dim GalatUlang As Boolean = False
            ' If SP_Auth.PerluKirimUlang says so, a second Mulai call with KirimUlang True is
            ' made, and its channel replaces the first one. For example, if the first reply says
            ' Terverifikasi True and KirimUlang was False, this second call may be made.
            If SP_Auth.PerluKirimUlang(Hasil.Terverifikasi, KirimUlang) Then
                Dim HasilUlang As SP_HasilDaftar = Klien.Mulai(Email, Naper, "", txtWA.Text.Trim, TokenKlaim(), True)
                If HasilUlang.Ok Then
                    KanalOTP = HasilUlang.KanalOtp
                    PesanUlang = "Email ini sudah terdaftar di Server Pulsa — kode BARU dikirim ulang."
                Else
                    PesanUlang = SP_Auth.PesanGalatDaftar(HasilUlang.KodeError, HasilUlang.Pesan)
                    GalatUlang = True
                End If
            End If

            ' Step two is shown even when the second request failed. Its message is set afterwards
            ' because TampilkanLangkahOtp does not touch lblStatus.
            TampilkanLangkahOtp(KanalOTP)
            If PesanUlang <> "" Then
                TampilkanStatus(PesanUlang, GalatUlang)
            End If
        Catch ex As Exception
            TampilkanStatus("Gagal meminta kode aktivasi: " & ex.Message, True)
        Finally
            Me.Cursor = Cursors.Default
            ' txtOTP becomes enabled only inside TampilkanLangkahOtp. So after a failure in step
            ' one, Kirim Kode is enabled again, and after success, Kirim Ulang is enabled.
            If txtOTP.Enabled Then
                btnKirimUlang.Enabled = True
            Else
                btnKirimKode.Enabled = True
            End If
        End Try
    End Sub

    ' ==========================================================
    '  Tombol — Langkah 2: verifikasi OTP + klaim kredensial
    ' ==========================================================
    Private Sub btnAktifkan_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAktifkan.Click
        ' An empty OTP is rejected before any server call is made.
        If txtOTP.Text.Trim = "" Then
            TampilkanStatus("Masukkan kode OTP.", True)
            txtOTP.Select()
            Exit Sub
        End If

        Dim Email As String
        Dim Klien As SP_Pendaftaran

        Me.Cursor = Cursors.WaitCursor
        btnAktifkan.Enabled = False
        Try
            Email = txtEmail.Text.Trim.ToLower
            Klien = New SP_Pendaftaran(UrlServer())

            Dim Hasil As SP_HasilDaftar = Klien.Verifikasi(Email, txtOTP.Text.Trim)
            If Not Hasil.Ok Then
                TampilkanStatus(SP_Auth.PesanGalatDaftar(Hasil.KodeError, Hasil.Pesan), True)
                Exit Sub
            End If

            ' The claim runs only after verification succeeds. If the claim fails, no settings are
            ' written and the OTP field stays enabled, so a retry repeats both verification and
            ' claim.
            Dim Media As SP_HasilKlaim = Klien.Klaim(Email, TokenKlaim())
            If Not Media.Ok Then
                TampilkanStatus("Verifikasi berhasil, tetapi kode akses belum bisa diambil." & vbCrLf & SP_Auth.PesanGalatDaftar(Media.KodeError, Media.Pesan), True)
                Exit Sub
            End If

            My.Settings.ServerPulsaEmail = Email
            ' A missing agent code is saved as an empty string.
            My.Settings.ServerPulsaKodeAgen = If(Media.KodeAgen, "").Trim
            My.Settings.ServerPulsaKodeAkses = Media.KodeAkses
            My.Settings.ProviderPPOB = "Server Pulsa"
            My.Settings.Save()
            KredensialBerubah = True
            TampilkanStatus("PPOB Aktif sebagai " & Media.KodeAgen & "." & vbCrLf & "Kode agen & kode akses sudah tersimpan — klik Tutup untuk memakai layar PPOB.", False)

            ' Kunci UI agar tidak memverifikasi/mengklaim ulang.
            txtOTP.Enabled = False
            btnAktifkan.Enabled = False
            btnKirimUlang.Enabled = False
            txtOTP.Text = ""
        Catch ex As Exception
            TampilkanStatus("Gagal mengaktifkan PPOB: " & ex.Message, True)
        Finally
            Me.Cursor = Cursors.Default
            ' Aktifkan comes back only while the OTP field is still enabled, which means after a
            ' failure. After success, the lock above keeps it disabled.
            If txtOTP.Enabled Then btnAktifkan.Enabled = True
        End Try
    End Sub

    Private Sub btnTutup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTutup.Click
        ' Closing leaves KredensialBerubah as it is, so its value is still there after the form
        ' closes.
        Me.Close()
    End Sub
End Class
