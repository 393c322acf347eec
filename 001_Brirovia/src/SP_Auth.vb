Imports System.Text
Imports System.Security.Cryptography

Public Class SP_Auth

    ''' <summary>
    ''' Deposit floor used by JumlahDepositSah, and an amount equal to it passes: 200000 is accepted
    ''' while 199999 is rejected.
    ''' </summary>
    Public Const MinimalDeposit As Long = 200000
    Public Shared ReadOnly BankDepositSah() As String = {"ShopeePay", "Flip", "GoPay", "BCA", "MANDIRI", "BRI", "BNI"}

    ''' <summary>
    ''' Hashes the UTF-8 bytes of the input, with Nothing treated as empty text, and writes each of
    ''' the 16 hash bytes as two lowercase hex digits, giving 32 characters.
    ''' </summary>
    Public Shared Function Md5Hex(Input As String) As String
        Using Hasher As MD5 = MD5.Create()
            Dim Hash() As Byte = Hasher.ComputeHash(System.Text.Encoding.UTF8.GetBytes(If(Input, "")))
            Dim Sb As New System.Text.StringBuilder
            For i As Integer = 0 To Hash.Length - 1
                Sb.Append(Hash(i).ToString("x2"))
            Next
            Return Sb.ToString()
        End Using
    End Function

    ''' <summary>
    ''' The three parts are joined in this order with no separator before hashing, so the side that
    ''' checks the signature must build the same concatenation.
    ''' </summary>
    Public Shared Function Tanda(KodeAgen As String, KodeAkses As String, Tambahan As String) As String
        Return Md5Hex(KodeAgen & KodeAkses & Tambahan)
    End Function

    ''' <summary>
    ''' The prefix is "H2H-", then the trimmed, upper-cased agent code, then "-". A Nothing code
    ''' yields "H2H--".
    ''' </summary>
    Public Shared Function RefIdPrefix(KodeAgen As String) As String
        Return "H2H-" & If(KodeAgen, "").Trim().ToUpper & "-"
    End Function

    ''' <summary>
    ''' The sequence number is zero-padded to 12 digits, so agent " ab1 " with 42 gives
    ''' "H2H-AB1-000000000042". Longer numbers are printed in full, and a negative number keeps its
    ''' minus sign ahead of the padding.
    ''' </summary>
    Public Shared Function RefId(KodeAgen As String, Urut As Long) As String
        Return RefIdPrefix(KodeAgen) & Urut.ToString("D12")
    End Function

    ''' <summary>
    ''' Fills 32 bytes from the cryptographic random generator and hex-encodes them into a
    ''' 64-character lowercase token, so each call returns a new value.
    ''' </summary>
    Public Shared Function TokenKlaimBaru() As String
        Dim Bayt(31) As Byte
        Dim P As New Security.Cryptography.RNGCryptoServiceProvider
        P.GetBytes(Bayt)
        Dim Sb As New System.Text.StringBuilder
        For Each B As Byte In Bayt
            Sb.Append(B.ToString("x2"))
        Next
        Return Sb.ToString()
    End Function

    ''' <summary>
    ''' Only digits are kept, so "+", spaces and dashes are dropped: "+62 812-3456-789" becomes the
    ''' 12 digits "628123456789" and is accepted. Numbers starting with 62 need 11 to 15 digits and
    ''' numbers starting with 0 need 10 to 13, while any other first digit is rejected.
    ''' </summary>
    Public Shared Function WaSah(Wa As String) As Boolean
        Dim Sb As New System.Text.StringBuilder
        For Each C As Char In If(Wa, "")
            If Char.IsDigit(C) Then Sb.Append(C)
        Next
        Dim S As String = Sb.ToString()
        If S.StartsWith("62") Then Return S.Length >= 11 AndAlso S.Length <= 15
        If S.StartsWith("0") Then Return S.Length >= 10 AndAlso S.Length <= 13
        Return False
    End Function

    Public Shared Function EmailSah(Email As String) As Boolean
        Dim S As String = If(Email, "").Trim()
        Dim At As Integer = S.IndexOf("@"c)
        ' The "@" must be neither the first nor the last character, and a missing "@" (index -1)
        ' also fails here.
        If At <= 0 OrElse At >= S.Length - 1 Then Return False
        If S.IndexOf(" "c) >= 0 Then Return False
        Return S.IndexOf("."c, At) > At + 1
    End Function

    ''' <summary>
    ''' Reads an amount by discarding every non-digit, so "Rp 200.000" gives 200000, but "1.500,50"
    ''' gives 150050 because decimal separators are dropped too. Empty input, input with no digits,
    ''' or digits too long for a Long return 0.
    ''' </summary>
    Public Shared Function JumlahDariTeks(Teks As String) As Long
        Dim Sb As New System.Text.StringBuilder
        For Each C As Char In If(Teks, "")
            If Char.IsDigit(C) Then Sb.Append(C)
        Next
        Dim Angka As Long = 0
        If Not Long.TryParse(Sb.ToString(), Angka) Then Return 0
        Return Angka
    End Function

    Public Shared Function JumlahDepositSah(Jumlah As Long) As Boolean
        Return Jumlah >= MinimalDeposit
    End Function

    ''' <summary>
    ''' Matches on the lower-cased text before any "(". An empty result means the bank text is not a
    ''' known wallet, and the callers below then treat it as a bank or virtual-account channel.
    ''' </summary>
    Public Shared Function DompetDariBank(Bank As String) As String
        Select Case DepanSebelumKurung(Bank)
            Case "flip" : Return "Flip"
            Case "shopeepay", "shopee pay" : Return "ShopeePay"
            Case "gopay" : Return "GoPay"
            Case "ovo" : Return "OVO"
            Case "dana" : Return "DANA"
            Case "linkaja", "link aja" : Return "LinkAja"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns the trimmed, lower-cased text up to the first "(", so " Abc (0812) " gives "abc". A
    ''' "(" at position 0 is not cut, so "(x)" stays "(x)".
    ''' </summary>
    Private Shared Function DepanSebelumKurung(Teks As String) As String
        Dim S As String = If(Teks, "").Trim().ToLower()
        Dim K As Integer = S.IndexOf("("c)
        If K > 0 Then S = S.Substring(0, K)
        Return S.Trim()
    End Function

    ''' <summary>
    ''' Case-insensitive substring test, so "virtual account" may appear anywhere in the method
    ''' text.
    ''' </summary>
    Public Shared Function MetodeVirtualAccount(PaymentMethod As String) As Boolean
        Return If(PaymentMethod, "").Trim().ToLower().IndexOf("virtual account") >= 0
    End Function

    ''' <summary>
    ''' Returns the trimmed text inside the first parentheses, or everything after "(" when no ")"
    ''' follows. When there are no parentheses or they are empty, the whole trimmed text is
    ''' returned: "X (1234)" gives "1234" and "X ()" gives "X ()".
    ''' </summary>
    Public Shared Function BankTujuanTeks(Bank As String) As String
        Dim S As String = If(Bank, "").Trim()
        Dim K As Integer = S.IndexOf("("c)
        If K >= 0 Then
            Dim Tutup As Integer = S.IndexOf(")"c, K)
            Dim Dalam As String
            If Tutup > K Then
                Dalam = S.Substring(K + 1, Tutup - K - 1).Trim()
            Else
                Dalam = S.Substring(K + 1).Trim()
            End If
            If Dalam <> "" Then Return Dalam
        End If
        Return S
    End Function

    ''' <summary>
    ''' A wallet match wins over the payment method, so bank text naming a known wallet is labelled
    ''' a bank transfer even when the method says virtual account.
    ''' </summary>
    Public Shared Function CaraBayarLabel(PaymentMethod As String, Bank As String) As String
        Dim Dompet As String = DompetDariBank(Bank)
        If Dompet <> "" Then Return "Bank Transfer - " & Dompet
        If MetodeVirtualAccount(PaymentMethod) Then
            Dim Tujuan As String = BankTujuanTeks(Bank)
            ' Because BankTujuanTeks falls back to the whole text, Tujuan is empty here only when
            ' the bank text is blank.
            If Tujuan = "" Then Return "Virtual Account"
            Return "Virtual Account - " & Tujuan
        End If
        Return If(PaymentMethod, "").Trim()
    End Function

    Public Shared Function CaraBayarTeks(PaymentMethod As String, Bank As String) As String
        Dim Dompet As String = DompetDariBank(Bank)
        If Dompet <> "" Then
            Dim Tujuan As String = BankTujuanTeks(Bank)
            Dim Bagaimana As String = "ke nomor tujuan di atas"
            ' The account is named only when the bracketed target differs from the wallet's
            ' canonical name. Bank text without parentheses that already matches that name
            ' ignoring case keeps the generic wording, because BankTujuanTeks returns the whole
            ' text.
            If Tujuan <> "" AndAlso Not String.Equals(Tujuan, Dompet, StringComparison.OrdinalIgnoreCase) Then
                Bagaimana = "ke rekening " & Tujuan & " di atas"
            End If
            Return "Buka aplikasi " & Dompet & ", lalu transfer " & Bagaimana & ". Transfer dari rekening bank langsung TIDAK dicocokkan penyedia."
        End If
        If MetodeVirtualAccount(PaymentMethod) Then
            Dim Tujuan As String = BankTujuanTeks(Bank)
            If Tujuan = "" Then Return "Bayar lewat m-banking/ATM ke nomor Virtual Account di atas (angkanya harus persis)."
            Return "Bayar lewat m-banking/ATM ke Virtual Account " & Tujuan & " di atas (angkanya harus persis)."
        End If
        Return "Transfer ke nomor tujuan di atas lewat kanal yang disebutkan penyedia."
    End Function

    ''' <summary>
    ''' Uses the same precedence as CaraBayarLabel: wallet first, then virtual account, then a
    ''' generic note. Within virtual account, the higher fee applies only when the text before "("
    ''' equals the one bank code tested.
    ''' </summary>
    Public Shared Function BiayaKanalTeks(PaymentMethod As String, Bank As String) As String
        If DompetDariBank(Bank) <> "" Then Return "Rp 0 (kanal aplikasi dompet; biaya ditanggung penyedia)"
        If MetodeVirtualAccount(PaymentMethod) Then
            If DepanSebelumKurung(Bank) = "bca" Then Return "Rp 3.330 (Virtual Account BCA; dibayar di luar jumlah transfer)"
            Return "Rp 1.332 (Virtual Account; dibayar di luar jumlah transfer)"
        End If
        Return "di luar jumlah transfer (biaya kanal milik penyedia)"
    End Function

    ''' <summary>
    ''' Unlike CaraBayarLabel, it checks no payment method. Anything that is not a known wallet is
    ''' labelled a virtual account, and the full trimmed bank text is kept, parentheses included.
    ''' </summary>
    Public Shared Function LabelBankDeposit(Bank As String) As String
        Dim Dompet As String = DompetDariBank(Bank)
        If Dompet <> "" Then Return "Bank Transfer - " & Dompet
        Return "Virtual Account - " & If(Bank, "").Trim()
    End Function

    ''' <summary>
    ''' Short fee text carrying the same amounts as BiayaKanalTeks, but with no payment-method
    ''' check, so any non-wallet is priced as a virtual account.
    ''' </summary>
    Public Shared Function BiayaKanalPilihan(Bank As String) As String
        If DompetDariBank(Bank) <> "" Then Return "Rp 0"
        If DepanSebelumKurung(Bank) = "bca" Then Return "Rp 3.330"
        Return "Rp 1.332"
    End Function

    Public Shared Function PerluKirimUlang(Terverifikasi As Boolean, DimintaUlang As Boolean) As Boolean
        ' True only when verification is done and no repeat request has been made yet.
        Return Terverifikasi AndAlso Not DimintaUlang
    End Function

    ''' <summary>
    ''' The channel is compared trimmed and lower-cased. Email is inserted as given, so Nothing
    ''' leaves a gap in the sentence.
    ''' </summary>
    Public Shared Function TeksKanal(Kanal As String, Email As String) As String
        Select Case If(Kanal, "").Trim().ToLower()
            Case "wa", "whatsapp"
                Return "Kode dikirim via WhatsApp. Masukkan kode di bawah."
            Case "email"
                Return "Kode dikirim ke " & Email & ". Masukkan kode di bawah."
            Case "panel"
                Return "Kanal panel: minta kode aktivasi dari admin, lalu masukkan di sini."
            Case Else
                Return "Kode aktivasi sudah diminta. Masukkan kode yang diterima di bawah."
        End Select
    End Function

    ''' <summary>
    ''' A lone "-" or "--" counts as no description. Line breaks become spaces, the text is cut to
    ''' Maks characters (no cut when Maks is 0 or less), and then trimmed again, so the result can
    ''' be shorter than Maks.
    ''' </summary>
    Public Shared Function BersihDeskripsi(Teks As String, Optional Maks As Integer = 300) As String
        Dim S As String = If(Teks, "").Trim()
        If S = "-" OrElse S = "--" Then Return ""
        S = S.Replace(vbCrLf, " ").Replace(vbCr, " ").Replace(vbLf, " ")
        ' The loop is needed because one Replace pass turns four spaces into two, which must be
        ' collapsed again. Tabs are left untouched.
        Do While S.IndexOf("  ") >= 0
            S = S.Replace("  ", " ")
        Loop
        If Maks > 0 AndAlso S.Length > Maks Then S = S.Substring(0, Maks)
        Return S.Trim()
    End Function

    Public Shared Function PesanGalatTopup(Kode As String, PesanServer As String) As String
        Dim Saran As String = ""
        ' The code is trimmed and upper-cased before matching. Unknown codes leave the advice
        ' empty, so only the server message comes back.
        Select Case If(Kode, "").Trim().ToUpper()
            Case "TRANSAKSI_ULANG"
                Saran = "Produk ini hanya boleh SEKALI SEHARI untuk nomor yang sama. Pakai produk lain, atau ulangi besok. Saldo TIDAK terpotong."
            Case "SELLER_TIDAK_TERSEDIA"
                Saran = "Produknya ada, tetapi belum ada seller yang bisa dipakai saat ini. Coba lagi nanti — saldo TIDAK terpotong dan kode produknya tidak perlu diganti."
            Case "PRODUCT_NOT_FOUND"
                Saran = "SKU ini tidak ada di katalog server. Tarik ulang katalog (menu Price List), lalu pilih produk dari daftar."
            Case "INSUFFICIENT_BALANCE"
                Saran = "Saldo agen tidak cukup. Isi dulu lewat 'Setor Saldo', lalu ulangi."
            Case "RATE_LIMITED"
                Saran = "Jatah permintaan sedang habis. Tunggu sesuai keterangan di pesan server, lalu ulangi — jangan diulang beruntun."
            Case "AGENT_SUSPENDED", "AGENT_NOT_FOUND"
                Saran = "Akun agen ini sedang tidak bisa bertransaksi. Hubungi admin Server Pulsa."
            Case "INVALID_REQUEST", "INVALID_SIGNATURE"
                Saran = "Permintaannya tidak sah (bukan gangguan jaringan). Jangan diulang apa adanya; laporkan ke admin sambil menyebut nomor Ref."
        End Select
        Return GabungPesan(Saran, PesanServer)
    End Function

    Public Shared Function PesanGalatDaftar(Kode As String, PesanServer As String) As String
        Dim Saran As String = ""
        ' Uses the same matching as PesanGalatTopup, but over the registration and OTP codes.
        ' RATE_LIMITED and INVALID_REQUEST get advice worded for registration here.
        Select Case If(Kode, "").Trim().ToUpper()
            Case "NOMOR_WA_TIDAK_ADA"
                Saran = "Nomor WhatsApp itu tidak terdaftar — satu angka yang keliru membuat kode tidak pernah sampai. Perbaiki nomornya, lalu minta kode lagi."
            Case "OTP_SALAH"
                Saran = "Kode OTP salah. Periksa angkanya, lalu coba lagi."
            Case "OTP_KEDALUWARSA"
                Saran = "Kode OTP sudah kedaluwarsa. Minta kode baru, lalu masukkan yang terbaru."
            Case "OTP_TERKUNCI"
                Saran = "Terlalu banyak percobaan salah. Tunggu 15 menit sebelum mencoba lagi."
            Case "BELUM_VERIFIKASI"
                Saran = "OTP belum diverifikasi — selesaikan verifikasi dulu, baru ambil kode akses."
            Case "TOKEN_KLAIM_SALAH"
                Saran = "Token klaim perangkat ini berbeda dari saat mendaftar. Ulangi dari langkah pertama di perangkat yang sama."
            Case "EMAIL_TIDAK_VALID", "INVALID_REQUEST"
                Saran = "Isian pendaftaran belum benar (email/nama/nomor). Perbaiki, lalu ulangi."
            Case "RATE_LIMITED"
                Saran = "Terlalu banyak permintaan pendaftaran dari sini. Tunggu sebentar, lalu coba lagi."
        End Select
        Return GabungPesan(Saran, PesanServer)
    End Function

    ''' <summary>
    ''' Puts the advice first, then the server message on a new line after "Pesan server: ".
    ''' Whichever part is empty is dropped, and when both are empty the result is "".
    ''' </summary>
    Private Shared Function GabungPesan(Saran As String, PesanServer As String) As String
        Dim Server As String = If(PesanServer, "").Trim()
        If Saran = "" Then Return Server
        If Server = "" Then Return Saran
        Return Saran & vbCrLf & "Pesan server: " & Server
    End Function

End Class
