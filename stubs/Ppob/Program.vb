' Stand-in for the PPOB providers' servers (MobilePulsa / IAK, the "<mp><commands>" XML API that Sales
' and Sales_Multi post to for prepaid top-ups and bill payments). Works from what it is given:
'   POST /pricelist  {"products":[{"code","op","nominal","type","price"}],"bills":[{"code","hp","name","period","nominal","admin","denda"}],
'                    "meters":[{"hp","name","tarif"}]}  (PLN meters: a token names the meter's customer from here or from the bills)
'   POST /deposit?amount=N  raises the balance;  GET /transactions  lists what was recorded;
'   POST /reset  starts a new book (no transactions, balance 0).
' Any other POST is an <mp> request: pricelist, balance, topup (ref_id, hp, pulsa_code: recorded under
' ref_id, balance lowered by the price; a PLN token is answered at once, any other top-up first as in
' process, status 0 with its tr_id), inquiry (the top-up's final status from that record), inq-pasca
' (the given bill of code+hp, recorded under a new tr_id), pay-pasca (tr_id), checkstatus (ref_id).
' The Server Pulsa (H2H) JSON API on the same port, POST /api/<method> with {"username","sign",...}, answers
' {"ok":true,"data":...} or {"ok":false,"error":{"code","message"}} from the same book: cek-saldo, price-list,
' price-list/pasca, top-up, check-status, bill, pascabayar, check-status-pasca, deposit (a pending request
' with a unique transfer code; POST /deposit?ref=<refId> confirms it and raises the balance by its amount),
' and the unsigned registration daftar (email, namaTenant, nama, wa, tokenKlaim: kept under the email, a new
' agent code and a one-time code given on the "panel" channel, listed by GET /daftar), daftar/verifikasi
' (email, otp) and daftar/klaim (email, tokenKlaim sent at daftar: a new access code for the agent).
' With --key K, the sign must be MD5(username & K & ref_id / tr_id / "cs") (JSON: refId, "pricelist", "depo");
' a registered agent's sign uses its access code in place of K.
Module Program
    ReadOnly Products As New List(Of JsonObject), Bills As New List(Of JsonObject), Meters As New List(Of JsonObject)
    ReadOnly Trx As New Dictionary(Of String, XElement)     ' top-ups by ref_id
    ReadOnly Pasca As New Dictionary(Of String, XElement)   ' bills by tr_id
    ReadOnly Deposits As New Dictionary(Of String, JsonObject)
    ReadOnly Daftar As New Dictionary(Of String, JsonObject)  ' registrations by email
    Dim Balance As Decimal, NextId As Integer = 1000, Key As String = Nothing, Alamat As String

    Sub Main(args As String())
        Dim port = "8081"
        For i = 0 To args.Length - 2
            If args(i) = "--port" Then port = args(i + 1)
            If args(i) = "--key" Then Key = args(i + 1)
            If args(i) = "--prices" Then LoadPrices(JsonNode.Parse(File.ReadAllText(args(i + 1))))
        Next
        Dim l As New HttpListener()
        Alamat = "http://127.0.0.1:" & port
        l.Prefixes.Add(Alamat & "/")
        l.Start()
        Console.WriteLine("PPOB stand-in on 127.0.0.1:" & port)
        Do
            Dim c = l.GetContext()
            Dim answer As String, type = "application/xml"
            SyncLock Trx
                Try
                    Dim body = New StreamReader(c.Request.InputStream).ReadToEnd()
                    Select Case c.Request.Url.AbsolutePath
                        Case "/pricelist" : LoadPrices(JsonNode.Parse(body)) : answer = "{""ok"":true}" : type = "application/json"
                        Case "/deposit"
                            Dim r = c.Request.QueryString("ref")
                            If r IsNot Nothing AndAlso Deposits.ContainsKey(r) AndAlso Deposits(r)("status").ToString() = "Pending" Then
                                Balance += Decimal.Parse(Deposits(r)("jumlahTransfer").ToString()) : Deposits(r)("status") = "Sukses"
                            ElseIf r Is Nothing Then
                                Balance += Decimal.Parse(c.Request.QueryString("amount"))
                            End If
                            answer = "{""balance"":" & Balance & "}" : type = "application/json"
                        Case "/reset" : Trx.Clear() : Pasca.Clear() : Balance = 0 : answer = "{""ok"":true}" : type = "application/json"
                        Case "/transactions" : answer = New XElement("mp", Trx.Values, Pasca.Values).ToString() : type = "application/xml"
                        Case "/daftar" : answer = New JsonArray(Daftar.Values.Select(Function(d) d.DeepClone()).ToArray()).ToJsonString() : type = "application/json"
                        Case Else
                            If c.Request.Url.AbsolutePath.StartsWith("/api/") Then
                                answer = Api(c.Request.Url.AbsolutePath.Substring(5), JsonNode.Parse(body).AsObject()).ToJsonString() : type = "application/json"
                            Else
                                answer = Handle(XElement.Parse(body)).ToString()
                            End If
                    End Select
                Catch ex As Exception
                    c.Response.StatusCode = 400 : answer = ex.Message : type = "text/plain"
                End Try
            End SyncLock
            Try
                Dim b = Encoding.UTF8.GetBytes(answer)
                c.Response.ContentType = type
                c.Response.OutputStream.Write(b, 0, b.Length)
                c.Response.Close()
            Catch ex As Exception
                Console.WriteLine(ex.Message) : c.Response.Abort()
            End Try
        Loop
    End Sub

    Sub LoadPrices(j As JsonNode)
        Products.Clear() : Bills.Clear() : Meters.Clear()
        If j("products") IsNot Nothing Then Products.AddRange(j("products").AsArray().Select(Function(x) x.AsObject()))
        If j("bills") IsNot Nothing Then Bills.AddRange(j("bills").AsArray().Select(Function(x) x.AsObject()))
        If j("meters") IsNot Nothing Then Meters.AddRange(j("meters").AsArray().Select(Function(x) x.AsObject()))
    End Sub

    Function Ok(data As JsonNode) As JsonObject
        Return New JsonObject From {{"ok", True}, {"data", data}}
    End Function

    Function Err(code As String, msg As String) As JsonObject
        Return New JsonObject From {{"ok", False}, {"error", New JsonObject From {{"code", code}, {"message", msg}}}}
    End Function

    Function X(e As XElement, n As String) As String
        Return If(CStr(e.Element(n)), "")
    End Function

    ''' <summary>A recorded bill as the JSON API gives it; status from whether it was paid.</summary>
    Function Bill(r As XElement) As JsonObject
        Return New JsonObject From {{"refId", X(r, "ref_id")}, {"trId", X(r, "tr_id")}, {"buyerSkuCode", X(r, "code")}, {"customerNo", X(r, "hp")},
            {"namaPelanggan", X(r, "tr_name")}, {"periode", X(r, "period")}, {"nominal", CDec(X(r, "nominal"))}, {"adminBiaya", CDec(X(r, "admin"))},
            {"denda", CDec(X(r, "denda"))}, {"total", CDec(X(r, "price"))}, {"lembar", 1}, {"noref", X(r, "noref")}, {"message", X(r, "message")},
            {"status", If(X(r, "noref") = "", "Belum Bayar", "Sukses")}, {"saldoSetelah", Balance}}
    End Function

    Function Api(method As String, b As JsonObject) As JsonObject
        Dim v = Function(n As String) If(b(n) Is Nothing, "", b(n).ToString())
        Dim ref = v("refId")
        If method.StartsWith("daftar") Then Return Register(method, v)
        Dim signed = If(method.StartsWith("price-list"), "pricelist", If(method = "cek-saldo", "depo", ref))
        Dim agent = Daftar.Values.FirstOrDefault(Function(d) S(d, "kodeAgen") = v("username") AndAlso S(d, "kodeAkses") <> "")
        Dim secret = If(agent Is Nothing, Key, S(agent, "kodeAkses"))
        If secret IsNot Nothing AndAlso v("sign") <> Md5(v("username") & secret & signed) Then Return Err("INVALID_SIGNATURE", "Tanda tangan salah.")
        Select Case method
            Case "cek-saldo" : Return Ok(New JsonObject From {{"saldo", Balance}})
            Case "price-list"
                Return Ok(New JsonArray(Products.Select(Function(p) CType(New JsonObject From {{"buyerSkuCode", S(p, "code")}, {"nama", S(p, "op") & " " & S(p, "nominal")},
                    {"kategori", S(p, "type")}, {"operator", S(p, "op")}, {"hargaJual", Decimal.Parse(S(p, "price"))}, {"deskripsi", S(p, "op") & " " & S(p, "nominal")}}, JsonNode)).ToArray()))
            Case "price-list/pasca"
                Return Ok(New JsonArray(Bills.Select(Function(p) S(p, "code")).Distinct().Select(Function(code) CType(New JsonObject From {{"buyerSkuCode", code}, {"nama", code}, {"kategori", "pascabayar"}}, JsonNode)).ToArray()))
            Case "top-up", "check-status"
                If method = "check-status" AndAlso Not Trx.ContainsKey(ref) Then Return Err("TRANSACTION_NOT_FOUND", "Transaksi tidak ditemukan.")
                Dim r = If(method = "top-up", Topup(ref, v("customerNo"), v("buyerSkuCode")), Trx(ref))
                If method = "check-status" AndAlso X(r, "status") = "2" Then Return Ok(New JsonObject From {{"refId", ref}, {"status", "Gagal"}, {"message", X(r, "message")}})
                Select Case X(r, "message")
                    Case "PRODUK TIDAK DITEMUKAN" : Return Err("PRODUCT_NOT_FOUND", "Produk tidak ditemukan.")
                    Case "SALDO TIDAK CUKUP" : Return Err("INSUFFICIENT_BALANCE", "Saldo tidak cukup.")
                    Case "DUPLICATE REF ID" : Return Err("INVALID_REQUEST", "Ref ID sudah dipakai.")
                    Case "INCORRECT DESTINATION NUMBER" : Return Err("CUSTOMER_NOT_FOUND", "Nomor pelanggan tidak dikenal.")
                End Select
                Return Ok(New JsonObject From {{"refId", ref}, {"status", "Sukses"}, {"message", X(r, "message")}, {"sn", X(r, "sn")}, {"saldoSetelah", CDec(X(r, "balance"))}})
            Case "bill"
                Dim r = InqPasca(v("buyerSkuCode"), v("customerNo"), ref)
                If X(r, "response_code") <> "00" Then Return Err("BILL_NOT_FOUND", X(r, "message"))
                Return Ok(Bill(r))
            Case "pascabayar", "check-status-pasca"
                Dim r = Pasca.Values.LastOrDefault(Function(e) X(e, "ref_id") = ref)
                If r Is Nothing Then Return Err("TRANSACTION_NOT_FOUND", "Transaksi tidak ditemukan.")
                If method = "pascabayar" Then
                    Dim p = PayPasca(X(r, "tr_id"))
                    If X(p, "response_code") <> "00" Then Return Ok(New JsonObject From {{"refId", ref}, {"status", "Gagal"}, {"message", X(p, "message")}})
                End If
                Return Ok(Bill(r))
            Case "deposit"
                Dim jumlah = Decimal.Parse(v("jumlah")), unik = 100 + Deposits.Count
                Dim d As New JsonObject From {{"id", Deposits.Count + 1}, {"refId", ref}, {"jumlahTransfer", jumlah + unik}, {"kodeUnik", CStr(unik)}, {"kanal", "transfer"},
                    {"bank", If(v("bank") = "", "BANK", v("bank"))}, {"accountNo", "0000000000"}, {"paymentMethod", "bank_transfer"}, {"kodeAgen", v("username")}, {"status", "Pending"}, {"notes", ""}}
                Deposits(ref) = d
                Return Ok(d.DeepClone())
        End Select
        Return Err("INVALID_REQUEST", "Metode tidak dikenal.")
    End Function

    ''' <summary>Registration: daftar keeps what it is sent under the email and gives a new one-time code
    ''' (channel "panel": read it from GET /daftar); verifikasi checks it; klaim, for the tokenKlaim sent
    ''' at daftar, gives the agent a new access code.</summary>
    Function Register(method As String, v As Func(Of String, String)) As JsonObject
        Dim email = v("email").Trim().ToLowerInvariant()
        Dim d As JsonObject = Nothing
        Daftar.TryGetValue(email, d)
        Select Case method
            Case "daftar"
                If Not email.Contains("@"c) Then Return Err("EMAIL_TIDAK_VALID", "Email tidak valid.")
                If v("wa") = "" OrElse v("tokenKlaim") = "" Then Return Err("INVALID_REQUEST", "Nomor WA dan token klaim wajib.")
                If d Is Nothing Then
                    d = New JsonObject From {{"email", email}, {"kodeAgen", "AG" & (1001 + Daftar.Count)}, {"terverifikasi", False}, {"kodeAkses", ""}}
                    Daftar(email) = d
                End If
                For Each n In {"namaTenant", "nama", "wa", "tokenKlaim"} : d(n) = v(n) : Next
                ' A verified email gets a new code only when it asks again (kirimUlang), and must verify it again.
                If Not d("terverifikasi").GetValue(Of Boolean)() OrElse v("kirimUlang").ToLowerInvariant() = "true" Then
                    d("terverifikasi") = False
                    d("otp") = (Random.Shared.Next(1000000)).ToString("000000")
                    d("otpSampai") = DateTime.Now.AddMinutes(5).ToString("o")
                    Console.WriteLine("daftar " & email & ": kode " & S(d, "otp"))
                End If
                Return Ok(New JsonObject From {{"kodeAgen", S(d, "kodeAgen")}, {"terverifikasi", d("terverifikasi").GetValue(Of Boolean)()}, {"kanalOtp", "panel"},
                    {"kedaluwarsaDetik", 300}, {"kirimUlangTersediaPadaDetik", 60}})
            Case "daftar/verifikasi"
                If d Is Nothing Then Return Err("INVALID_REQUEST", "Email belum mendaftar.")
                If S(d, "otp") = "" OrElse DateTime.Parse(S(d, "otpSampai")) < DateTime.Now Then Return Err("OTP_KEDALUWARSA", "Kode sudah kedaluwarsa.")
                If v("otp").Trim() <> S(d, "otp") Then Return Err("OTP_SALAH", "Kode salah.")
                d("terverifikasi") = True : d("otp") = ""
                Return Ok(New JsonObject From {{"kodeAgen", S(d, "kodeAgen")}, {"terverifikasi", True}})
            Case "daftar/klaim"
                If d Is Nothing Then Return Err("INVALID_REQUEST", "Email belum mendaftar.")
                If Not d("terverifikasi").GetValue(Of Boolean)() Then Return Err("BELUM_VERIFIKASI", "Email belum diverifikasi.")
                If v("tokenKlaim") <> S(d, "tokenKlaim") Then Return Err("TOKEN_KLAIM_SALAH", "Token klaim tidak cocok.")
                d("kodeAkses") = Convert.ToHexString(Security.Cryptography.RandomNumberGenerator.GetBytes(16)).ToLowerInvariant()
                Return Ok(New JsonObject From {{"kodeAgen", S(d, "kodeAgen")}, {"kodeAkses", S(d, "kodeAkses")}, {"alamat", Alamat}})
        End Select
        Return Err("INVALID_REQUEST", "Metode tidak dikenal.")
    End Function

    Function S(x As JsonObject, name As String) As String
        Return If(x(name) Is Nothing, "", x(name).ToString())
    End Function

    Function Md5(t As String) As String
        Return Convert.ToHexString(Security.Cryptography.MD5.HashData(Encoding.UTF8.GetBytes(t))).ToLowerInvariant()
    End Function

    Function Handle(req As XElement) As XElement
        Dim v = Function(n As String) CStr(If(req.Element(n), New XElement(n, ""))).Trim()
        Dim cmd = v("commands")
        Dim signed = SignedPart(cmd, v)
        If Key IsNot Nothing AndAlso v("sign") <> Md5(v("username") & Key & signed) Then
            Return New XElement("mp", New XElement("status", "2"), New XElement("response_code", "14"), New XElement("message", "WRONG SIGNATURE"))
        End If
        Select Case cmd
            Case "pricelist"
                Return New XElement("mp", Products.Select(Function(p) New XElement("pulsa",
                    New XElement("pulsa_code", S(p, "code")), New XElement("pulsa_op", S(p, "op")), New XElement("pulsa_nominal", S(p, "nominal")),
                    New XElement("pulsa_price", S(p, "price")), New XElement("pulsa_type", S(p, "type")), New XElement("masaaktif", S(p, "masaaktif")))))
            Case "balance"
                Return New XElement("mp", New XElement("message", "SUCCESS"), New XElement("rc", "00"), New XElement("balance", Balance))
            Case "topup"
                Dim r = Topup(v("ref_id"), v("hp"), v("pulsa_code"))
                If X(r, "status") <> "1" OrElse Products.Any(Function(p) S(p, "code") = X(r, "code") AndAlso S(p, "op").ToUpperInvariant() = "PLN") Then Return r
                ' Any top-up but a PLN token is first answered as in process; the inquiry answers the recorded result.
                Return New XElement("mp", r.Element("ref_id"), New XElement("status", "0"), r.Element("code"), r.Element("hp"), r.Element("price"),
                                    New XElement("message", "PROCESS"), r.Element("balance"), r.Element("tr_id"))
            Case "inquiry"
                If Trx.ContainsKey(v("ref_id")) Then Return Trx(v("ref_id"))
                Return New XElement("mp", New XElement("ref_id", v("ref_id")), New XElement("status", "2"), New XElement("message", "REF ID NOT FOUND"))
            Case "inq-pasca" : Return InqPasca(v("code"), v("hp"), v("ref_id"))
            Case "pay-pasca" : Return PayPasca(v("tr_id"))
            Case "checkstatus"
                Dim p = Pasca.Values.FirstOrDefault(Function(x) CStr(x.Element("ref_id")) = v("ref_id"))
                If p IsNot Nothing Then Return p
                Return New XElement("mp", New XElement("response_code", "14"), New XElement("message", "REF ID NOT FOUND"))
        End Select
        Return New XElement("mp", New XElement("status", "2"), New XElement("response_code", "12"), New XElement("message", "UNKNOWN COMMAND"))
    End Function

    ''' <summary>What the sign covers: tr_id for pay-pasca, "cs" for checkstatus, else ref_id.</summary>
    Function SignedPart(cmd As String, v As Func(Of String, String)) As String
        Return If(cmd = "pay-pasca", v("tr_id"), If(cmd = "checkstatus", "cs", If(cmd = "pricelist", "pl", If(cmd = "balance", "bl", v("ref_id")))))
    End Function

    Function Topup(ref As String, hp As String, code As String) As XElement
        ' A refusal is recorded under its reference too (a later status check answers it), a reused reference is not.
        Dim fail = Function(m As String) New XElement("mp", New XElement("ref_id", ref), New XElement("status", "2"), New XElement("code", code), New XElement("hp", hp), New XElement("message", m), New XElement("balance", Balance))
        If Trx.ContainsKey(ref) Then Return fail("DUPLICATE REF ID")
        Dim r = TopupOrRefusal(ref, hp, code, fail)
        Trx(ref) = r
        Return r
    End Function

    Function TopupOrRefusal(ref As String, hp As String, code As String, fail As Func(Of String, XElement)) As XElement
        Dim p = Products.FirstOrDefault(Function(x) S(x, "code") = code)
        If p Is Nothing Then Return fail("PRODUK TIDAK DITEMUKAN")
        Dim price = Decimal.Parse(S(p, "price"))
        If Balance < price Then Return fail("SALDO TIDAK CUKUP")
        Dim sn As String
        If S(p, "op").ToUpperInvariant() = "PLN" Then
            ' The meter's customer from the meters given with the price list, else from the bills; an unknown meter is refused.
            Dim m = If(Meters.FirstOrDefault(Function(x) S(x, "hp") = hp), Bills.FirstOrDefault(Function(x) S(x, "hp") = hp))
            If m Is Nothing Then Return fail("INCORRECT DESTINATION NUMBER")
            ' token/name/tariff/power/kWh, the token computed from the reference and the meter number.
            Dim token = String.Join("-", Enumerable.Range(0, 5).Select(Function(i) Md5(ref & hp).Substring(i * 4, 4).Select(Function(ch) CStr(Convert.ToInt32(ch.ToString(), 16) Mod 10)).Aggregate(Function(a, b) a & b)))
            sn = token & "/" & S(m, "name") & "/" & If(S(m, "tarif") = "", "/", S(m, "tarif")) & "/" & (Decimal.Parse(S(p, "nominal")) / 1444.7D).ToString("0.0", Globalization.CultureInfo.InvariantCulture)
        Else
            sn = "SN" & (NextId + 1) & hp
        End If
        Balance -= price : NextId += 1
        Dim r = New XElement("mp", New XElement("ref_id", ref), New XElement("status", "1"), New XElement("code", code), New XElement("hp", hp),
                             New XElement("price", price), New XElement("message", "SUCCESS"), New XElement("balance", Balance), New XElement("tr_id", NextId), New XElement("sn", sn))
        Return r
    End Function

    Function InqPasca(code As String, hp As String, ref As String) As XElement
        Dim b = Bills.FirstOrDefault(Function(x) S(x, "code") = code AndAlso S(x, "hp") = hp)
        If b Is Nothing Then Return New XElement("mp", New XElement("ref_id", ref), New XElement("response_code", "14"), New XElement("message", "INCORRECT DESTINATION NUMBER"))
        If Pasca.Values.Any(Function(x) CStr(x.Element("code")) = code AndAlso CStr(x.Element("hp")) = hp AndAlso x.Element("noref") IsNot Nothing) Then
            Return New XElement("mp", New XElement("ref_id", ref), New XElement("response_code", "34"), New XElement("message", "BILL ALREADY PAID"))
        End If
        NextId += 1
        Dim nominal = Decimal.Parse(S(b, "nominal")), admin = Decimal.Parse(If(S(b, "admin") = "", "0", S(b, "admin"))), denda = Decimal.Parse(If(S(b, "denda") = "", "0", S(b, "denda")))
        Dim r = New XElement("mp", New XElement("tr_id", NextId), New XElement("code", code), New XElement("hp", hp), New XElement("tr_name", S(b, "name")),
                             New XElement("period", S(b, "period")), New XElement("nominal", nominal), New XElement("admin", admin), New XElement("denda", denda),
                             New XElement("ref_id", ref), New XElement("response_code", "00"), New XElement("message", "INQUIRY SUCCESS"),
                             New XElement("price", nominal + admin + denda), New XElement("selling_price", nominal + admin + denda), New XElement("lembar_tagihan", "1"))
        Pasca(CStr(NextId)) = r
        Return r
    End Function

    Function PayPasca(trId As String) As XElement
        If Not Pasca.ContainsKey(trId) Then Return New XElement("mp", New XElement("tr_id", trId), New XElement("response_code", "14"), New XElement("message", "INQUIRY NOT FOUND"))
        Dim r = Pasca(trId)
        If r.Element("noref") IsNot Nothing Then Return New XElement("mp", New XElement("tr_id", trId), New XElement("response_code", "34"), New XElement("message", "BILL ALREADY PAID"))
        Dim price = CDec(r.Element("price"))
        If Balance < price Then Return New XElement("mp", New XElement("tr_id", trId), New XElement("response_code", "16"), New XElement("message", "SALDO TIDAK CUKUP"))
        Balance -= price
        r.SetElementValue("message", "PAYMENT SUCCESS")
        r.Add(New XElement("noref", "NR" & trId), New XElement("datetime", DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")), New XElement("balance", Balance))
        Return r
    End Function
End Module
