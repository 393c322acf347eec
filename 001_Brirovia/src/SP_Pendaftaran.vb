' Drives sign-up of a new agent against the /api/daftar endpoints. Mulai submits the applicant's
' details or requests a resend, Verifikasi confirms a one-time code, and Klaim exchanges the email
' and claim token for an agent code, access code and alamat value. All three use PostTanpaTanda
' because no credentials exist yet. Each maps the envelope the same way: Ok from IsOk, Pesan only
' on failure, and data fields only on success.
Imports Newtonsoft.Json.Linq

Public Class SP_HasilDaftar
    Public Ok As Boolean
    Public KodeAgen As String
    Public Terverifikasi As Boolean
    Public KanalOtp As String
    Public KedaluwarsaDetik As Integer
    Public KirimUlangPadaDetik As Integer
    Public KodeError As String
    Public Pesan As String
End Class

Public Class SP_HasilKlaim
    Public Ok As Boolean
    Public KodeAgen As String
    Public KodeAkses As String
    Public Alamat As String
    Public KodeError As String
    Public Pesan As String
End Class

Public Class SP_Pendaftaran
    Private ReadOnly klien As SP_Client

    Public Sub New(ByVal Url As String)
        ' Empty agent and access codes are enough here, since only unsigned calls are made.
        Me.klien = New SP_Client(Url, "", "")
    End Sub

    Public Function Mulai(ByVal Email As String, ByVal NamaTenant As String, ByVal Nama As String, ByVal Wa As String, ByVal TokenKlaim As String, ByVal KirimUlang As Boolean) As SP_HasilDaftar
        Dim body As New JObject()
        ' The email is trimmed and lower-cased in every call, so the same address matches across
        ' Mulai, Verifikasi and Klaim however it was typed.
        body("email") = If(Email, "").Trim().ToLower()
        body("namaTenant") = If(NamaTenant, "")
        body("nama") = If(Nama, "")
        body("wa") = If(Wa, "")
        body("tokenKlaim") = If(TokenKlaim, "")
        ' kirimUlang is sent only when True; otherwise the key is omitted.
        If (KirimUlang) Then body("kirimUlang") = True

        Dim env As JObject = klien.PostTanpaTanda("/api/daftar", body)
        Dim hasil As New SP_HasilDaftar()
        hasil.Ok = SP_Client.IsOk(env)
        hasil.KodeError = SP_Client.ErrorCode(env)
        hasil.Pesan = If(hasil.Ok, "", SP_Client.ErrorMessage(env))
        If (hasil.Ok) Then
            Dim d As JToken = env("data")
            hasil.KodeAgen = Convert.ToString(d("kodeAgen"))
            ' Accepts a JSON true or the string "true", as IsOk does.
            hasil.Terverifikasi = String.Equals(Convert.ToString(d("terverifikasi")), "true", StringComparison.OrdinalIgnoreCase)
            hasil.KanalOtp = Convert.ToString(d("kanalOtp"))
            ' TryParse writes straight into the result fields and leaves 0 when a value is missing
            ' or not an integer, e.g. "60s" gives 0.
            Integer.TryParse(Convert.ToString(d("kedaluwarsaDetik")), hasil.KedaluwarsaDetik)
            Integer.TryParse(Convert.ToString(d("kirimUlangTersediaPadaDetik")), hasil.KirimUlangPadaDetik)
        End If
        Return hasil
    End Function

    Public Function Verifikasi(ByVal Email As String, ByVal Otp As String) As SP_HasilDaftar
        Dim body As New JObject()
        body("email") = If(Email, "").Trim().ToLower()
        body("otp") = If(Otp, "").Trim()

        Dim env As JObject = klien.PostTanpaTanda("/api/daftar/verifikasi", body)
        Dim hasil As New SP_HasilDaftar()
        hasil.Ok = SP_Client.IsOk(env)
        hasil.KodeError = SP_Client.ErrorCode(env)
        hasil.Pesan = If(hasil.Ok, "", SP_Client.ErrorMessage(env))
        If (hasil.Ok) Then
            Dim d As JToken = env("data")
            hasil.KodeAgen = Convert.ToString(d("kodeAgen"))
            ' Success alone marks the account verified, and no field from data is read for it.
            hasil.Terverifikasi = True
        End If
        Return hasil
    End Function

    Public Function Klaim(ByVal Email As String, ByVal TokenKlaim As String) As SP_HasilKlaim
        Dim body As New JObject()
        body("email") = If(Email, "").Trim().ToLower()
        body("tokenKlaim") = If(TokenKlaim, "")

        Dim env As JObject = klien.PostTanpaTanda("/api/daftar/klaim", body)
        Dim hasil As New SP_HasilKlaim()
        hasil.Ok = SP_Client.IsOk(env)
        hasil.KodeError = SP_Client.ErrorCode(env)
        hasil.Pesan = If(hasil.Ok, "", SP_Client.ErrorMessage(env))
        If (hasil.Ok) Then
            Dim d As JToken = env("data")
            hasil.KodeAgen = Convert.ToString(d("kodeAgen"))
            ' Convert.ToString of a missing field gives "", so a successful claim can still carry
            ' empty codes.
            hasil.KodeAkses = Convert.ToString(d("kodeAkses"))
            hasil.Alamat = Convert.ToString(d("alamat"))
        End If
        Return hasil
    End Function
End Class
