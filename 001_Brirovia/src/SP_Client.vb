' Wraps a JSON-over-HTTP API. Instances hold a base address and agent credentials. Post stamps the
' agent code and a signature from SP_Auth.Tanda into the body, and both Post and PostTanpaTanda
' pass through Kirim, which sends the request and returns a JObject envelope. Local failures are
' built by AmplopError in the same ok/error shape the server uses, so IsOk, ErrorCode and
' ErrorMessage read both kinds alike. Shared helpers issue reference IDs seeded from stored IDs
' and read or write the agent credentials in the System table, opening GlobalVariable.CONN per
' query and closing it in Finally.
Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json.Linq

Public Class SP_Client
    Public Url As String
    Public KodeAgen As String
    Public KodeAkses As String

    ''' <summary>
    ''' A blank or null address falls back to a fixed default, and a trailing slash is removed so
    ''' Url &amp; Path gives one slash when Path starts with "/". The agent code is trimmed, while
    ''' the access code is kept exactly as given.
    ''' </summary>
    Public Sub New(ByVal Url As String, ByVal KodeAgen As String, ByVal KodeAkses As String)
        Dim alamat = If(Url Is Nothing, "", Url.Trim())
        If (alamat = "") Then alamat = "https://ppob.example"
        Me.Url = alamat.TrimEnd("/"c)
        Me.KodeAgen = If(KodeAgen Is Nothing, "", KodeAgen.Trim())
        Me.KodeAkses = If(KodeAkses Is Nothing, "", KodeAkses)
    End Sub

    ' Kunci rahasia TIDAK PERNAH DIKIRIM. Yang dikirim hanya Tanda.
    Public Function Post(ByVal Path As String, ByVal Body As JObject, ByVal Tambahan As String) As JObject
        ' Post writes username and sign into the caller's own JObject, replacing any existing
        ' values. Tambahan is the extra signature input, and SP_Deposit passes its reference ID
        ' here.
        If (Body Is Nothing) Then Body = New JObject()
        Body("username") = KodeAgen
        Body("sign") = SP_Auth.Tanda(KodeAgen, KodeAkses, Tambahan)
        Return Kirim(Path, Body)
    End Function

    ''' <summary>
    ''' Sends the body without username or sign, for calls made before any credentials exist.
    ''' </summary>
    Public Function PostTanpaTanda(ByVal Path As String, ByVal Body As JObject) As JObject
        Return Kirim(Path, Body)
    End Function

    Private Function Kirim(ByVal Path As String, ByVal Body As JObject) As JObject
        If (Body Is Nothing) Then Body = New JObject()

        Dim tautan As HttpWebRequest = CType(WebRequest.Create(Url & Path), HttpWebRequest)
        Dim json As String = Body.ToString(Newtonsoft.Json.Formatting.None)
        Dim byteDariJson() As Byte = Encoding.UTF8.GetBytes(json)

        tautan.Method = "POST"
        tautan.ContentType = "application/json"
        tautan.Accept = "application/json"
        ' ContentLength is the UTF-8 byte count, which is larger than the character count for
        ' non-ASCII text; Timeout is in milliseconds, giving 30 seconds.
        tautan.ContentLength = byteDariJson.Length
        tautan.Timeout = 30000

        Try
            Using strm As Stream = tautan.GetRequestStream()
                strm.Write(byteDariJson, 0, byteDariJson.Length)
            End Using
            ' HttpWebRequest raises WebException for error statuses, so only success responses
            ' reach here. A success body that is not a JSON object makes Parse throw, and that
            ' exception is not caught in this method.
            Dim respon As HttpWebResponse = CType(tautan.GetResponse(), HttpWebResponse)
            Return Parse(respon.GetResponseStream())
        Catch galat As WebException
            ' When the server answered with an error status, its body is returned if it parses as
            ' an envelope. Otherwise a RATE_LIMITED envelope is built, adding the Retry-After
            ' seconds when that header exists, e.g. " Coba lagi dalam 30 detik."
            Dim responGagal = TryCast(galat.Response, HttpWebResponse)
            If (responGagal IsNot Nothing) Then
                Try
                    Return Parse(responGagal.GetResponseStream())
                Catch
                End Try
                Return AmplopError("RATE_LIMITED", "Jatah permintaan habis." & If(String.IsNullOrEmpty(responGagal.Headers("Retry-After")), "", " Coba lagi dalam " & responGagal.Headers("Retry-After") & " detik."))
            End If
            ' No response at all, such as a timeout or refused connection, becomes a KONEKSI
            ' envelope carrying the exception text.
            Return AmplopError("KONEKSI", galat.Message)
        End Try
    End Function

    Private Function Parse(ByVal strm As Stream) As JObject
        Using pembaca As StreamReader = New StreamReader(strm, Encoding.UTF8)
            Return JObject.Parse(pembaca.ReadToEnd())
        End Using
    End Function

    Public Shared Function AmplopError(ByVal Kode As String, ByVal Pesan As String) As JObject
        Dim hasil As New JObject()
        hasil("ok") = False
        Dim detail As New JObject()
        detail("code") = Kode
        detail("message") = Pesan
        hasil("error") = detail
        Return hasil
    End Function

    Public Shared Function IsOk(ByVal Env As JObject) As Boolean
        Try
            If (Env Is Nothing OrElse Env("ok") Is Nothing) Then Return False
            ' A JSON true converts to "True", and the case-insensitive compare accepts it as well
            ' as the string "true". Anything else, or an unreadable envelope, counts as not ok.
            Return String.Equals(Convert.ToString(Env("ok")), "true", StringComparison.OrdinalIgnoreCase)
        Catch galat As Exception
            Return False
        End Try
    End Function

    Public Shared Function ErrorCode(ByVal Env As JObject) As String
        Try
            ' If error is not an object, indexing it throws and the catch yields "".
            If (Env IsNot Nothing AndAlso Env("error") IsNot Nothing) Then Return Convert.ToString(Env("error")("code"))
        Catch galat As Exception
        End Try
        Return ""
    End Function

    Public Shared Function ErrorMessage(ByVal Env As JObject) As String
        Try
            If (Env IsNot Nothing AndAlso Env("error") IsNot Nothing) Then Return Convert.ToString(Env("error")("message"))
        Catch galat As Exception
        End Try
        ' Without an error object, callers get this fixed text instead of an empty message.
        Return "Transaksi belum tercatat di server."
    End Function

    ''' <summary>
    ''' RefSeq caches the last issued number for RefAgen, and -1 means it has not been seeded yet.
    ''' </summary>
    Private Shared RefSeq As Long = -1
    Private Shared RefAgen As String = ""

    Public Shared Function NextRefId(ByVal KodeAgen As String) As String
        Dim agen = If(KodeAgen Is Nothing, "", KodeAgen.Trim())
        Dim prefix = SP_Auth.RefIdPrefix(agen)
        If (RefSeq < 0 OrElse RefAgen <> agen) Then
            ' Seeds from the highest number under this agent's prefix across the prepaid, postpaid
            ' and deposit tables. Example: maxima 41, 17 and 0 give 41, so this call issues 42 and
            ' the next call issues 43 without querying. A number is consumed even if its request
            ' later fails.
            RefSeq = Math.Max(MaxSeq("MoPulPrepaid", "Ref_ID", prefix), _
                              Math.Max(MaxSeq("MoPulPostpaid", "ref_id", prefix), MaxSeq("MoPulDeposit", "Ref_ID", prefix)))
            RefAgen = agen
        End If
        RefSeq += 1
        Return SP_Auth.RefId(agen, RefSeq)
    End Function

    ''' <summary>
    ''' Example: a stored value of prefix + "41" yields 41, so the next ID uses 42. An empty table
    ''' or an unparseable suffix yields 0; a failed query throws, so no ID is issued from a seed
    ''' that is too low.
    ''' </summary>
    Private Shared Function MaxSeq(ByVal Tabel As String, ByVal Kolom As String, ByVal Prefix As String) As Long
        Try
            ' Table and column are concatenated because parameters cannot name them, and the
            ' prefix pattern limits MAX to this agent's IDs.
            Dim cmd As New SqlClient.SqlCommand("SELECT MAX(" & Kolom & ") FROM " & Tabel & " WHERE " & Kolom & " LIKE @Prefix", _
                                                GlobalVariable.CONN.Open())
            cmd.Parameters.AddWithValue("@Prefix", Prefix & "%")
            Dim o = cmd.ExecuteScalar()
            If (o Is Nothing OrElse Convert.IsDBNull(o)) Then Return 0
            Dim s As String = Convert.ToString(o)
            If (s.StartsWith(Prefix)) Then
                Dim n As Long = 0
                If (Long.TryParse(s.Substring(Prefix.Length), n)) Then Return n
            End If
        Finally
            GlobalVariable.CONN.Close()
        End Try
        Return 0
    End Function

    Public Const KOLOM_KODE_AGEN As String = "ServerPulsaKodeAgen"
    Public Const KOLOM_KODE_AKSES As String = "ServerPulsaKodeAkses"

    Public Shared Function BacaKredensialDariSystem(ByRef KodeAgen As String, ByRef KodeAkses As String) As Boolean
        ' Outputs are cleared first so a failed read leaves empty strings rather than stale
        ' values.
        KodeAgen = ""
        KodeAkses = ""
        Try
            Dim cmd As New SqlClient.SqlCommand( _
                "SELECT TOP 1 " & KOLOM_KODE_AGEN & ", " & KOLOM_KODE_AKSES & " FROM System WHERE NamaPerusahaan IS NOT NULL", _
                GlobalVariable.CONN.Open())
            Using rdr = cmd.ExecuteReader()
                If (rdr.Read()) Then
                    If (Not Convert.IsDBNull(rdr(0))) Then KodeAgen = Convert.ToString(rdr(0)).Trim()
                    If (Not Convert.IsDBNull(rdr(1))) Then KodeAkses = Convert.ToString(rdr(1))
                End If
            End Using
        Catch ex As Exception
            Return False
        Finally
            GlobalVariable.CONN.Close()
        End Try
        ' Returns True only when both values are non-empty.
        Return KodeAgen <> "" AndAlso KodeAkses <> ""
    End Function

    Public Shared Sub SimpanKredensialKeSystem(ByVal KodeAgen As String, ByVal KodeAkses As String)
        Try
            ' Updates every System row with a non-null NamaPerusahaan, the same rows the read
            ' selects from.
            Dim cmd As New SqlClient.SqlCommand( _
                "UPDATE System SET " & KOLOM_KODE_AGEN & "=@agen, " & KOLOM_KODE_AKSES & "=@akses" & _
                " WHERE NamaPerusahaan IS NOT NULL", GlobalVariable.CONN.Open())
            cmd.Parameters.AddWithValue("@agen", If(KodeAgen Is Nothing, "", KodeAgen.Trim()))
            cmd.Parameters.AddWithValue("@akses", If(KodeAkses Is Nothing, "", KodeAkses))
            Dim dampak As Integer = cmd.ExecuteNonQuery()
            ' Fungsi.Uploader_INS is called only when at least one row changed, keyed by the
            ' company name.
            If (dampak > 0) Then
                Fungsi.Uploader_INS("System", "NamaPerusahaan", NamaPerusahaanSaya(), "Insert", "", "")
            End If
        Catch ex As Exception
            Fungsi.HandleError(ex, Reflection.MethodBase.GetCurrentMethod().Name, "", False)
        Finally
            GlobalVariable.CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns an empty string on a failed query or missing row instead of throwing.
    ''' </summary>
    Private Shared Function NamaPerusahaanSaya() As String
        Try
            Dim cmd As New SqlClient.SqlCommand( _
                "SELECT TOP 1 NamaPerusahaan FROM System WHERE NamaPerusahaan IS NOT NULL", GlobalVariable.CONN.Open())
            Dim o = cmd.ExecuteScalar()
            If (o IsNot Nothing AndAlso Not Convert.IsDBNull(o)) Then Return Convert.ToString(o)
        Catch ex As Exception
        Finally
            GlobalVariable.CONN.Close()
        End Try
        Return ""
    End Function
End Class
