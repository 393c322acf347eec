' Submits a deposit request and records it. Ajukan checks the amount with
' SP_Auth.JumlahDepositSah, takes the next ID from SP_Client.NextRefId, posts a signed request
' through its own SP_Client, and copies the server's data into an SP_HasilDeposit. Only successful
' results are upserted into MoPulDeposit by SimpanRiwayat, and IsiRiwayat reads that table back
' newest first. The converters turn missing, null or unparseable JSON values into 0 or empty text
' rather than errors.
Imports System.Data.SqlClient
Imports Newtonsoft.Json.Linq

''' <summary>
''' On failure only Ok, RefId, JumlahDiminta, KodeError and Pesan are set. RefId stays Nothing when
''' the amount check rejects the request before an ID is issued.
''' </summary>
Public Class SP_HasilDeposit
    Public Ok As Boolean
    Public Id As Long
    Public RefId As String
    Public JumlahDiminta As Decimal
    Public JumlahTransfer As Decimal
    Public KodeUnik As String
    Public Kanal As String
    Public Bank As String
    Public AccountNo As String
    Public PaymentMethod As String
    Public KodeAgen As String
    Public Status As String
    Public Catatan As String
    Public KodeError As String
    Public Pesan As String
End Class

Public Class SP_Deposit
    Public ReadOnly Url As String
    Public ReadOnly KodeAgen As String

    Private ReadOnly klien As SP_Client

    Public Sub New(ByVal Url As String, ByVal KodeAgen As String, ByVal KodeAkses As String)
        Me.Url = If(Url Is Nothing, "", Url.Trim())
        Me.KodeAgen = If(KodeAgen Is Nothing, "", KodeAgen.Trim())
        ' The raw arguments go to SP_Client, which applies its own trimming and default address,
        ' so Me.Url may be empty while klien still has an address.
        Me.klien = New SP_Client(Url, KodeAgen, KodeAkses)
    End Sub

    Public Function Ajukan(ByVal Jumlah As Long, Optional ByVal Bank As String = "") As SP_HasilDeposit
        Dim hasil As New SP_HasilDeposit()
        hasil.JumlahDiminta = Jumlah

        If (Not SP_Auth.JumlahDepositSah(Jumlah)) Then
            hasil.KodeError = "DIBAWAH_MINIMUM_SETOR"
            ' Rejected before an ID is issued or a request is sent, so no sequence number is used.
            ' The amount in this message is written here and is not read from the check.
            hasil.Pesan = "Minimum setoran Rp" & Format(200000L, "###,##0") & "."
            Return hasil
        End If

        Dim refId As String = SP_Client.NextRefId(KodeAgen)
        Dim body As New JObject()
        body("refId") = refId
        body("jumlah") = Jumlah
        Dim b = If(Bank Is Nothing, "", Bank.Trim())
        If (b <> "") Then body("bank") = b

        ' The reference ID doubles as the extra input for SP_Auth.Tanda, tying the signature to
        ' this request.
        Dim env As JObject = klien.Post("/api/deposit", body, refId)

        hasil.RefId = refId
        hasil.Ok = SP_Client.IsOk(env)
        hasil.KodeError = SP_Client.ErrorCode(env)
        hasil.Pesan = If(hasil.Ok, "", SP_Client.ErrorMessage(env))
        If (hasil.Ok) Then
            Dim d As JToken = env("data")
            hasil.Id = ToLng(d("id"))
            Dim refIdServer As String = Convert.ToString(d("refId"))
            ' The server's refId is used when non-empty; otherwise the locally issued one is kept.
            hasil.RefId = If(String.IsNullOrEmpty(refIdServer), refId, refIdServer)
            hasil.JumlahTransfer = ToDec(d("jumlahTransfer"))
            hasil.KodeUnik = Convert.ToString(d("kodeUnik"))
            hasil.Kanal = Convert.ToString(d("kanal"))
            hasil.Bank = Convert.ToString(d("bank"))
            hasil.AccountNo = Convert.ToString(d("accountNo"))
            hasil.PaymentMethod = Convert.ToString(d("paymentMethod"))
            hasil.KodeAgen = Convert.ToString(d("kodeAgen"))
            hasil.Status = Convert.ToString(d("status"))
            hasil.Catatan = Convert.ToString(d("notes"))
            ' A missing, zero or negative jumlahTransfer falls back to the requested amount, since
            ' ToDec gives 0 for a missing field.
            If (hasil.JumlahTransfer <= 0) Then hasil.JumlahTransfer = Jumlah
            ' History is written only for successful requests.
            SimpanRiwayat(hasil)
        End If
        Return hasil
    End Function

    Public Shared Sub IsiRiwayat(ByVal Tabel As DataTable, ByVal Batas As Integer)
        Try
            ' The table is cleared before querying and errors are swallowed, so a failed query
            ' leaves it empty. Ref_ID breaks ties between rows with the same Tgl.
            Tabel.Clear()
            Dim cmd As New SqlClient.SqlCommand( _
                "SELECT TOP " & Batas & " Ref_ID, JumlahDiminta, JumlahTransfer, KodeUnik, Kanal, Bank, AccountNo, PaymentMethod, Status, Catatan, Tgl " & _
                "FROM MoPulDeposit ORDER BY Tgl DESC, Ref_ID DESC", GlobalVariable.CONN.Open())
            Dim dp As New SqlClient.SqlDataAdapter(cmd)
            dp.Fill(Tabel)
        Catch ex As Exception
        End Try
    End Sub

    Private Shared Sub SimpanRiwayat(ByVal h As SP_HasilDeposit)
        Try
            Dim cmd1 As New SqlClient.SqlCommand()
            With cmd1
                ' Ambil turns Nothing into "" and cuts each text to its maximum length before
                ' binding.
                .Parameters.AddWithValue("@Ref_ID", Ambil(h.RefId, 50))
                .Parameters.AddWithValue("@JumlahDiminta", h.JumlahDiminta)
                .Parameters.AddWithValue("@JumlahTransfer", h.JumlahTransfer)
                .Parameters.AddWithValue("@KodeUnik", Ambil(h.KodeUnik, 20))
                .Parameters.AddWithValue("@Kanal", Ambil(h.Kanal, 50))
                .Parameters.AddWithValue("@Bank", Ambil(h.Bank, 100))
                .Parameters.AddWithValue("@AccountNo", Ambil(h.AccountNo, 50))
                .Parameters.AddWithValue("@PaymentMethod", Ambil(h.PaymentMethod, 50))
                .Parameters.AddWithValue("@Status", Ambil(h.Status, 50))
                .Parameters.AddWithValue("@Catatan", Ambil(h.Catatan, 200))
                .Parameters.AddWithValue("@Tgl", DateTime.Now)
                ' This is an upsert keyed on Ref_ID: an existing row is overwritten with new
                ' values and a fresh timestamp, otherwise one row is inserted, so repeated saves
                ' keep a single row.
                .CommandText = "IF EXISTS (SELECT Ref_ID FROM MoPulDeposit WHERE Ref_ID=@Ref_ID) " & _
                               "BEGIN UPDATE MoPulDeposit SET JumlahDiminta=@JumlahDiminta,JumlahTransfer=@JumlahTransfer,KodeUnik=@KodeUnik,Kanal=@Kanal,Bank=@Bank,AccountNo=@AccountNo,PaymentMethod=@PaymentMethod,Status=@Status,Catatan=@Catatan,Tgl=@Tgl WHERE Ref_ID=@Ref_ID End " & _
                               "Else INSERT INTO MoPulDeposit(Ref_ID,JumlahDiminta,JumlahTransfer,KodeUnik,Kanal,Bank,AccountNo,PaymentMethod,Status,Catatan,Tgl) " & _
                               "VALUES(@Ref_ID,@JumlahDiminta,@JumlahTransfer,@KodeUnik,@Kanal,@Bank,@AccountNo,@PaymentMethod,@Status,@Catatan,@Tgl)"
                ' Any exception is swallowed, so a failed save does not change what Ajukan
                ' returns.
                SQL_Safe.ExecuteNonQuerySafe(cmd1, "SP_Deposit.SimpanRiwayat", True, True)
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Example: "ABCDEFG" with Maks 5 gives "ABCDE".
    ''' </summary>
    Private Shared Function Ambil(ByVal Teks As String, ByVal Maks As Integer) As String
        Dim s = If(Teks, "")
        If (s.Length > Maks) Then Return s.Substring(0, Maks)
        Return s
    End Function

    Private Shared Function ToDec(ByVal Token As JToken) As Decimal
        Dim n As Decimal = 0
        If (Token IsNot Nothing AndAlso Token.Type <> JTokenType.Null) Then
            ' TryParse sets n to 0 when parsing fails, so text like "abc" yields 0, as do a
            ' missing token and JSON null.
            Decimal.TryParse(Convert.ToString(Token), n)
        End If
        Return n
    End Function

    Private Shared Function ToLng(ByVal Token As JToken) As Long
        Dim n As Long = 0
        If (Token IsNot Nothing AndAlso Token.Type <> JTokenType.Null) Then
            Long.TryParse(Convert.ToString(Token), n)
        End If
        Return n
    End Function
End Class
