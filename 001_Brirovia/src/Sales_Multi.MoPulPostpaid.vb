Imports agsXMPP
Imports agsXMPP.Xml.Dom
Imports System.Xml
Imports System.Net
Imports System.IO
Imports System.IO.File
Imports System.IO.StreamWriter
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Threading
Imports Newtonsoft
Imports Newtonsoft.Json
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Sales_Multi
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Inquiry Prepaid"

    'INQUIRY SERVER

    Private Sub SAVE_Trx(ByVal SaveTipe As String)
        Dim sqlCmd As New SqlCommand()
        With sqlCmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@Ref_ID", txtReff_ID.Text)
            .Parameters.AddWithValue("@Tujuan", txtNumber.Text)
            .Parameters.AddWithValue("@Code", txtKodePulsa.Text)
            .Parameters.AddWithValue("@Status", status)
            .Parameters.AddWithValue("@Message", message)
            .Parameters.AddWithValue("@SN", sn)
            .Parameters.AddWithValue("@Balance", balance)
            .Parameters.AddWithValue("@tr_id", tr_id)
            .Parameters.AddWithValue("@Tgl_Trx", DateTime.Today.Date)
            .Parameters.AddWithValue("@Pay_Tipe", cboTipe.Text)

            If (SaveTipe = "SAVE") Then
                .CommandText = "INSERT INTO MoPulPrepaid (Ref_ID,Tujuan,Code,Status,Message,SN,Balance,tr_id,Tgl_Trx,Pay_Tipe) " & _
                               "Values (@Ref_ID,@Tujuan,@Code,@Status,@Message,@SN,@Balance,@tr_id,@Tgl_Trx,@Pay_Tipe)"
                .ExecuteNonQuery()
                Uploader_INS("MoPulPrepaid", "Ref_ID", txtReff_ID.Text, "Insert", "", "")
            Else
                .CommandText = "UPDATE MoPulPrepaid SET Tujuan=@Tujuan,Code=@Code,Status=@Status,Message=@Message,SN=@SN," & _
                               "Balance=@Balance,tr_id=@tr_id WHERE Ref_ID=@Ref_ID"
                Uploader_INS("MoPulPrepaid", "Ref_ID", txtReff_ID.Text, "Insert", "", "")
                .ExecuteNonQuery()
            End If
        End With
    End Sub

    Private Sub btnNewReff_ID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewReff_ID.Click
        message = "FIX Auto"
        balance = ""
        tr_id = ""
        sn = ""

        SAVE_Trx("SAVE")

        GET_Reff()

    End Sub

    Private Sub Save_Postpaid(ByVal dt As DataTable)

        'Save to DB
        Dim sqlCmd As New SqlCommand()
        With sqlCmd
            .Connection = CONN.Open
            For Each row As DataRow In dt.Rows
                Dim lembar_tagihan As Integer
                Try
                    lembar_tagihan = Convert.ToInt16(row("lembar_tagihan"))
                Catch ex As Exception
                    lembar_tagihan = 1
                End Try

                .Parameters.Clear()
                .Parameters.AddWithValue("@ref_id", row("ref_id"))
                .Parameters.AddWithValue("@tr_id", row("tr_id"))
                .Parameters.AddWithValue("@code", row("code"))
                .Parameters.AddWithValue("@hp", row("hp"))
                .Parameters.AddWithValue("@tr_name", row("tr_name"))
                .Parameters.AddWithValue("@period", row("period"))
                .Parameters.AddWithValue("@nominal", row("nominal"))
                .Parameters.AddWithValue("@admin", row("admin") + (My.Settings.PostpaidUpselling * lembar_tagihan))
                Try
                    .Parameters.AddWithValue("@denda", row("denda"))
                Catch ex As Exception
                    .Parameters.AddWithValue("@denda", 0)
                End Try
                .Parameters.AddWithValue("@response_code", row("response_code"))
                .Parameters.AddWithValue("@message", row("message"))
                .Parameters.AddWithValue("@price", row("price") + (My.Settings.PostpaidUpselling * lembar_tagihan))
                .Parameters.AddWithValue("@selling_price", row("selling_price") + (My.Settings.PostpaidUpselling * lembar_tagihan))
                .Parameters.AddWithValue("@lembar_tagihan", lembar_tagihan)
                Try
                    Dim dateTmp As String = row("datetime")
                    .Parameters.AddWithValue("@tgl_bayar", DateTime.Today.Date.ToString("yyyy-MM-dd"))
                Catch ex As Exception
                    .Parameters.AddWithValue("@tgl_bayar", "")
                End Try
                Try
                    .Parameters.AddWithValue("@noref", row("noref"))
                Catch ex As Exception
                    .Parameters.AddWithValue("@noref", "")
                End Try
                .Parameters.AddWithValue("@tgl_inquiry", DateTime.Today.Date)

                .CommandText = "IF EXISTS (SELECT * FROM MoPulPostpaid WHERE ref_id=@ref_id) " & _
                                "BEGIN " & _
                                    "UPDATE MoPulPostpaid SET " & _
                                        "tr_id=@tr_id,code=@code,hp=@hp,tr_name=@tr_name,period=@period,nominal=@nominal,admin=@admin,denda=@denda," & _
                                        "response_code=@response_code,message=@message,price=@price,selling_price=@selling_price,lembar_tagihan=@lembar_tagihan," & _
                                        "tgl_bayar=@tgl_bayar,noref=@noref " & _
                                    "WHERE ref_id=@ref_id " & _
                                "End " & _
                               "Else " & _
                               "INSERT INTO MoPulPostpaid " & _
                               "VALUES(@tr_id,@code,@hp,@tr_name,@period,@nominal,@admin,@denda,@ref_id,@response_code," & _
                               "@message,@price,@selling_price,@lembar_tagihan,@tgl_bayar,@noref,@tgl_inquiry)"
                .ExecuteNonQuery()
                Uploader_INS("MoPulPostpaid", "ref_id", row("ref_id"), "Insert", "", "")
            Next
        End With

    End Sub

    Private Sub Save_Pending_Postpaid(ByVal ref_id As String, ByVal message As String)
        Dim sqlCmd As New SqlCommand()
        With sqlCmd
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@ref_id", ref_id)
            .Parameters.AddWithValue("@message", message)

            .CommandText = "UPDATE MoPulPostpaid SET message=@message WHERE ref_id=@ref_id "
            .ExecuteNonQuery()
            Uploader_INS("MoPulPostpaid", "ref_id", ref_id, "Insert", "", "")
        End With
    End Sub

    Private Sub Save_Empty_Postpaid()
        Dim sqlCmd As New SqlCommand()
        With sqlCmd
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@ref_id", txtReff_ID_Postpaid.Text)
            .Parameters.AddWithValue("@tr_id", "")
            .Parameters.AddWithValue("@code", "")
            .Parameters.AddWithValue("@hp", txtNumber.Text)
            .Parameters.AddWithValue("@tr_name", "")
            .Parameters.AddWithValue("@period", "")
            .Parameters.AddWithValue("@nominal", 0)
            .Parameters.AddWithValue("@admin", 0)
            .Parameters.AddWithValue("@denda", 0)
            .Parameters.AddWithValue("@response_code", "11")
            .Parameters.AddWithValue("@message", "DUPLICATE REFF_ID")
            .Parameters.AddWithValue("@price", 0)
            .Parameters.AddWithValue("@selling_price", 0)
            .Parameters.AddWithValue("@lembar_tagihan", 0)
            .Parameters.AddWithValue("@tgl_bayar", "")
            .Parameters.AddWithValue("@noref", "")
            .Parameters.AddWithValue("@tgl_inquiry", DateTime.Today.Date)

            .CommandText = "IF EXISTS (SELECT * FROM MoPulPostpaid WHERE ref_id=@ref_id) " & _
                    "BEGIN " & _
                        "UPDATE MoPulPostpaid SET " & _
                            "tr_id=@tr_id,code=@code,hp=@hp,tr_name=@tr_name,period=@period,nominal=@nominal,admin=@admin,denda=@denda," & _
                            "response_code=@response_code,message=@message,price=@price,selling_price=@selling_price,lembar_tagihan=@lembar_tagihan," & _
                            "tgl_bayar=@tgl_bayar,noref=@noref " & _
                        "WHERE ref_id=@ref_id " & _
                    "End " & _
                   "Else " & _
                   "INSERT INTO MoPulPostpaid " & _
                   "VALUES(@tr_id,@code,@hp,@tr_name,@period,@nominal,@admin,@denda,@ref_id,@response_code," & _
                   "@message,@price,@selling_price,@lembar_tagihan,@tgl_bayar,@noref,@tgl_inquiry)"
            .ExecuteNonQuery()
        End With

    End Sub

    '=========================================================

    Public Sub GET_Reff_Inquiry()
        Dim urut As Integer

        Dim str_RefID As String = "SELECT MAX([Ref_ID]) AS MaxID FROM MoPulPostpaid " & _
                                  "WHERE Left (Ref_ID,8) = @Prefix"
        Dim sql As New SqlCommand(str_RefID, CONN.Open)
        sql.Parameters.AddWithValue("@Prefix", My.Settings.Terminal_ID & "" & Format(Today, "yyMMdd"))

        Dim tmp As Object
        Dim SubStrID As String = ""
        Dim StrID As String = ""

        tmp = sql.ExecuteScalar()
        If tmp Is DBNull.Value Then
            urut = 1
            StrID = 1
        Else
            urut = tmp.Remove(0, 8)
            urut = urut + 1
            StrID = urut.ToString()
        End If

        Select Case StrID.Length
            Case 1
                SubStrID = "000"
            Case 2
                SubStrID = "00"
            Case 3
                SubStrID = "0"
            Case 4
                SubStrID = ""
        End Select

        StrID = "" & My.Settings.Terminal_ID & "" & Format(Date.Today, "yyMMdd") & "" & SubStrID & "" & urut.ToString()
        txtReff_ID_Postpaid.Text = StrID

    End Sub

    Private Function Inquiry_Postpaid(ByVal CODE As String)
        'Get New txtREF_ID
        Dim ref_id As String = txtReff_ID_Postpaid.Text

        '******************************INQUIRY POSTPAID*******************
        Dim xml As String
        Dim md5Hasher As MD5 = MD5.Create()
        Try
            signature = GetMd5Hash(md5Hasher, username & pass & ref_id)
        Finally
            If Not md5Hasher Is Nothing Then
                CType(md5Hasher, IDisposable).Dispose()
            End If
        End Try

        If CODE = "BPJS" Then
            xml = _
            "<?xml version=""1.0""?>" & _
            vbNewLine & "<mp>" & _
            vbNewLine & "<commands>inq-pasca</commands>" & _
            vbNewLine & "<username>" & username & "</username>" & _
            vbNewLine & "<code>" & CODE & "</code>" & _
            vbNewLine & "<hp>" & txtNumber.Text & "</hp>" & _
            vbNewLine & "<ref_id>" & ref_id & "</ref_id>" & _
            vbNewLine & "<sign>" & signature & "</sign>" & _
            vbNewLine & "<month>1</month>" & _
            vbNewLine & "</mp>"
        Else
            xml = _
            "<?xml version=""1.0""?>" & _
            vbNewLine & "<mp>" & _
            vbNewLine & "<commands>inq-pasca</commands>" & _
            vbNewLine & "<username>" & username & "</username>" & _
            vbNewLine & "<code>" & CODE & "</code>" & _
            vbNewLine & "<hp>" & txtNumber.Text & "</hp>" & _
            vbNewLine & "<ref_id>" & ref_id & "</ref_id>" & _
            vbNewLine & "<sign>" & signature & "</sign>" & _
            vbNewLine & "</mp>"
        End If


        Try
            Dim request As HttpWebRequest

            request = CType(WebRequest.Create(URL_Bill), HttpWebRequest)
            Dim requestString As String
            requestString = xml

            ' Use the encoding object to convert the text parameter
            ' into a byte array.
            Dim requestBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes(requestString)

            ' Set the request method to POST so you can write data
            ' to the request stream, and then get response data
            ' from the response stream.
            request.Method = "POST"
            request.ContentType = "application/xml"
            request.ContentLength = requestBuffer.Length
            request.Timeout = 30000

            ' Get a reference to the request stream so you can
            ' write the posted data to it.
            Using requestStream As Stream = request.GetRequestStream()
                ' Write the request parameters.
                requestStream.Write(requestBuffer, 0, requestBuffer.Length)
            End Using

            Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)

            doc = New XmlDocument

            Dim reader As XmlTextReader = Nothing

            reader = New XmlTextReader(response.GetResponseStream)
            reader.XmlResolver = Nothing
            doc.Load(reader)
            End Using

            GET_Inquiry_Result(CODE)

        Catch ex As WebException
            InquiryResult = Nothing
            RTBResponse.Text = "KONEKSI ERROR"
        Catch ex As Exception
            InquiryResult = Nothing
            RTBResponse.Text = ex.Message
        End Try

        Return InquiryResult

    End Function

    Private Sub GET_Inquiry_Result(ByVal CODE As String)
        response_code = doc.DocumentElement.GetElementsByTagName("response_code").Item(0).InnerText.ToString

        If response_code = 0 Or response_code = "00" Then
            tr_id = doc.DocumentElement.GetElementsByTagName("tr_id").Item(0).InnerText.ToString()

            Dim reader As New XmlNodeReader(doc)
            Dim dataSet As New DataSet()
            dataSet.ReadXml(reader)

            InquiryResult = dataSet.Tables(0)

            Save_Postpaid(dataSet.Tables(0))

            With Postpaid_Result
                .CODE = doc.DocumentElement.GetElementsByTagName("code").Item(0).InnerText.ToString
                .Text = "INQUIRY " & cboTipe.Text
                .str_id = tr_id
                .Location = grpSales.Location
                .Show()
                .BringToFront()
                .Read_MoPulPostpaid(tr_id, txtReff_ID_Postpaid.Text)
            End With

        Else
            tr_id = ""
            InquiryResult = Nothing
            Dim drResponse() As DataRow = dtResponse.Select("Code='" & response_code & "'")
            For Each dr As DataRow In drResponse
                Result = dr("Code") & ": " & dr("Description") & vbCrLf & "Status : " & dr("Status")
            Next
            RTBResponse.Text = Result

            If response_code = "11" Then
                Save_Empty_Postpaid()
                GET_Reff_Inquiry()
            End If
        End If
    End Sub

    Public Function Pay_Postpaid(ByVal tr_id As String, ByVal ref_id_pending As String)

        If (tr_id = "") Then
            MsgBox("Mohon Lakukan Cek Pembayaran Terlebih Dahulu")
            Return Nothing
        End If

        '-------------------------------------------PAYMENT POSTPAID ------------------------------------
        Dim md5Hasher As MD5 = MD5.Create()
        Try
            signature = GetMd5Hash(md5Hasher, username & pass & tr_id)
        Finally
            If Not md5Hasher Is Nothing Then
                CType(md5Hasher, IDisposable).Dispose()
            End If
        End Try

        Dim xml As String = _
                "<?xml version=""1.0""?>" & _
                vbNewLine & "<mp>" & _
                vbNewLine & "<commands>pay-pasca</commands>" & _
                vbNewLine & "<username>" & username & "</username>" & _
                vbNewLine & "<tr_id>" & tr_id & "</tr_id>" & _
                vbNewLine & "<sign>" & signature & "</sign>" & _
                vbNewLine & "</mp>"

        Dim request As HttpWebRequest

        request = CType(WebRequest.Create(URL_Bill), HttpWebRequest)
        Dim requestString As String
        requestString = xml

        ' Use the encoding object to convert the text parameter
        ' into a byte array.
        Dim requestBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes(requestString)

        ' Set the request method to POST so you can write data
        ' to the request stream, and then get response data
        ' from the response stream.
        request.Method = "POST"
        request.ContentType = "application/xml"
        request.ContentLength = requestBuffer.Length
        request.Timeout = 30000

        ' Get a reference to the request stream so you can
        ' write the posted data to it.
        Using requestStream As Stream = request.GetRequestStream()
            ' Write the request parameters.
            requestStream.Write(requestBuffer, 0, requestBuffer.Length)
        End Using

        Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)

        doc = New XmlDocument

        Dim reader As XmlTextReader = Nothing

        reader = New XmlTextReader(response.GetResponseStream)
        reader.XmlResolver = Nothing
        doc.Load(reader)
        End Using

        GET_Payment_Result(ref_id_pending)

        Return PaymentResponse
    End Function

    Private Sub GET_Payment_Result(ByVal ref_id_pending As String)
        response_code = doc.DocumentElement.GetElementsByTagName("response_code").Item(0).InnerText.ToString

        If response_code = 0 Or response_code = "00" Then
            tr_id = doc.DocumentElement.GetElementsByTagName("tr_id").Item(0).InnerText.ToString()

            Dim reader As New XmlNodeReader(doc)
            Dim dataSet As New DataSet()
            dataSet.ReadXml(reader)

            PaymentResponse = "SUKSES"

            'Save to DB
            Save_Postpaid(dataSet.Tables(0))

        ElseIf response_code = 5 Or response_code = "05" Or response_code = 39 Or response_code = 201 Then ' UNRESPONSE BY AGEN
            PaymentResponse = "PENDING"

            Save_Pending_Postpaid(ref_id_pending, "PENDING")

        Else
            tr_id = ""
            PaymentResponse = response_code

            Dim drResponse() As DataRow = dtResponse.Select("Code='" & response_code & "'")
            For Each dr As DataRow In drResponse
                PaymentResponse = dr("Code") & ": " & dr("Description") & vbCrLf & dr("Status")
            Next

        End If

    End Sub

    Public Function Cek_StatusPostpaid(ByVal ref_id As String)
        If ref_id = "" Then
            MsgBox("Ref_ID NOT Found")
            Return Nothing
        End If

        '-----------------
        Dim xml As String
        Dim md5Hasher As MD5 = MD5.Create()
        Try
            signature = GetMd5Hash(md5Hasher, username & pass & "cs")
        Finally
            If Not md5Hasher Is Nothing Then
                CType(md5Hasher, IDisposable).Dispose()
            End If
        End Try

        xml = _
        "<?xml version=""1.0""?>" & _
        vbNewLine & "<mp>" & _
        vbNewLine & "<commands>checkstatus</commands>" & _
        vbNewLine & "<username>" & username & "</username>" & _
        vbNewLine & "<ref_id>" & ref_id & "</ref_id>" & _
        vbNewLine & "<sign>" & signature & "</sign>" & _
        vbNewLine & "</mp>"

        Try
            Dim request As HttpWebRequest

            request = CType(WebRequest.Create(URL_Bill), HttpWebRequest)
            Dim requestString As String
            requestString = xml

            ' Use the encoding object to convert the text parameter
            ' into a byte array.
            Dim requestBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes(requestString)

            ' Set the request method to POST so you can write data
            ' to the request stream, and then get response data
            ' from the response stream.
            request.Method = "POST"
            request.ContentType = "application/xml"
            request.ContentLength = requestBuffer.Length
            request.Timeout = 30000

            ' Get a reference to the request stream so you can
            ' write the posted data to it.
            Using requestStream As Stream = request.GetRequestStream()
                ' Write the request parameters.
                requestStream.Write(requestBuffer, 0, requestBuffer.Length)
            End Using

            Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)

            doc = New XmlDocument

            Dim reader As XmlTextReader = Nothing

            reader = New XmlTextReader(response.GetResponseStream)
            reader.XmlResolver = Nothing
            doc.Load(reader)
            End Using

            GET_Payment_Result(ref_id)

        Catch ex As Exception

            PaymentResponse = "KONEKSI ERROR"

        End Try

        Return PaymentResponse
    End Function

