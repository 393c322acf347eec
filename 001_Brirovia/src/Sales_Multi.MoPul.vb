' Downloads a supplier price list over HTTP, reprices it and saves it into the local
' MoPulPriceList and Barang tables, and also builds transaction reference numbers. GetPriceList
' sends a signed XML request, loads the XML reply into a DataSet, drops unwanted pulsa_type
' groups, and then repopulates MoPulPriceList row by row, upserting each item into Barang as well.
' After the loop it calls Add_Custom_Pricelist, which appends a fixed set of pulsa entries to the
' same tables. All statements use connections from CONN.Open() and class-level values such as
' username, pass, signature, URL and My.Settings markups. GET_Reff is independent: it reads
' MoPulPrepaid and writes the next reference into txtReff_ID.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Xml

Partial Public Class Sales_Multi
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Returns Nothing when every step succeeds and the string "ERROR" after showing the exception
    ''' message. Every failure is handled by the single outer Catch, including network, XML,
    ''' conversion and SQL errors.
    ''' </summary>
    Public Function GetPriceList()

        Dim dataString As String
        Dim PostData() As Byte
        Try

            Using md5Hash As MD5 = MD5.Create()
                ' The request signature is produced by GetMd5Hash from the username, the pass
                ' value and the command suffix "pl". The Using block disposes the hash object as
                ' soon as the signature is stored.
                signature = GetMd5Hash(md5Hash, username & pass & "pl")
            End Using
             ' The username and signature are concatenated into the XML without escaping, so the
             ' request body depends on them containing no XML markup characters.
             dataString = "<?xml version=" + Chr(34) + "1.0" + Chr(34) + "?>" & vbCrLf & _
                           "<mp>" & vbCrLf & _
                         "<commands>pricelist</commands>" & vbCrLf & _
                         "<username>" & username & "</username>" & vbCrLf & _
                         "<sign>" & signature & "</sign>" & vbCrLf & _
                         "<status>active</status>" & vbCrLf & _
                         "</mp>"
            Dim HttpWRequest As System.Net.HttpWebRequest = DirectCast(System.Net.WebRequest.Create(URL), System.Net.HttpWebRequest)

            Dim DataStr As String = dataString
            ' The body is encoded as ASCII bytes. Any character outside ASCII is replaced rather
            ' than sent as is.
            PostData = System.Text.Encoding.ASCII.GetBytes(DataStr)
            With HttpWRequest
                .Method = "POST"
                .ContentType = "application/xml"
                ' ContentLength is taken from the encoded byte array rather than from the string,
                ' so it matches exactly what ReqStream.Write sends.
                .ContentLength = PostData.Length
                .Timeout = 30000   'time request acceptable 30 detik
            End With

            'Mengirim Data Request
            Using ReqStream As System.IO.Stream = HttpWRequest.GetRequestStream
                ReqStream.Write(PostData, 0, PostData.Length)
            End Using
            ' HttpWebRequest.GetResponse throws a WebException for error status codes and
            ' timeouts, and that exception lands in the outer Catch.
            Dim response As System.Net.HttpWebResponse = DirectCast(HttpWRequest.GetResponse, System.Net.HttpWebResponse)

            Dim xmlDoc As New System.Xml.XmlDocument
            Dim objr As System.Xml.XmlTextReader
            objr = Nothing
            objr = New System.Xml.XmlTextReader(response.GetResponseStream)
            ' With no XmlResolver set, the reader does not fetch external DTDs or entities that
            ' the response may reference.
            objr.XmlResolver = Nothing
            xmlDoc.Load(objr)

            Dim reader As XmlNodeReader
            Dim data_order As DataSet
            Dim dttable As DataTable
            reader = New XmlNodeReader(xmlDoc)

            data_order = New DataSet()
            ' ReadXml infers the table layout from the reply. Tables(0) is the first inferred
            ' table, and the code below expects it to have the columns pulsa_op, pulsa_nominal,
            ' pulsa_type, pulsa_price, pulsa_code and masaaktif.
            data_order.ReadXml(reader)
            dttable = New DataTable
            dttable = data_order.Tables(0)
            '=================================================
            '           Menghapus Semua Price List Selain Indonesia
            '=================================================
            Dim drarr As DataRow()
            ' Each Select matches one pulsa_type value, compared according to the table's
            ' CaseSensitive setting, and the matching rows are then marked deleted. Any type not
            ' named in these filters stays in the table and is priced by the branches below.
            drarr = dttable.Select("pulsa_type='malaysia'")

            Dim dr As DataRow
            For Each dr In drarr
                dr.Delete()
            Next
            drarr = dttable.Select("pulsa_type='bangladesh'")
            For Each dr In drarr
                dr.Delete()
            Next
            drarr = dttable.Select("pulsa_type='srilanka'")
            For Each dr In drarr
                dr.Delete()
            Next
            drarr = dttable.Select("pulsa_type='nepal'")
            For Each dr In drarr
                dr.Delete()
            Next
            drarr = dttable.Select("pulsa_type='taiwan'")
            For Each dr In drarr
                dr.Delete()
            Next
            drarr = dttable.Select("pulsa_type='china'")
            For Each dr In drarr
                dr.Delete()
            Next
            drarr = dttable.Select("pulsa_type='philipines'")
            For Each dr In drarr
                dr.Delete()
            Next
            drarr = dttable.Select("pulsa_type='singapore'")
            For Each dr In drarr
                dr.Delete()
            Next
            drarr = dttable.Select("pulsa_type='thailand'")
            For Each dr In drarr
                dr.Delete()
            Next
            drarr = dttable.Select("pulsa_type='vietnam'")
            For Each dr In drarr
                dr.Delete()
            Next
            drarr = dttable.Select("pulsa_type='voucher'")
            For Each dr In drarr
                dr.Delete()
            Next
            drarr = dttable.Select("pulsa_type='game'")
            For Each dr In drarr
                dr.Delete()
            Next
            '===================================================
            '               MEMASUKKAN HASIL PRICELIST
            '===================================================
            Dim cmd As New SqlClient.SqlCommand
            With cmd
                ' A single command and connection are reused for the wipe and for every insert and
                ' upsert. No transaction is used, so an exception after this DELETE leaves
                ' MoPulPriceList holding only the rows inserted up to that point.
                .Connection = CONN.Open()
                .CommandText = "DELETE FROM MoPulPriceList"
                .ExecuteNonQuery()
            End With

            Dim row As DataRow
            For Each row In dttable.Rows
                With cmd
                    ' The parameter collection must be cleared on every pass. Otherwise
                    ' AddWithValue would add a second @Kode and the later statements would fail.
                    .Parameters.Clear()
                    Dim OP, Nominal, Tipe As String
                    Dim PriceDec, Price As Double
                    OP = row("pulsa_op")
                    Nominal = row("pulsa_nominal")
                    Tipe = row("pulsa_type")
                    ' If pulsa_price is not numeric, this conversion throws outside the inner Try
                    ' blocks and ends the whole import through the outer Catch.
                    PriceDec = Convert.ToDecimal(row("pulsa_price"))
                    ' Types are compared after ToUpper, so the case of the supplier's text does
                    ' not matter. Operator PLN is checked before the type, so a PLN row takes this
                    ' branch whatever its pulsa_type is.
                    If OP.ToUpper = "PLN" Then
                        ' For PLN the price is the supplier price plus the flat PLNUpselling. The
                        ' nominal is then reformatted with the current culture's group separator,
                        ' so under an English culture "20000" becomes "20,000".
                        Price = CDbl(PriceDec) + My.Settings.PLNUpselling
                        Try
                            Dim sparse As Double
                            sparse = Convert.ToDecimal(Nominal)
                            Nominal = Format(sparse, ("###,##0"))
                        Catch ex As Exception
                            ' This line runs when the PLN nominal is not numeric, and it replaces
                            ' the flat markup with the percentage rule. For example, a price of
                            ' 20500 with OtherUpselling 5 gives 20500 + 1025 = 21525, then 21.525
                            ' rounds up to 22, so the price is 22000.
                            Price = Math.Ceiling((CDbl(PriceDec) + ((CDbl(PriceDec) * My.Settings.OtherUpselling) / 100)) / 1000) * 1000

                        End Try
                    ElseIf Tipe.ToUpper = "PULSA" Then
                        Try
                            Dim sparse As Double
                            sparse = Convert.ToDecimal(Nominal)
                            ' For the PULSA type the selling price comes from the face value in
                            ' pulsa_nominal, not from pulsa_price. A nominal of 10000 is sold at
                            ' 10000 + PulsaUpselling, whatever the supplier charges.
                            Price = sparse + My.Settings.PulsaUpselling
                            Try
                                Nominal = Format(sparse, ("###,##0"))
                            Catch ex As Exception

                            End Try
                        Catch ex As Exception
                            ' When the nominal is not numeric, the price falls back to the
                            ' supplier price plus OtherUpselling percent, rounded up to a whole
                            ' thousand.
                            Price = Math.Ceiling((CDbl(PriceDec) + ((CDbl(PriceDec) * My.Settings.OtherUpselling) / 100)) / 1000) * 1000

                        End Try
                    ElseIf Tipe.ToUpper = "ETOLL" Then
                        Try
                            ' The supplier price is first rounded up to a multiple of 500 and then
                            ' the flat EMoneyUpselling is added. For example, 10200 / 500 = 20.4
                            ' rounds up to 21, giving 10500 plus the markup.
                            Dim HPP As Decimal = (Math.Ceiling(CDbl(PriceDec) / 500) * 500)
                            Price = HPP + My.Settings.EMoneyUpselling
                        Catch ex As Exception
                            Price = Math.Ceiling((CDbl(PriceDec) + ((CDbl(PriceDec) * My.Settings.OtherUpselling) / 100)) / 1000) * 1000

                        End Try
                    Else
                        ' This rule covers every remaining type: the price gets OtherUpselling
                        ' percent added and is rounded up to the next 1000. A price of exactly
                        ' 5000 with a 0 percent markup stays at 5000.
                        Price = Math.Ceiling((CDbl(PriceDec) + ((CDbl(PriceDec) * My.Settings.OtherUpselling) / 100)) / 1000) * 1000
                    End If
                    .Parameters.AddWithValue("@Kode", row("pulsa_code"))
                    .Parameters.AddWithValue("@Operator", row("pulsa_op"))
                    .Parameters.AddWithValue("@Nominal", Nominal)
                    ' @HPP always stores the unmodified supplier price, while @Harga stores the
                    ' marked-up price computed above.
                    .Parameters.AddWithValue("@HPP", Convert.ToDecimal(row("pulsa_price")))
                    .Parameters.AddWithValue("@Harga", Price)

                    .Parameters.AddWithValue("@Tipe", row("pulsa_type"))
                    .Parameters.AddWithValue("@MasaAktif", row("masaaktif"))
                    ' For PULSA, DATA and PLN the product name is the operator, a space and the
                    ' nominal, which was possibly reformatted above. Every other type uses the raw
                    ' pulsa_nominal text as the name.
                    If Tipe.ToUpper = "PULSA" Or Tipe.ToUpper = "DATA" Or Tipe.ToUpper = "PLN" Then .Parameters.AddWithValue("@NamaBrg", row("pulsa_op") & " " & Nominal) Else .Parameters.AddWithValue("@NamaBrg", row("pulsa_nominal"))

                    ' This INSERT has no column list, so it relies on MoPulPriceList having
                    ' exactly these seven columns in this order. The same statement text is used
                    ' in Add_Custom_Pricelist.
                    .CommandText = "INSERT INTO MoPulPriceList VALUES(@Kode,@Operator,@Nominal,@HPP,@Harga,@Tipe,@MasaAktif)"
                    .ExecuteNonQuery()

                    ' The Barang row is updated when the code exists and inserted otherwise, and
                    ' the same fixed values are written in both cases: Jenis 1000, Consignor
                    ' 'MoPul', Stocked 0 and Point_Enabled 0. Harga, Harga_G and Harga_GS all
                    ' receive the computed price.
                    .CommandText = "IF EXISTS (SELECT Kode FROM Barang WHERE Kode=@Kode) BEGIN UPDATE Barang SET Nama=@NamaBrg,Jenis=1000,Satuan='Unit',Satuan_G=0,HPP=@HPP,Harga_G=@Harga,Harga=@Harga,Stock_A=0,Disc=0,Status=1, Stock_Minimum=0, Consignor='MoPul',Stocked=0,BKP=0,Gambar='-',Harga_GS=@Harga,Point_Enabled=0 WHERE Kode=@Kode End Else INSERT INTO Barang(Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Harga_GS,Point_Enabled)VALUES (@Kode,@NamaBrg,1000,'Unit',0,@HPP,@Harga,@Harga,0,0,1,0,'MoPul',0,0,'-',@Harga,0)"
                    .ExecuteNonQuery()
                End With

            Next
            ' This runs only after the downloaded rows are saved, so the fixed entries are added
            ' on top of a freshly cleared MoPulPriceList.
            Add_Custom_Pricelist()
            Return Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return "ERROR"
        End Try
    End Function

    Private Sub Add_Custom_Pricelist()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", "pulsa5000")
            .Parameters.AddWithValue("@Operator", "All Operator")
            .Parameters.AddWithValue("@Nominal", "Pulsa 5.000")
            .Parameters.AddWithValue("@HPP", 0)
            ' The price is calculated in Decimal. For example, with PulsaUpselling at 2000 the
            ' 5000 entry is stored as 7000.
            .Parameters.AddWithValue("@Harga", CDec(5000) + My.Settings.PulsaUpselling)
            .Parameters.AddWithValue("@Tipe", "Pulsa")
            .Parameters.AddWithValue("@MasaAktif", 30)
            .CommandText = "INSERT INTO MoPulPriceList VALUES(@Kode,@Operator,@Nominal,@HPP,@Harga,@Tipe,@MasaAktif)"
            .ExecuteNonQuery()

            .CommandText = "IF EXISTS (SELECT Kode FROM Barang WHERE Kode=@Kode) BEGIN UPDATE Barang SET Nama=@Nominal,Jenis=1000,Satuan='Unit',Satuan_G=0,HPP=@HPP,Harga_G=@Harga,Harga=@Harga,Stock_A=0,Disc=0,Status=1, Stock_Minimum=0, Consignor='MoPul',Stocked=0,BKP=0,Gambar='-',Harga_GS=@Harga,Point_Enabled=1 WHERE Kode=@Kode End Else INSERT INTO Barang(Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Harga_GS,Point_Enabled)VALUES (@Kode,@Nominal,1000,'Unit',0,@HPP,@Harga,@Harga,0,0,1,0,'MoPul',0,0,'-',@Harga,1)"
            .ExecuteNonQuery()


            ' Each block clears and rebuilds all seven parameters before reusing the same two
            ' statements, so no value carries over from the previous entry.
            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", "pulsa10000")
            .Parameters.AddWithValue("@Operator", "All Operator")
            .Parameters.AddWithValue("@Nominal", "Pulsa 10.000")
            .Parameters.AddWithValue("@HPP", 0)
            .Parameters.AddWithValue("@Harga", CDec(10000) + My.Settings.PulsaUpselling)
            .Parameters.AddWithValue("@Tipe", "Pulsa")
            .Parameters.AddWithValue("@MasaAktif", 30)
            .CommandText = "INSERT INTO MoPulPriceList VALUES(@Kode,@Operator,@Nominal,@HPP,@Harga,@Tipe,@MasaAktif)"
            .ExecuteNonQuery()

            .CommandText = "IF EXISTS (SELECT Kode FROM Barang WHERE Kode=@Kode) BEGIN UPDATE Barang SET Nama=@Nominal,Jenis=1000,Satuan='Unit',Satuan_G=0,HPP=@HPP,Harga_G=@Harga,Harga=@Harga,Stock_A=0,Disc=0,Status=1, Stock_Minimum=0, Consignor='MoPul',Stocked=0,BKP=0,Gambar='-',Harga_GS=@Harga,Point_Enabled=1 WHERE Kode=@Kode End Else INSERT INTO Barang(Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Harga_GS,Point_Enabled)VALUES (@Kode,@Nominal,1000,'Unit',0,@HPP,@Harga,@Harga,0,0,1,0,'MoPul',0,0,'-',@Harga,1)"
            .ExecuteNonQuery()

            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", "pulsa15000")
            .Parameters.AddWithValue("@Operator", "All Operator")
            .Parameters.AddWithValue("@Nominal", "Pulsa 15.000")
            .Parameters.AddWithValue("@HPP", 0)
            .Parameters.AddWithValue("@Harga", CDec(15000) + My.Settings.PulsaUpselling)
            .Parameters.AddWithValue("@Tipe", "Pulsa")
            .Parameters.AddWithValue("@MasaAktif", 30)
            .CommandText = "INSERT INTO MoPulPriceList VALUES(@Kode,@Operator,@Nominal,@HPP,@Harga,@Tipe,@MasaAktif)"
            .ExecuteNonQuery()

            .CommandText = "IF EXISTS (SELECT Kode FROM Barang WHERE Kode=@Kode) BEGIN UPDATE Barang SET Nama=@Nominal,Jenis=1000,Satuan='Unit',Satuan_G=0,HPP=@HPP,Harga_G=@Harga,Harga=@Harga,Stock_A=0,Disc=0,Status=1, Stock_Minimum=0, Consignor='MoPul',Stocked=0,BKP=0,Gambar='-',Harga_GS=@Harga,Point_Enabled=1 WHERE Kode=@Kode End Else INSERT INTO Barang(Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Harga_GS,Point_Enabled)VALUES (@Kode,@Nominal,1000,'Unit',0,@HPP,@Harga,@Harga,0,0,1,0,'MoPul',0,0,'-',@Harga,1)"
            .ExecuteNonQuery()

            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", "pulsa20000")
            .Parameters.AddWithValue("@Operator", "All Operator")
            .Parameters.AddWithValue("@Nominal", "Pulsa 20.000")
            .Parameters.AddWithValue("@HPP", 0)
            .Parameters.AddWithValue("@Harga", CDec(20000) + My.Settings.PulsaUpselling)
            .Parameters.AddWithValue("@Tipe", "Pulsa")
            .Parameters.AddWithValue("@MasaAktif", 30)
            .CommandText = "INSERT INTO MoPulPriceList VALUES(@Kode,@Operator,@Nominal,@HPP,@Harga,@Tipe,@MasaAktif)"
            .ExecuteNonQuery()

            .CommandText = "IF EXISTS (SELECT Kode FROM Barang WHERE Kode=@Kode) BEGIN UPDATE Barang SET Nama=@Nominal,Jenis=1000,Satuan='Unit',Satuan_G=0,HPP=@HPP,Harga_G=@Harga,Harga=@Harga,Stock_A=0,Disc=0,Status=1, Stock_Minimum=0, Consignor='MoPul',Stocked=0,BKP=0,Gambar='-',Harga_GS=@Harga,Point_Enabled=1 WHERE Kode=@Kode End Else INSERT INTO Barang(Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Harga_GS,Point_Enabled)VALUES (@Kode,@Nominal,1000,'Unit',0,@HPP,@Harga,@Harga,0,0,1,0,'MoPul',0,0,'-',@Harga,1)"
            .ExecuteNonQuery()

            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", "pulsa25000")
            .Parameters.AddWithValue("@Operator", "All Operator")
            .Parameters.AddWithValue("@Nominal", "Pulsa 25.000")
            .Parameters.AddWithValue("@HPP", 0)
            .Parameters.AddWithValue("@Harga", CDec(25000) + My.Settings.PulsaUpselling)
            .Parameters.AddWithValue("@Tipe", "Pulsa")
            .Parameters.AddWithValue("@MasaAktif", 30)
            .CommandText = "INSERT INTO MoPulPriceList VALUES(@Kode,@Operator,@Nominal,@HPP,@Harga,@Tipe,@MasaAktif)"
            .ExecuteNonQuery()

            .CommandText = "IF EXISTS (SELECT Kode FROM Barang WHERE Kode=@Kode) BEGIN UPDATE Barang SET Nama=@Nominal,Jenis=1000,Satuan='Unit',Satuan_G=0,HPP=@HPP,Harga_G=@Harga,Harga=@Harga,Stock_A=0,Disc=0,Status=1, Stock_Minimum=0, Consignor='MoPul',Stocked=0,BKP=0,Gambar='-',Harga_GS=@Harga,Point_Enabled=1 WHERE Kode=@Kode End Else INSERT INTO Barang(Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Harga_GS,Point_Enabled)VALUES (@Kode,@Nominal,1000,'Unit',0,@HPP,@Harga,@Harga,0,0,1,0,'MoPul',0,0,'-',@Harga,1)"
            .ExecuteNonQuery()

            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", "pulsa50000")
            .Parameters.AddWithValue("@Operator", "All Operator")
            .Parameters.AddWithValue("@Nominal", "Pulsa 50.000")
            .Parameters.AddWithValue("@HPP", 0)
            .Parameters.AddWithValue("@Harga", CDec(50000) + My.Settings.PulsaUpselling)
            .Parameters.AddWithValue("@Tipe", "Pulsa")
            .Parameters.AddWithValue("@MasaAktif", 30)
            .CommandText = "INSERT INTO MoPulPriceList VALUES(@Kode,@Operator,@Nominal,@HPP,@Harga,@Tipe,@MasaAktif)"
            .ExecuteNonQuery()

            .CommandText = "IF EXISTS (SELECT Kode FROM Barang WHERE Kode=@Kode) BEGIN UPDATE Barang SET Nama=@Nominal,Jenis=1000,Satuan='Unit',Satuan_G=0,HPP=@HPP,Harga_G=@Harga,Harga=@Harga,Stock_A=0,Disc=0,Status=1, Stock_Minimum=0, Consignor='MoPul',Stocked=0,BKP=0,Gambar='-',Harga_GS=@Harga,Point_Enabled=1 WHERE Kode=@Kode End Else INSERT INTO Barang(Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Harga_GS,Point_Enabled)VALUES (@Kode,@Nominal,1000,'Unit',0,@HPP,@Harga,@Harga,0,0,1,0,'MoPul',0,0,'-',@Harga,1)"
            .ExecuteNonQuery()

            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", "pulsa100000")
            .Parameters.AddWithValue("@Operator", "All Operator")
            .Parameters.AddWithValue("@Nominal", "Pulsa 100.000")
            .Parameters.AddWithValue("@HPP", 0)
            .Parameters.AddWithValue("@Harga", CDec(100000) + My.Settings.PulsaUpselling)
            .Parameters.AddWithValue("@Tipe", "Pulsa")
            .Parameters.AddWithValue("@MasaAktif", 30)
            .CommandText = "INSERT INTO MoPulPriceList VALUES(@Kode,@Operator,@Nominal,@HPP,@Harga,@Tipe,@MasaAktif)"
            .ExecuteNonQuery()

            .CommandText = "IF EXISTS (SELECT Kode FROM Barang WHERE Kode=@Kode) BEGIN UPDATE Barang SET Nama=@Nominal,Jenis=1000,Satuan='Unit',Satuan_G=0,HPP=@HPP,Harga_G=@Harga,Harga=@Harga,Stock_A=0,Disc=0,Status=1, Stock_Minimum=0, Consignor='MoPul',Stocked=0,BKP=0,Gambar='-',Harga_GS=@Harga,Point_Enabled=1 WHERE Kode=@Kode End Else INSERT INTO Barang(Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Harga_GS,Point_Enabled)VALUES (@Kode,@Nominal,1000,'Unit',0,@HPP,@Harga,@Harga,0,0,1,0,'MoPul',0,0,'-',@Harga,1)"
            .ExecuteNonQuery()

        End With
    End Sub
    ''' <summary>
    ''' Builds the next reference as Terminal_ID, then today's yyMMdd, then a four-digit daily
    ''' sequence, and puts it in txtReff_ID instead of returning it. The sequence restarts at 1 for
    ''' each new prefix.
    ''' </summary>
    Public Sub GET_Reff()

        Dim IDLast As Integer
        Dim Last_ID As Integer
        Dim ZERO As String
        Dim Reff_ID As String
        Dim cmd1 As SqlClient.SqlCommand
        ' The query compares the first eight characters of Ref_ID with the prefix, so this lookup
        ' matches only when Terminal_ID plus the six date digits is exactly eight characters long.
        cmd1 = New SqlClient.SqlCommand("SELECT MAX([Ref_ID]) AS MaxID FROM MoPulPrepaid WHERE Left(Ref_ID,8) = @Prefix", CONN.Open)
        cmd1.Parameters.AddWithValue("@Prefix", My.Settings.Terminal_ID & "" & Format(Today, "yyMMdd"))
        Dim getKode As Object = cmd1.ExecuteScalar()

        ' MAX returns NULL when no reference exists yet for this terminal and day, so the first
        ' reference gets sequence 1, which is padded to "0001".
        If getKode Is DBNull.Value Then
            IDLast = 1
            Reff_ID = 1
        Else
            ' Removing the eight-character prefix leaves the sequence digits, which are converted
            ' implicitly to Integer. For example, a maximum ending in "0042" gives 42, so the next
            ' sequence is 43.
            Last_ID = getKode.Remove(0, 8)
            IDLast = Last_ID + 1
            Reff_ID = IDLast.ToString
        End If

        Dim lenght As Integer
        lenght = Reff_ID.Length

        ' Zero padding to four digits keeps references the same width, which lets the string MAX
        ' above order them numerically up to 9999. A sequence of five or more digits matches no
        ' branch, so ZERO stays unset and the number is appended without padding.
        If lenght = 1 Then
            ZERO = "000"
        ElseIf lenght = 2 Then
            ZERO = "00"
        ElseIf lenght = 3 Then
            ZERO = "0"
        ElseIf lenght = 4 Then
            ZERO = ""
        End If

        ' The prefix is rebuilt from DateTime.Today instead of being taken from the query result.
        ' With sequence 43 the reference ends in "0043".
        Reff_ID = My.Settings.Terminal_ID & "" & Format(DateTime.Today, "yyMMdd") & "" & ZERO & IDLast.ToString
        txtReff_ID.Text = Reff_ID

    End Sub
End Class
