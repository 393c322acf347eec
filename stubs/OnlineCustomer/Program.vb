' Stand-in for the vendor's online-customer web API (the PHP endpoints Online_MySQL.vb calls under
' My.Settings.Online_Database). It keeps the customers it is sent in data/onlinecustomer.json:
'   /api/customer/insert.php?kode&nama&alamat&telepon&saldo&point&expired&synced  adds or replaces one
'   /api/customer/updates.php?kode[&saldo][&point][&expired]                      changes the given fields
'   /api/customer/deletes.php?kode                                                removes it
'   /api/customer/get_new.php      the customers not yet synced (synced<>"Y") as a JSON array of rows
'                                  (Kode, Nama, Alamat, Telepon, Expired, ...), or "No New Customer Found"
'   /api/customer/update_synced.php?kode                                          marks it synced
'   /api/barang/insert.php?kode&nama&hpp&harga                                    keeps an item
'   /customers, /barang                                                           list what is kept
Module Program
    Dim Db As JsonObject, DbFile As String = "data/onlinecustomer.json"

    Sub Main(args As String())
        Dim port = "8083"
        For i = 0 To args.Length - 2
            If args(i) = "--port" Then port = args(i + 1)
            If args(i) = "--data" Then DbFile = args(i + 1)
        Next
        Db = If(File.Exists(DbFile), JsonNode.Parse(File.ReadAllText(DbFile)).AsObject(), New JsonObject From {{"customer", New JsonObject}, {"barang", New JsonObject}})
        Dim l As New HttpListener()
        l.Prefixes.Add("http://127.0.0.1:" & port & "/")
        l.Start()
        Console.WriteLine("online-customer stand-in on 127.0.0.1:" & port)
        Do
            Dim c = l.GetContext()
            Try
                Dim q = c.Request.QueryString, answer As String = "OK"
                Dim cust = Db("customer").AsObject(), kode = If(q("kode"), "")
                Select Case c.Request.Url.AbsolutePath
                    Case "/api/customer/insert.php"
                        cust(kode) = New JsonObject From {{"Kode", kode}, {"Nama", q("nama")}, {"Alamat", q("alamat")}, {"Telepon", q("telepon")},
                            {"Saldo", q("saldo")}, {"Point", q("point")}, {"Expired", q("expired")}, {"synced", If(q("synced"), "N")}}
                    Case "/api/customer/updates.php", "/api/customer/update_synced.php"
                        If Not cust.ContainsKey(kode) Then answer = "Customer Not Found"
                        For Each f In {"saldo", "point", "expired"}
                            If q(f) IsNot Nothing AndAlso cust.ContainsKey(kode) Then cust(kode)(Char.ToUpper(f(0)) & f.Substring(1)) = q(f)
                        Next
                        If c.Request.Url.AbsolutePath.EndsWith("update_synced.php") AndAlso cust.ContainsKey(kode) Then cust(kode)("synced") = "Y"
                    Case "/api/customer/deletes.php"
                        If Not cust.Remove(kode) Then answer = "Customer Not Found"
                    Case "/api/customer/get_new.php"
                        Dim rows = cust.Select(Function(p) p.Value).Where(Function(v) CStr(v("synced")) <> "Y").Select(Function(v) v.ToJsonString()).ToList()
                        answer = If(rows.Count = 0, "No New Customer Found", "[" & String.Join(",", rows) & "]")
                    Case "/api/barang/insert.php"
                        Db("barang")(kode) = New JsonObject From {{"Kode", kode}, {"Nama", q("nama")}, {"Hpp", q("hpp")}, {"Harga", q("harga")}}
                    Case "/customers" : answer = New JsonArray(cust.Select(Function(p) p.Value.DeepClone()).ToArray()).ToJsonString()
                    Case "/barang" : answer = New JsonArray(Db("barang").AsObject().Select(Function(p) p.Value.DeepClone()).ToArray()).ToJsonString()
                    Case Else : c.Response.StatusCode = 404 : answer = "Not Found"
                End Select
                File.WriteAllText(DbFile, Db.ToJsonString())
                Dim b = Encoding.UTF8.GetBytes(answer)
                c.Response.OutputStream.Write(b, 0, b.Length)
                c.Response.Close()
            Catch ex As Exception
                Console.WriteLine(ex.Message)
                Try : c.Response.StatusCode = 500 : c.Response.Close() : Catch : c.Response.Abort() : End Try
            End Try
        Loop
    End Sub
End Module