#End Region

    Private Sub btnNewReff_ID_Postpaid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewReff_ID_Postpaid.Click

        Save_Empty_Postpaid()

        GET_Reff_Inquiry()
    End Sub

    Private Sub Mopul_Load()
        Cursor = Cursors.Default

        GET_Reff()

        GET_Reff_Inquiry()

        txtNumber.Select()

        If (My.Settings.ProviderPPOB = "MobilePulsa") Then
            'PREPAID PROVIDER=================================================================================
            pass = My.Settings.MoPulKey
            URL = My.Settings.MoPul_URL

            'POSTPAID PROVIDER=================================================================================
            URL_Bill = My.Settings.MoPul_URL_Bill
        Else
            'PREPAID PROVIDER=================================================================================
            pass = "YOUR_API_KEY"
            URL = My.Settings.IAK_URL

            'POSTPAID PROVIDER=================================================================================
            URL_Bill = My.Settings.IAK_URL_Bill
        End If

        chkAutostart2.Checked = My.Settings.XMPP_Auto_Start

        btnPrabayar.PerformClick()

        'Get Message Response from Dataset to Datatable
        Create_Response_Dataset()

    End Sub

    Public Sub Create_Response_Dataset()
        Dim str As String = "SELECT * FROM MoPulPostpaidResponse"
        Dim sql As New SqlDataAdapter(str, CONN.Open)
        Dim ds As New DataSet()
        sql.Fill(ds, "ResponseCode")

        dtResponse = ds.Tables(0)
    End Sub

    Public Sub Clear_MopulText()
        cboTipe.SelectedIndex = 0
        txtNumber.Text = ""
        txtKodePulsa.Text = ""
        status = ""
        message = ""
        tr_id = ""
        balance = ""
        sn = ""
        sn2 = ""
        RTBResponse.Text = ""
        txtNumber.Select()
    End Sub

    'CHECK BALANCE
    Private Sub btnCheckBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckBalance.Click
        RTBResponse.Text = ""

        Cursor = Cursors.WaitCursor
        Tipe = cboTipe.Text

        RTBResponse.Text = "SADLO" & vbNewLine & CheckBalance()
        RTBResponse.BringToFront()
        Cursor = Cursors.Default
    End Sub

    Private Sub btnPriceList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPriceList.Click
        Try
            With PriceList
                .Show()
                .Focus()
            End With
        Catch ex As Exception

        End Try


    End Sub


End Class
