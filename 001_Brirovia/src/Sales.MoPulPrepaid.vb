' Sends top-up, status-inquiry and price-list requests to the service at URL as XML posted over
' HTTP, unless SP_IsActive hands each call to its SP_ counterpart. Topup and CekStatusPrepaid both
' load the reply into the shared doc field and pass control to GET_Result. GET_Result reads status
' and then records the transaction, adds the item to the sale, prints PLN tokens, writes to the
' serial display and starts or stops TimerCekStatus. Because GET_Result and the callers' error
' handlers share doc, Result and the reply fields, one request must finish before the next begins.
' GetPriceList rebuilds MoPulPriceList and the matching Barang rows, with selling prices worked
' out from the configured upselling settings.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Net
Imports System.Xml
Imports System.Security.Cryptography

Partial Public Class Sales
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "MOPUL"

    '////////////////////////////MOPUL////////////////////////////////
    'SOURCE : Mopul,Standard

    Private Function Topup()
        ' When SP_IsActive returns true, SP_Topup handles the whole request and nothing below
        ' runs.
        If SP_IsActive() Then
            Return SP_Topup()
        End If

        Dim reff_id As String = txtReff_ID.Text

        Using md5Hash As MD5 = MD5.Create()
            ' The sign is the MD5 hash, made by GetMd5Hash, of username, pass and the reference ID
            ' joined with no separator. It is kept in the shared signature field.
            signature = GetMd5Hash(md5Hash, username & pass & reff_id)
        End Using

        ' The topup command carries the reference ID, the customer number from txtNumber and the
        ' product code from txtKodePulsa.
        Dim xmlString As String = "<?xml version=""1.0""?>" & vbNewLine _
                        & "<mp>" & vbNewLine _
                        & "<commands>topup</commands>" & vbNewLine _
                        & "<username>" & username & "</username>" & vbNewLine _
                      & "<ref_id>" & reff_id & "</ref_id>" & vbNewLine _
                       & "<hp>" & txtNumber.Text & "</hp>" & vbNewLine _
                        & "<pulsa_code>" & txtKodePulsa.Text & "</pulsa_code>" & vbNewLine _
                                        & "<sign>" & signature & "</sign>" & vbNewLine _
                        & "</mp>"

        Try
            Dim httpWebRequest As HttpWebRequest = WebRequest.Create(URL)
            Dim data As String = xmlString
            ' doc is reset before sending, so a failure while sending or reading leaves it
            ' Nothing, and the catch below then reports KONEKSI ERROR.
            doc = Nothing

            ' The ASCII encoding turns any non-ASCII character into '?'. Because it uses one byte
            ' per character, ContentLength equals the text length.
            Dim dataToPost As Byte() = System.Text.Encoding.ASCII.GetBytes(data)

            httpWebRequest.Method = "POST"
            httpWebRequest.ContentType = "application/xml"
            httpWebRequest.ContentLength = dataToPost.Length
            ' 30000 ms is 30 seconds, applied to GetRequestStream and GetResponse.
            httpWebRequest.Timeout = 30000


            Using requestStream As Stream = httpWebRequest.GetRequestStream()

                requestStream.Write(dataToPost, 0, dataToPost.Length)
            End Using

            Using httpResponse As HttpWebResponse = CType(httpWebRequest.GetResponse(), HttpWebResponse)

                doc = New XmlDocument()
                Dim reader As XmlTextReader = Nothing
                reader = New XmlTextReader(httpResponse.GetResponseStream())
                ' With no resolver, DTDs and external entities named in the reply are not fetched.
                reader.XmlResolver = Nothing
                doc.Load(reader)
            End Using
            ' GET_Result is reached only when the reply was received and parsed. It sets Result
            ' itself.
            GET_Result("Topup")
        Catch ex As Exception
            ' If GET_Result throws after parsing, Result becomes the reply's plain text. If doc is
            ' Nothing, InnerText throws and the inner catch gives KONEKSI ERROR.
            Try
                Result = doc.InnerText.ToString
            Catch ex2 As Exception
                Result = "KONEKSI ERROR"
            End Try
        End Try
        Return Result
    End Function
    ''' <summary>
    ''' Asks the service about the transaction whose reference ID is in txtReff_ID. Method is passed
    ''' to GET_Result as Source, where "Auto" and "Manual" choose how a PLN success is printed.
    ''' </summary>
    Private Function CekStatusPrepaid(Method As String)
        If SP_IsActive() Then
            Return SP_CekStatus(Method)
        End If

        Dim reff_id As String = txtReff_ID.Text
        Using md5Hash As MD5 = MD5.Create()
            signature = GetMd5Hash(md5Hash, username & pass & reff_id)
        End Using

        ' The inquiry carries neither number nor product code, so the reference ID alone, covered
        ' by the same signature scheme as Topup, identifies the transaction.
        Dim xmlString As String = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & "?>" & vbNewLine _
                        & "<mp>" & vbNewLine _
                        & "<commands>inquiry</commands>" & vbNewLine _
                        & "<username>" & username & "</username>" & vbNewLine _
                       & "<ref_id>" & reff_id & "</ref_id>" & vbNewLine _
                       & "<sign>" & signature & "</sign>" & vbNewLine _
                       & "</mp>"
        Try
            doc = Nothing
            Dim httpWebRequest As HttpWebRequest = WebRequest.Create(URL)
            Dim data As String = xmlString

            Dim dataToPost As Byte() = System.Text.Encoding.ASCII.GetBytes(data)

            httpWebRequest.Method = "POST"
            httpWebRequest.ContentType = "application/xml"
            httpWebRequest.ContentLength = dataToPost.Length
            httpWebRequest.Timeout = 30000


            Using requestStream As Stream = httpWebRequest.GetRequestStream()

                requestStream.Write(dataToPost, 0, dataToPost.Length)
            End Using

            Using httpResponse As HttpWebResponse = CType(httpWebRequest.GetResponse(), HttpWebResponse)

                doc = New XmlDocument()
                Dim reader As XmlTextReader = Nothing
                If httpResponse IsNot Nothing AndAlso httpResponse.GetResponseStream() IsNot Nothing Then
                    reader = New XmlTextReader(httpResponse.GetResponseStream())
                    reader.XmlResolver = Nothing
                    doc.Load(reader)
                End If
            End Using

            ' Method, not "Topup", is passed on, so a successful inquiry updates the saved
            ' transaction and does not add the item again.
            GET_Result(Method)
        Catch ex As Exception
            ' With no reply document the result is the connection error.
            Result = If(doc IsNot Nothing, doc.InnerText.ToString, "KONEKSI ERROR")
        End Try
        Return Result
    End Function
    ''' <summary>
    ''' Each stored value is the text of the first element with that tag anywhere in the reply,
    ''' followed by vbNewLine. status is cleared first so a reply without it never reuses the
    ''' previous one.
    ''' </summary>
    Private Sub GET_Result(Source As String)
        status = ""
        If doc IsNot Nothing AndAlso doc.DocumentElement IsNot Nothing Then
            Dim statusList As XmlNodeList = doc.DocumentElement.GetElementsByTagName("status")
            If statusList IsNot Nothing AndAlso statusList.Count > 0 AndAlso statusList.Item(0) IsNot Nothing Then
                status = statusList.Item(0).InnerText.ToString + vbNewLine
            End If
        End If

        ' status is a string compared with numbers, so VB converts it to a number. 1 is success, 0
        ' is pending and anything else falls to the last branch. An empty or non-numeric status
        ' makes the conversion throw, and the callers' catch then fills Result.
        If status = 1 Then
            message = ""
            sn = ""
            balance = ""
            tr_id = ""

            If doc IsNot Nothing AndAlso doc.DocumentElement IsNot Nothing Then
                Dim messageList As XmlNodeList = doc.DocumentElement.GetElementsByTagName("message")
                If messageList IsNot Nothing AndAlso messageList.Count > 0 AndAlso messageList.Item(0) IsNot Nothing Then
                    message = messageList.Item(0).InnerText.ToString + vbNewLine
                End If

                Dim snList As XmlNodeList = doc.DocumentElement.GetElementsByTagName("sn")
                If snList IsNot Nothing AndAlso snList.Count > 0 AndAlso snList.Item(0) IsNot Nothing Then
                    sn = snList.Item(0).InnerText.ToString + vbNewLine
                End If

                Dim balanceList As XmlNodeList = doc.DocumentElement.GetElementsByTagName("balance")
                If balanceList IsNot Nothing AndAlso balanceList.Count > 0 AndAlso balanceList.Item(0) IsNot Nothing Then
                    balance = balanceList.Item(0).InnerText.ToString + vbNewLine
                End If

                Dim trIdList As XmlNodeList = doc.DocumentElement.GetElementsByTagName("tr_id")
                If trIdList IsNot Nothing AndAlso trIdList.Count > 0 AndAlso trIdList.Item(0) IsNot Nothing Then
                    tr_id = trIdList.Item(0).InnerText.ToString + vbNewLine
                End If
            End If


            ' For PLN prepaid, sn holds the token details separated by "/".
            If Tipe = "PLN Prepaid" Then
                CekCount = 0

                ' Example: sn "T/N/R1/900/15" gives TOKEN "T", NAMA "N", TARIF "R1/900" and KWH
                ' "15" followed by the newline added above. With only three parts, TARIF and KWH
                ' are empty.
                Dim res() As String = sn.Split("/")
                With DP_Listrik
                    .IDPEL = Me.txtNumber.Text
                    If res.Length > 0 Then .TOKEN = res(0) Else .TOKEN = ""
                    If res.Length > 1 Then .NAMA = res(1) Else .NAMA = ""
                    ' TARIF needs both the third and fourth parts and is rebuilt with the "/" that
                    ' Split removed.
                    If res.Length > 3 Then .TARIF = res(2) & "/" & res(3) Else .TARIF = ""
                    If res.Length > 4 Then .KWH = res(4) Else .KWH = ""
                    If Source = "Topup" Then
                        Try
                            With Me.SP
                                .PortName = My.Settings.Port_Name
                                If Not .IsOpen Then .Open()
                                ' Chr(12) is sent before the text on the serial display. The port
                                ' is closed after each write, and a serial failure only closes the
                                ' port, so the sale carries on.
                                .Write(Chr(12))
                                .WriteLine("BERHASIL..!!")
                                If .IsOpen Then .Close()
                            End With
                        Catch ex As Exception
                            If Me.SP.IsOpen Then Me.SP.Close()
                        End Try
                        ' A successful PLN top-up adds the item to the sale, prints the token and
                        ' saves a new transaction, in that order.
                        ADD_Pulsa()
                        .Print_To_Printer()
                        SAVE_Trx("SAVE")
                    ElseIf Source = "Auto" Then
                        ' "Auto" calls come while the timer polls a pending top-up. Success ends
                        ' the polling before the token is printed and the saved record updated.
                        TimerCekStatus.Stop()
                        .Print_To_Printer()
                        SAVE_Trx("UPDATE")
                    ElseIf Source = "Manual" Then
                        ' A manual check asks before printing but updates the saved record
                        ' whatever the answer.
                        Msg = MsgBox("Cetak?", vbQuestion + vbYesNo)
                        If Msg = MsgBoxResult.Yes Then .Print_To_Printer()
                        SAVE_Trx("UPDATE")
                    End If

                End With
            ElseIf Source = "Topup" Then
                ' A non-PLN top-up adds the item and saves a new transaction. A successful inquiry
                ' for any other type only updates the saved record.
                ADD_Pulsa()
                SAVE_Trx("SAVE")
            Else
                SAVE_Trx("UPDATE")
            End If
            ' tr_id already ends in a newline, so SALDO starts its own line.
            Result = message & "SN : " & sn & vbNewLine & "TR_ID : " & tr_id & "SALDO : " & balance
            ' The fields are cleared and GET_Reff is called only once the outcome is final.
            Clear_MopulText()
            GET_Reff()
        ElseIf status = 0 Then
            ' Pending replies read message and tr_id from the first matching elements directly. sn
            ' and balance are blanked because a pending transaction has neither yet.
            message = doc.DocumentElement.GetElementsByTagName("message")(0).InnerText.ToString + vbNewLine
            sn = ""
            balance = ""
            tr_id = doc.DocumentElement.GetElementsByTagName("tr_id")(0).InnerText.ToString + vbNewLine
            If Source = "Topup" Then
                ' A pending top-up is still saved as new and its item added to the sale. Later
                ' inquiries update that record.
                SAVE_Trx("SAVE")
                ADD_Pulsa()
                Result = message & "SN : " & sn & vbNewLine & "TR_ID : " & tr_id & "SALDO : " & balance
                If Tipe = "PLN Prepaid" Then
                    ' For PLN the timer starts, and Clear_MopulText and GET_Reff are skipped, so
                    ' the Auto inquiries that follow read the same txtReff_ID.
                    TimerCekStatus.Start()
                Else
                    Clear_MopulText()
                    GET_Reff()
                End If

            Else
                If (Tipe = "PLN Prepaid") And (Source = "Auto") Then
                    ' The countdown shows the checks left out of 10. For example, CekCount 3 shows
                    ' "(7)". This branch only reads CekCount and never raises it.
                    Result = "CEK TRANSAKSI OTOMATIS" & vbNewLine & "MOHON TUNGGU...(" & CStr(10 - CekCount) & ")"
                    ' At 10 checks the polling gives up, saves the pending state and frees the
                    ' form for the next sale.
                    If CekCount = 10 Then
                        TimerCekStatus.Stop()
                        SAVE_Trx("UPDATE")
                        Clear_MopulText()
                        GET_Reff()
                    End If
                Else
                    Result = message & "SN : " & sn & vbNewLine & "TR_ID : " & tr_id & "SALDO : " & balance
                    Clear_MopulText()
                    GET_Reff()
                End If
            End If
            ' Every pending reply, whatever its source, shows MOHON TUNGGU... on the serial
            ' display.
            Try
                With Me.SP
                    .PortName = My.Settings.Port_Name
                    If Not .IsOpen Then .Open()
                    .Write(Chr(12))
                    .WriteLine("MOHON TUNGGU...")
                    If .IsOpen Then .Close()
                End With
            Catch ex As Exception
                If Me.SP.IsOpen Then Me.SP.Close()
            End Try
        Else
            ' Any other status ends polling and resets the counter, so a later pending PLN top-up
            ' starts again from 10.
            TimerCekStatus.Stop()
            CekCount = 0
            message = doc.DocumentElement.GetElementsByTagName("message")(0).InnerText.ToString + vbNewLine
            balance = ""
            tr_id = ""
            sn = ""
            Result = message & "SN : " & sn & vbNewLine & "TR_ID : " & tr_id & "SALDO : " & balance
            ' A failed top-up is still saved as a new transaction, but without adding the item. A
            ' failed inquiry updates the existing record.
            If Source = "Topup" Then SAVE_Trx("SAVE") Else SAVE_Trx("UPDATE")
            Clear_MopulText()
            GET_Reff()
        End If
        ' Focus returns to the item code box after every outcome.
        txtKodeBarang.Select()
    End Sub

    ' Adds the top-up's item. Sumber is "Mopul" only for this CEK_BARANG call and goes back to
    ' "Standard" right after it.
    Private Sub ADD_Pulsa()
        ' CEK_BARANG looks up whatever code is in txtKodeBarang, so the product code is copied
        ' there first. Qty_Multi 1 adds a single unit.
        txtKodeBarang.Text = txtKodePulsa.Text
        Sumber = "Mopul"
        Qty_Multi = 1
        CEK_BARANG(False)
        Sumber = "Standard"
    End Sub

    ''' <summary>
    ''' When SP_IsActive returns true, SP_GetPriceList handles the whole request.
    ''' </summary>
    Public Function GetPriceList()
        If SP_IsActive() Then
            Return SP_GetPriceList()
        End If

        Try
            Using md5Hash As MD5 = MD5.Create()
                ' The price-list sign uses the literal "pl" where the other requests use the
                ' reference ID.
                signature = GetMd5Hash(md5Hash, username & pass & "pl")
            End Using

            Dim xmlString As String = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & "?>" & vbNewLine _
                        & "<mp>" & vbNewLine _
                        & "<commands>pricelist</commands>" & vbNewLine _
                        & "<username>" & username & "</username>" & vbNewLine _
                       & "<sign>" & signature & "</sign>" & vbNewLine _
                       & "<status>active</status>" & vbNewLine _
                       & "</mp>"

            Dim httpWebRequest As HttpWebRequest = WebRequest.Create(URL)
            Dim data As String = xmlString

            Dim dataToPost As Byte() = System.Text.Encoding.ASCII.GetBytes(data)

            httpWebRequest.Method = "POST"
            httpWebRequest.ContentType = "application/xml"
            httpWebRequest.ContentLength = dataToPost.Length
            httpWebRequest.Timeout = 30000

            Using requestStream As Stream = httpWebRequest.GetRequestStream()
                requestStream.Write(dataToPost, 0, dataToPost.Length)
            End Using

            Dim da As XmlDocument = New XmlDocument
            Using httpResponse As HttpWebResponse = CType(httpWebRequest.GetResponse(), HttpWebResponse)
                Dim reader As XmlTextReader = Nothing
                reader = New XmlTextReader(httpResponse.GetResponseStream())
                reader.XmlResolver = Nothing
                da.Load(reader)
            End Using

            ' ReadXml builds tables from the reply's element structure, and Tables(0), the first
            ' of them, is taken as the list of price entries.
            Dim xmlReader As New XmlNodeReader(da)
            Dim ds As New DataSet()
            ds.ReadXml(xmlReader)

            Dim dt As New DataTable
            dt = ds.Tables(0)
            Dim rows() As DataRow 'data temporary
            ' Entries of these pulsa_type values are deleted from the table before the loop below
            ' writes the others.
            rows = dt.Select("pulsa_type='malaysia'")
            For Each Row As DataRow In rows
                Row.Delete()
            Next
            rows = dt.Select("pulsa_type='bangladesh'")
            For Each Row As DataRow In rows
                Row.Delete()
            Next
            rows = dt.Select("pulsa_type='srilanka'")
            For Each Row As DataRow In rows
                Row.Delete()
            Next
            rows = dt.Select("pulsa_type='nepal'")
            For Each Row As DataRow In rows
                Row.Delete()
            Next
            rows = dt.Select("pulsa_type='taiwan'")
            For Each Row As DataRow In rows
                Row.Delete()
            Next
            rows = dt.Select("pulsa_type='china'")
            For Each Row As DataRow In rows
                Row.Delete()
            Next
            rows = dt.Select("pulsa_type='philipines'")
            For Each Row As DataRow In rows
                Row.Delete()
            Next
            rows = dt.Select("pulsa_type='singapore'")
            For Each Row As DataRow In rows
                Row.Delete()
            Next
            rows = dt.Select("pulsa_type='thailand'")
            For Each Row As DataRow In rows
                Row.Delete()
            Next
            rows = dt.Select("pulsa_type='vietnam'")
            For Each Row As DataRow In rows
                Row.Delete()
            Next
            rows = dt.Select("pulsa_type='voucher'")
            For Each Row As DataRow In rows
                Row.Delete()
            Next
            rows = dt.Select("pulsa_type='game'")
            For Each Row As DataRow In rows
                Row.Delete()
            Next

            Dim com As New SqlCommand
            With com
                ' The whole MoPulPriceList table is emptied first, so the rows inserted below
                ' replace it.
                .CommandText = "DELETE FROM MoPulPriceList"
                ExecuteNonQuerySafe(com, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            End With

            For Each dr As DataRow In dt.Rows
                With com
                    ' One SqlCommand serves both statements for a row. Its parameters are cleared
                    ' only at the start of each row, so the Barang statement reuses the values
                    ' added for the insert.
                    .Parameters.Clear()
                    ' A missing column or a DBNull value becomes an empty string here, and HPP
                    ' stays 0 when the price is missing or does not parse.
                    Dim Op As String = If(dr.Table.Columns.Contains("pulsa_op") AndAlso Not dr.IsNull("pulsa_op"), dr("pulsa_op").ToString(), "")
                    Dim Nom As String = If(dr.Table.Columns.Contains("pulsa_nominal") AndAlso Not dr.IsNull("pulsa_nominal"), dr("pulsa_nominal").ToString(), "")
                    ' This local Tipe holds the row's type and hides the form's Tipe inside the
                    ' loop.
                    Dim Tipe As String = If(dr.Table.Columns.Contains("pulsa_type") AndAlso Not dr.IsNull("pulsa_type"), dr("pulsa_type").ToString(), "")
                    Dim HPP As Double = 0
                    If dr.Table.Columns.Contains("pulsa_price") AndAlso Not dr.IsNull("pulsa_price") Then
                        Double.TryParse(dr("pulsa_price").ToString(), HPP)
                    End If
                    ' Nominal is cut to its first 70 characters.
                    If Nom.Length > 70 Then Nom = Nom.Substring(0, 70)
                    Dim Hrg, HrgNum As Double
                    ' PLN is chosen by operator, and the other branches by type. For example, HPP
                    ' 20500 with PLNUpselling 2500 gives 23000.
                    If Op.ToUpper = "PLN" Then
                        Hrg = HPP + Convert.ToDouble(My.Settings.PLNUpselling)
                        If Double.TryParse(Nom, HrgNum) Then
                            ' "###,##0" adds group separators in the current culture, so 20000
                            ' becomes 20,000 where the separator is a comma.
                            Nom = Format(HrgNum, "###,##0")
                        Else
                            ' If the nominal is not a number, the PLN price falls back to the
                            ' percentage rule described at the general branch below.
                            Hrg = Math.Ceiling((HPP + HPP * Convert.ToDouble(My.Settings.OtherUpselling) / 100) / 1000) * 1000
                        End If
                    ElseIf Tipe.ToUpper = "PULSA" Then
                        If Double.TryParse(Nom, HrgNum) Then
                            ' Pulsa is priced from its face value, not from HPP. For example,
                            ' nominal 10000 with PulsaUpselling 2000 gives 12000.
                            Hrg = HrgNum + Convert.ToDouble(My.Settings.PulsaUpselling)
                            Try
                                Nom = Format(HrgNum, "###,##0")
                            Catch ex As Exception
                            End Try
                        Else
                            Hrg = Math.Ceiling((HPP + HPP * Convert.ToDouble(My.Settings.OtherUpselling) / 100) / 1000) * 1000
                        End If
                    ElseIf Tipe.ToUpper = "ETOLL" Then
                        Dim etollStep As Decimal
                        Try
                            ' E-toll cost is rounded up to a multiple of 500 before the markup is
                            ' added. For example, HPP 10250 becomes 10500 plus EMoneyUpselling.
                            etollStep = Math.Ceiling(HPP / 500) * 500
                            Hrg = etollStep + My.Settings.EMoneyUpselling
                        Catch
                            Hrg = Math.Ceiling((HPP + HPP * Convert.ToDouble(My.Settings.OtherUpselling) / 100) / 1000) * 1000
                        End Try
                    Else
                        ' General rule: add OtherUpselling percent to HPP, then round up to a
                        ' multiple of 1000. For example, HPP 48500 at 5 percent is 50925, which
                        ' becomes 51000.
                        Hrg = Math.Ceiling((HPP + HPP * Convert.ToDouble(My.Settings.OtherUpselling) / 100) / 1000) * 1000
                    End If


                    .Parameters.AddWithValue("@Kode", If(dr.Table.Columns.Contains("pulsa_code") AndAlso Not dr.IsNull("pulsa_code"), dr("pulsa_code").ToString(), ""))
                    .Parameters.AddWithValue("@Operator", Op)
                    .Parameters.AddWithValue("@Nominal", Nom)
                    .Parameters.AddWithValue("@HPP", HPP)
                    .Parameters.AddWithValue("@Harga", Hrg)
                    .Parameters.AddWithValue("@Tipe", Tipe)
                    .Parameters.AddWithValue("@MasaAktif", If(dr.Table.Columns.Contains("masaaktif") AndAlso Not dr.IsNull("masaaktif"), dr("masaaktif").ToString(), ""))
                    ' Pulsa, data and PLN item names join operator and nominal, such as "PLN
                    ' 20,000". Other types use the nominal alone.
                    If Tipe.ToUpper = "PULSA" Or Tipe.ToUpper = "DATA" Or Tipe.ToUpper = "PLN" Then
                        .Parameters.AddWithValue("@NamaBrg", Op & " " & Nom)
                    Else
                        .Parameters.AddWithValue("@NamaBrg", Nom)
                    End If
                    .CommandText = "INSERT INTO MoPulPriceList(Kode,Operator,Nominal,HPP,Harga,Tipe,MasaAktif) VALUES(@Kode,@Operator,@Nominal,@HPP,@Harga,@Tipe,@MasaAktif)"
                    ExecuteNonQuerySafe(com, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
                    ' Upsert by Kode: an existing Barang row gets the new name and prices, and a
                    ' missing one is inserted. Both paths use the same fixed values, including
                    ' Jenis 1000, no stock and Consignor 'MoPul'.
                    .CommandText = "IF EXISTS (SELECT Kode FROM Barang WHERE Kode=@Kode)" &
                                        " BEGIN" &
                                        " UPDATE Barang SET Nama=@NamaBrg,Jenis=1000,Satuan='Unit',Satuan_G=0,HPP=@HPP,Harga_G=@Harga,Harga=@Harga,Stock_A=0,Disc=0,Status=1, Stock_Minimum=0, Consignor='MoPul',Stocked=0,BKP=0,Gambar='-',Harga_GS=@Harga,Point_Enabled=0 WHERE Kode=@Kode" &
                                        " End Else" &
                                        " INSERT INTO Barang(Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Harga_GS,Point_Enabled)" &
                                        "VALUES (@Kode,@NamaBrg,1000,'Unit',0,@HPP,@Harga,@Harga,0,0,1,0,'MoPul',0,0,'-',@Harga,0)"
                    ExecuteNonQuerySafe(com, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
                End With
            Next

            ' Add_Custom_Pricelist runs only after every row has been written.
            Add_Custom_Pricelist()
        Catch ex As Exception
            ' An error at any step goes to HandleError and the function returns "ERROR", with the
            ' rows written before the failure left in place.
            HandleError(ex, "N/A (Handled by Global)", "", True)
            Return "ERROR"
        End Try


    End Function
#End Region
End Class
