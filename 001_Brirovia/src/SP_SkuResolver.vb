' Turns free-form input into a product code to execute. Digits in the text become a rupiah amount,
' phone prefixes map to operator brands, and transaction types map to operator keys. Resolve first
' asks the caller's predicate whether the trimmed input is already a known code. Otherwise it
' turns the input into an amount and scans the candidate list. All methods are shared and keep no
' state between calls.
Imports System.Text

Public Class SP_SkuResolver

    Public Class Kandidat
        Public Kode As String
        Public Nominal As Long
        Public PaketData As Boolean
    End Class

    ''' <summary>
    ''' Keeps only digit characters, so "Rp 10.000" gives 10000 and "10k" gives 10; results from 1
    ''' to 999 are then multiplied by 1000, so "10" becomes 10000.
    ''' </summary>
    Public Shared Function NominalRupiah(Input As String) As Long
        Dim Ang As New StringBuilder
        For Each C As Char In If(Input, "")
            If Char.IsDigit(C) Then Ang.Append(C)
        Next

        Dim Hsl As Long = 0
        ' Input with no digits, or a digit run too long for Long, yields 0, which Resolve treats
        ' as having no amount.
        If Not Long.TryParse(Ang.ToString, Hsl) Then Return 0

        '1.000, 10.000, 50.000 => 1, 10, 50 -- ribuan
        If Hsl > 0 AndAlso Hsl < 1000 Then Hsl *= 1000

        Return Hsl
    End Function

    ''' <summary>
    ''' Rewrites a +62 or 62 prefix to 0, cuts the number to four characters and matches that
    ''' prefix, e.g. "+6281234" becomes "081234", then "0812", which is Telkomsel; an unknown prefix
    ''' returns an empty string.
    ''' </summary>
    Public Shared Function BrandFromPhone(Nomor As String) As String
        Dim B As String = If(Nomor, "").Trim

        'Normalisasi 62x... -> 08x...
        If B.StartsWith("+62") Then B = "0" & B.Substring(3)
        If B.StartsWith("62") Then B = "0" & B.Substring(2)

        '4 digit operator
        If B.Length > 4 Then B = B.Substring(0, 4)

        Select Case B
            Case "0814", "0815", "0816", "0855", "0856", "0857", "0858"
                Return "Indosat"
            Case "0817", "0818", "0819", "0859", "0877", "0878"
                Return "XL"
            Case "0838", "0837", "0831", "0832"
                Return "Axis"
            Case "0812", "0813", "0852", "0853", "0821", "0823", "0822", "0851"
                Return "Telkomsel"
            Case "0881", "0882", "0883", "0884", "0885", "0886", "0887", "0888"
                Return "Smartfren"
            Case "0896", "0897", "0898", "0899", "0895"
                Return "Tri"
        End Select

        Return ""
    End Function

    'Saran SKU operator untuk tipe transaksi non-pulsa:
    Public Shared Function OperatorUntukTipe(Tipe As String) As String
        ' Matching is exact and case-sensitive; any other type returns an empty string.
        Select Case Tipe
            Case "PLN Prepaid" : Return "PLN"
            Case "Mandiri E-Toll" : Return "E-Toll"
            Case "DANA" : Return "DANA"
            Case "OVO" : Return "OVO"
            Case "GoPay", "GoPay Khusus Driver" : Return "GoPay"
            Case "Shopee Pay" : Return "ShopeePay"
        End Select
        Return ""
    End Function

    'Memilih SKU eksekusi dari input (SKU langsung atau kode nominal):
    'Prioritas: 1. SKU persis dikenal; 2. kode nominal persis; 3. kode nominal terdekat yg lebih besar.
    Public Shared Function Resolve(Input As String, SkuAda As Predicate(Of String), Kandidat As List(Of Kandidat)) As String
        Dim I As String = If(Input, "").Trim
        If I = "" Then Return ""

        'Bisa jadi sudah SKU:
        If SkuAda IsNot Nothing AndAlso SkuAda(I) Then Return I

        Dim Nom As Long = NominalRupiah(I)
        If Nom <= 0 Then Return ""

        Dim Pilihan As String = ""
        ' Starts at Long.MaxValue so the first larger candidate can be taken.
        Dim PilihanNom As Long = Long.MaxValue
        Dim NomorSku As String = ""
        If Kandidat IsNot Nothing Then
            For Each K As Kandidat In Kandidat
                If K Is Nothing OrElse K.Nominal <= 0 Then Continue For
                If K.Nominal = Nom Then
                    ' Only the first exact non-data match in list order is kept; an exact
                    ' data-package match is skipped and is not tried as a larger one.
                    If Not K.PaketData AndAlso NomorSku = "" Then NomorSku = K.Kode 'bisa nomor langsung cocok:
                    Continue For
                End If
                'Cari nominal terdekat tapi lebih besar, dan bukan paket data jika nominal >=1000:
                If K.Nominal > Nom AndAlso K.Nominal < PilihanNom AndAlso (Not K.PaketData OrElse Nom < 1000) Then
                    ' For input 10000 with a data package at 11000 and plain codes at 12000 and
                    ' 15000, 11000 is rejected because the amount is at least 1000, so 12000 wins.
                    PilihanNom = K.Nominal
                    Pilihan = K.Kode
                End If
            Next
        End If

        ' An exact match outranks the nearest larger one; with neither, the result is an empty
        ' string.
        If NomorSku <> "" Then Return NomorSku
        Return Pilihan
    End Function

End Class
