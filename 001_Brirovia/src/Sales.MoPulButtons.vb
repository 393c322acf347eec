' Handles the mobile top-up and postpaid bill actions of the sales form. When SP_IsActive returns
' true, payment and status checks go to the SP_ routines. Otherwise each request is built as XML
' text, signed with an MD5 hash of username, pass and a per-command value, and posted to URL_Bill,
' and the reply is loaded into the shared field doc. GET_Inquiry_Result and GET_Payment_Result
' then read doc and set shared fields such as response_code, tr_id, Result and PaymentResponse.
' Mopul_Load sets the credentials and URLs and fills dtResponse, the table that turns reply codes
' into readable text.
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.Text
Imports System.IO
Imports System.Net
Imports System.Xml

Partial Public Class Sales
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "MobilePulsa"

    ''' <summary>
    ''' Reads the inquiry reply already loaded into doc. A success code stores the table and opens
    ''' the result form. Any other code shows the code's description from dtResponse and hides the
    ''' result form, so a previous bill no longer shows.
    ''' </summary>
    Private Sub GET_Inquiry_Result(ByVal CODE As String)
        ' Clearing response_code first means an empty doc or a reply without a response_code
        ' element leaves "", which fails the success test and falls to the Else branch.
        response_code = ""
        If doc IsNot Nothing Then
            If doc.DocumentElement IsNot Nothing Then
                Dim xmlNodeList As XmlNodeList = doc.DocumentElement.GetElementsByTagName("response_code")
                If xmlNodeList IsNot Nothing AndAlso xmlNodeList.Count > 0 Then
                    Dim node As XmlNode = xmlNodeList.Item(0)
                    If node IsNot Nothing Then response_code = node.InnerText.ToString()
                End If
            End If
        End If
        ' AndAlso stops a non-numeric code such as "" from being converted to a number. Any
        ' numeric text equal to zero counts as success, so "0", "00" and "000" all pass.
        If (IsNumeric(response_code) AndAlso response_code = 0) Or response_code = "00" Then
            tr_id = ""
            If doc IsNot Nothing Then
                If doc.DocumentElement IsNot Nothing Then
                    Dim xmlNodeList2 As XmlNodeList = doc.DocumentElement.GetElementsByTagName("tr_id")
                    If xmlNodeList2 IsNot Nothing AndAlso xmlNodeList2.Count > 0 Then
                        Dim node2 As XmlNode = xmlNodeList2.Item(0)
                        If node2 IsNot Nothing Then tr_id = node2.InnerText.ToString()
                    End If
                End If
            End If
            ' ReadXml infers tables from the reply's structure, and only the first table is kept
            ' in InquiryResult and stored by Save_Postpaid. No Try surrounds this call, so an
            ' exception from ReadXml reaches the caller.
            Dim xmlReader2 As XmlNodeReader = New XmlNodeReader(doc)
            Dim ds2 As DataSet = New DataSet()
            ds2.ReadXml(xmlReader2)
            If ds2.Tables.Count > 0 Then
                InquiryResult = ds2.Tables(0)
                Save_Postpaid(ds2.Tables(0))
            End If

            ' The result form gets the first "code" element, the tr_id just read and grpSales'
            ' position. Read_MoPulPostpaid then receives that tr_id and the reference typed in
            ' txtReff_ID_Postpaid.
            With Postpaid_Result
                ' _code stays "" when the reply has no code element.
                Dim _code = ""
                If doc IsNot Nothing Then
                    If doc.DocumentElement IsNot Nothing Then
                        Dim xmlNodeList3 As XmlNodeList = doc.DocumentElement.GetElementsByTagName("code")
                        If xmlNodeList3 IsNot Nothing AndAlso xmlNodeList3.Count > 0 Then
                            Dim node3 As XmlNode = xmlNodeList3.Item(0)
                            If node3 IsNot Nothing Then _code = node3.InnerText.ToString()
                        End If
                    End If
                End If
                .CODE = _code
                .Text = "INQUIRY " & cboTipe.Text
                .str_id = tr_id
                .Location = grpSales.Location
                .Show()
                .BringToFront()
                .Read_MoPulPostpaid(tr_id, txtReff_ID_Postpaid.Text)
            End With
        Else
            tr_id = ""
            ' data starts as an empty array, so the loop is skipped when dtResponse is Nothing.
            ' Result is not reset here, so with no matching row RTBResponse shows whatever Result
            ' already held.
            Dim data() As DataRow = New DataRow(-1) {}
            If dtResponse IsNot Nothing Then
                ' The filter is built by concatenation, so response_code "14" gives Code='14'.
                ' Each matching row overwrites Result, so if several rows match, the last one's
                ' text is shown.
                data = dtResponse.Select("Code='" & response_code & "'")
            End If
            For Each row As DataRow In data
                If row.Table.Columns.Contains("Code") _
                AndAlso row.Table.Columns.Contains("Description") _
                AndAlso row.Table.Columns.Contains("Status") Then
                    Result = row("Code") & ": " & row("Description") & vbNewLine &
                        "Status : " & row("Status")
                End If
            Next
            RTBResponse.Text = Result
            Postpaid_Result.Hide()

            ' For code "11" an empty postpaid record is saved and a fresh inquiry reference is
            ' fetched, the same two steps btnNewReff_ID_Postpaid_Click runs.
            If response_code = "11" Then
                Save_Empty_Postpaid()
                GET_Reff_Inquiry()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Returns what SP_PayPasca returns when SP is active. Otherwise it returns Nothing for an
    ''' empty tr_id, or PaymentResponse as set by GET_Payment_Result. No Try surrounds the web call,
    ''' so connection or HTTP errors reach the caller.
    ''' </summary>
    Function Pay_Postpaid(ByVal tr_id As String, ref_id_pending As String)
        If SP_IsActive() = True Then
            Return SP_PayPasca(tr_id, ref_id_pending)
        Else
            If tr_id = "" Then
                MsgBox("Mohon Lakukan Cek Pembayaran Terlebih Dahulu")
                Return Nothing
            End If

            Using md5 As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
                ' The signature hashes username, pass and tr_id joined with no separator.
                signature = GetMd5Hash(md5, username & pass & tr_id)
            End Using

            Dim jsonstring As String
            ' Values are inserted as they are, with no escaping, so tr_id and username must not
            ' contain XML markup characters for the body to stay well-formed.
            jsonstring = "<?xml version=""1.0""?>" & vbNewLine &
                "<mp>" & vbNewLine &
                "<commands>pay-pasca</commands>" & vbNewLine &
                "<username>" & username & "</username>" & vbNewLine &
                "<tr_id>" & tr_id & "</tr_id>" & vbNewLine &
                "<sign>" & signature & "</sign>" & vbNewLine &
                "</mp>"

            Dim req As HttpWebRequest = HttpWebRequest.Create(URL_Bill)
            Dim PostData As String = jsonstring
            ' Encoding.ASCII turns any non-ASCII character into "?". ContentLength is taken from
            ' the byte count, so it matches what is written.
            Dim byteArray() As Byte = Encoding.ASCII.GetBytes(PostData)
            req.Method = "POST"
            req.ContentType = "application/xml"
            req.ContentLength = byteArray.Length
            ' 30000 ms, or 30 seconds, limits both GetRequestStream and GetResponse.
            req.Timeout = 30000
            Using dataStream As Stream = req.GetRequestStream()
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using

            ' GetResponse throws a WebException for error status codes. The reply is loaded into
            ' the shared doc before the response is disposed at End Using.
            Using resp As HttpWebResponse = req.GetResponse()

            doc = New XmlDocument
            Dim stm As System.IO.Stream = Nothing
            Dim xmlTextReader As XmlTextReader = Nothing
            stm = resp.GetResponseStream()
            xmlTextReader = New XmlTextReader(stm)
            ' With no resolver, the reader does not fetch external resources, such as DTDs, that
            ' the reply refers to.
            xmlTextReader.XmlResolver = Nothing
            doc.Load(xmlTextReader)
            End Using
            ' ref_id_pending is used only if the reply code is a pending one.
            GET_Payment_Result(ref_id_pending)
            Return PaymentResponse
        End If

    End Function

    ''' <summary>
    ''' Sets PaymentResponse to "SUKSES", "PENDING" or "code: description". If the reply cannot be
    ''' read or the code has no row, PaymentResponse is left empty.
    ''' </summary>
    Private Sub GET_Payment_Result(ref_id_pending As String)
        ' Resetting both fields keeps values from an earlier call from surviving a reply that
        ' cannot be read.
        response_code = ""
        PaymentResponse = ""
        If doc IsNot Nothing Then
            If doc.DocumentElement IsNot Nothing Then
                Dim xmlNodeList As XmlNodeList = doc.DocumentElement.GetElementsByTagName("response_code")
                If xmlNodeList IsNot Nothing AndAlso xmlNodeList.Count > 0 Then
                    Dim node As XmlNode = xmlNodeList.Item(0)
                    If node IsNot Nothing Then response_code = node.InnerText.ToString()
                End If
            End If
        End If

        ' Same success test as the inquiry: any numeric zero, or "00".
        If (IsNumeric(response_code) AndAlso response_code = 0) Or response_code = "00" Then
            tr_id = ""
            If doc IsNot Nothing Then
                If doc.DocumentElement IsNot Nothing Then
                    Dim xmlNodeList2 As XmlNodeList = doc.DocumentElement.GetElementsByTagName("tr_id")
                    If xmlNodeList2 IsNot Nothing AndAlso xmlNodeList2.Count > 0 Then
                        Dim node2 As XmlNode = xmlNodeList2.Item(0)
                        If node2 IsNot Nothing Then tr_id = node2.InnerText.ToString()
                    End If
                End If
            End If

            ' An exception from ReadXml is swallowed here. PaymentResponse becomes "SUKSES" only
            ' if at least one table was produced, and only that first table is saved.
            Dim xmlReader2 As XmlNodeReader = Nothing
            Dim ds2 As DataSet = New DataSet()
            Try
                xmlReader2 = New XmlNodeReader(doc)
                ds2.ReadXml(xmlReader2)
            Catch ex As Exception
            End Try
            If ds2.Tables.Count > 0 Then
                If ds2.Tables(0) IsNot Nothing Then
                    PaymentResponse = "SUKSES"
                    Save_Postpaid(ds2.Tables(0))
                End If
            End If

        ElseIf (IsNumeric(response_code) AndAlso (response_code = 5 Or response_code = 39 _
                Or response_code = 201)) Or response_code = "05" Then
            ' Pending codes are numeric 5, 39 or 201, so "5", "05" and "039" all match, plus the
            ' explicit "05". The pending record is stored under ref_id_pending, which is "" when
            ' the call comes from Cek_StatusPostpaid.
            PaymentResponse = "PENDING"
            Save_Pending_Postpaid(ref_id_pending, "PENDING")
        Else
            tr_id = ""
            ' When dtResponse is Nothing or no row matches, PaymentResponse stays "".
            Dim data() As DataRow = New DataRow(-1) {}
            If dtResponse IsNot Nothing Then
                ' A code containing a quote, such as 1'2, makes the filter expression invalid. The
                ' Catch turns that into no rows instead of an exception.
                Try
                    data = dtResponse.Select("Code='" & response_code & "'")
                Catch ex As Exception
                    data = New DataRow(-1) {}
                End Try
            End If
            If data IsNot Nothing Then
                For Each row As DataRow In data
                    If row IsNot Nothing _
                        AndAlso row.Table IsNot Nothing _
                        AndAlso row.Table.Columns.Contains("Code") _
                        AndAlso row.Table.Columns.Contains("Description") _
                        AndAlso row.Table.Columns.Contains("Status") Then
                        ' Unlike the inquiry text, the status line here has no "Status : " label.
                        ' If several rows match, the last one wins.
                        PaymentResponse = row("Code").ToString & ": " & row("Description").ToString() & vbNewLine &
                            row("Status").ToString
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns SP_CekStatusPasca's result when SP is active, Nothing for an empty ref_id, "KONEKSI
    ''' ERROR" when any step of the request or parse throws, and otherwise PaymentResponse.
    ''' </summary>
    Function Cek_StatusPostpaid(ByVal ref_id As String)
        If SP_IsActive() = True Then
            Return SP_CekStatusPasca(ref_id)
        Else
            If ref_id = "" Then
                MsgBox("Ref_ID NOT Found")
                Return Nothing
            End If

            Using md5 As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
                ' This signature uses the fixed text "cs" rather than ref_id, so it is the same
                ' for every status check by the same user.
                signature = GetMd5Hash(md5, username & pass & "cs")
            End Using

            Dim jsonstring As String
            jsonstring = "<?xml version=""1.0""?>" & vbNewLine &
                "<mp>" & vbNewLine &
                "<commands>checkstatus</commands>" & vbNewLine &
                "<username>" & username & "</username>" & vbNewLine &
                "<ref_id>" & ref_id & "</ref_id>" & vbNewLine &
                "<sign>" & signature & "</sign>" & vbNewLine &
                "</mp>"

            Try
                Dim req As HttpWebRequest = HttpWebRequest.Create(URL_Bill)
                Dim PostData As String = jsonstring
                Dim byteArray() As Byte = Encoding.ASCII.GetBytes(PostData)
                req.Method = "POST"
                req.ContentType = "application/xml"
                req.ContentLength = byteArray.Length
                req.Timeout = 30000
                Using dataStream As Stream = req.GetRequestStream()
                    dataStream.Write(byteArray, 0, byteArray.Length)
                End Using

                Using resp As HttpWebResponse = req.GetResponse()

                doc = New XmlDocument
                Dim stm As System.IO.Stream = Nothing
                Dim xmlTextReader As XmlTextReader = Nothing
                stm = resp.GetResponseStream()
                xmlTextReader = New XmlTextReader(stm)
                xmlTextReader.XmlResolver = Nothing
                doc.Load(xmlTextReader)
                End Using
                ' The status reply goes through the payment reader with an empty pending
                ' reference, so the same code rules decide SUKSES, PENDING or an error text.
                GET_Payment_Result("")
            Catch ex As Exception
                ' Any exception from building the request, the network or GET_Payment_Result lands
                ' here, not only connection failures.
                PaymentResponse = "KONEKSI ERROR"
            End Try
            Return PaymentResponse
        End If
    End Function

    Private Sub btnNewReff_ID_Postpaid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewReff_ID_Postpaid.Click
        ' Saves an empty postpaid record before fetching a new inquiry reference, the same order
        ' GET_Inquiry_Result uses for code "11".
        Save_Empty_Postpaid()
        GET_Reff_Inquiry()
    End Sub

    Private Sub Mopul_Load()
        ' SP_Load_Config runs before the references are fetched, and runs again in the SP branch
        ' below.
        Me.Cursor = Cursors.Default
        SP_Load_Config()
        GET_Reff()
        GET_Reff_Inquiry()
        Me.txtNumber.Select()
        ' In SP mode, username comes from SP_Agen and pass is cleared. In the other mode, pass and
        ' both URLs come from settings chosen by ProviderPPOB, and username is not set here.
        If SP_IsActive() = True Then
            SP_Load_Config()
            username = SP_Agen
            pass = ""
        Else
            If My.Settings.ProviderPPOB = "MobilePulsa" Then
                pass = My.Settings.MoPulKey
                URL = My.Settings.MoPul_URL
                URL_Bill = My.Settings.MoPul_URL_Bill
            Else
                pass = "YOUR_API_KEY"
                URL = My.Settings.IAK_URL
                URL_Bill = My.Settings.IAK_URL_Bill
            End If
        End If
        ' PerformClick runs btnPrabayar's Click handler at once, before dtResponse is filled on
        ' the next line.
        btnPrabayar.PerformClick()
        Create_Response_Dataset()
    End Sub

    ''' <summary>
    ''' Loads every row of MoPulPostpaidResponse into dtResponse. The result readers expect the
    ''' Code, Description and Status columns and skip rows when any of them is missing.
    ''' </summary>
    Public Sub Create_Response_Dataset()
        Dim str As String = "SELECT * FROM MoPulPostpaidResponse"
        Dim command As New SqlDataAdapter(str, GlobalVariable.CONN.Open())
        Dim ds As New DataSet()

        command.Fill(ds, "ResponseCode")
        dtResponse = ds.Tables(0)
    End Sub

    Public Sub Clear_MopulText()
        ' Setting SelectedIndex to 0 requires cboTipe to have at least one item, and it can raise
        ' the combo's selection-change event.
        cboTipe.SelectedIndex = 0
        txtNumber.Text = ""
        txtKodePulsa.Text = ""
        ' These shared reply fields are cleared along with the inputs, so no value from the
        ' previous transaction carries over.
        status = ""
        message = ""
        tr_id = ""
        balance = ""
        sn = ""
        sn2 = ""
        RTBResponse.Text = ""
        txtNumber.Select()
    End Sub

    Private Sub btnCheckBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckBalance.Click
        RTBResponse.Text = ""
        Cursor = Cursors.WaitCursor
        ' Tipe is copied from the combo before each request, as in the top-up and status paths.
        Tipe = cboTipe.Text
        RTBResponse.Text = "SADLO" & vbNewLine & CheckBalance()
        RTBResponse.BringToFront()
        Cursor = Cursors.Default
    End Sub

    Private Sub btnPriceList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPriceList.Click
        ' Any exception while showing the price list is swallowed, so the click then does nothing.
        Try
            With PriceList
                .Show()
                .Focus()
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnTopup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTopup.Click
        ' The expiry check runs only outside SP mode. A date in lblExp earlier than today blocks
        ' the top-up, and text that cannot be read as a date goes to HandleError and also stops
        ' here.
        If SP_IsActive() = False Then
            Try
                If Convert.ToDateTime(lblExp.Text) < Date.Today.Date Then
                    MsgBox("API Expired." & vbNewLine & "Mohon lakukan Perpanjangan " & vbNewLine & "Contact : 080000000000")
                    Return
                End If
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
                Return
            End Try
        End If

        ' Len of a missing text returns 0. At least four characters are required because the first
        ' four are used as the provider prefix below.
        If txtNumber Is Nothing OrElse Len(txtNumber.Text) < 4 Then
            MsgBox("Nomor Salah")
            Return
        End If

        RTBResponse.Text = ""
        Cursor = Cursors.WaitCursor
        If SP_IsActive() = True Then
            SP_Topup_Click_Flow()
            RTBResponse.BringToFront()
            Cursor = Cursors.Default

        Else
            If cboTipe.Text = "Pulsa/Data" Then
                ' The six prefix groups do not overlap, so at most one loop changes provider. A
                ' prefix found in none of them, such as 0811, keeps "pulsa".
                Dim providercode = txtNumber.Text.Substring(0, 4)
                Dim provider = "pulsa"

                Dim sTel1X As String() = {"0814", "0815", "0816", "0855", "0856", "0857", "0858"}
                Dim sTel2X As String() = {"0817", "0818", "0819", "0859", "0877", "0878"}
                Dim sTel3X As String() = {"0838", "0837", "0831", "0832"}
                Dim sTel4X As String() = {"0812", "0813", "0852", "0853", "0821", "0823", "0822", "0851"}
                Dim sTel5X As String() = {"0881", "0882", "0883", "0884", "0885", "0886", "0887", "0888"}
                Dim sTel6X As String() = {"0896", "0897", "0898", "0899", "0895"}

                Dim sTEL1 As String

                For Each sTEL1 In sTel1X
                    If sTEL1 = providercode Then
                        provider = "hindosat"
                    End If
                Next sTEL1

                For Each sTEL1 In sTel2X
                    If sTEL1 = providercode Then
                        provider = "xld"
                    End If
                Next sTEL1

                For Each sTEL1 In sTel3X
                    If sTEL1 = providercode Then
                        provider = "haxis"
                    End If
                Next sTEL1

                For Each sTEL1 In sTel4X
                    If sTEL1 = providercode Then
                        provider = "htelkomsel"
                    End If
                Next sTEL1

                For Each sTEL1 In sTel5X
                    If sTEL1 = providercode Then
                        provider = "hsmart"
                    End If
                Next sTEL1

                For Each sTEL1 In sTel6X
                    If sTEL1 = providercode Then
                        provider = "hthree"
                    End If
                Next sTEL1

                ' Only the listed nominals are expanded to a full code: with prefix 0811 and "10",
                ' the code becomes "pulsa10000". Any other non-empty text is sent unchanged, and
                ' an empty field stops the top-up.
                Select Case txtKodePulsa.Text
                    Case "5", "10", "10", "15", "20", "25", "30", "50", "100"
                        txtKodePulsa.Text = provider & txtKodePulsa.Text & "000"
                    Case ""
                        Return
                End Select
                Tipe = cboTipe.Text
                ' CEK_HARGA runs with argument 1 before Topup, and Topup's returned text is shown
                ' in RTBResponse.
                CEK_HARGA(1)
                RTBResponse.Text = Topup()
            ElseIf cboTipe.Text = "PLN Prepaid" Then
                ' The nominal is typed in thousands: "20" becomes "hpln20000". Other non-empty
                ' values pass through unchanged.
                Select Case txtKodePulsa.Text
                    Case "20"
                        txtKodePulsa.Text = "hpln20000"
                    Case "50"
                        txtKodePulsa.Text = "hpln50000"
                    Case "100"
                        txtKodePulsa.Text = "hpln100000"
                    Case "200"
                        txtKodePulsa.Text = "hpln200000"
                    Case "500"
                        txtKodePulsa.Text = "hpln500000"
                    Case ""
                        Return
                End Select
                Tipe = cboTipe.Text
                CEK_HARGA(1)
                RTBResponse.Text = Topup()
            ElseIf cboTipe.Text = "Mandiri E-Toll" Then
                ' This type, unlike the others, rejects any nominal other than 100, 200 or empty
                ' with a message.
                Select Case txtKodePulsa.Text
                    Case "100"
                        txtKodePulsa.Text = "etoll100000"
                    Case "200"
                        txtKodePulsa.Text = "etoll200000"
                    Case ""
                        Return
                    Case Else
                        MsgBox("Mandiri E-Toll Nominal Hanya 100 dan 200", vbInformation)
                        Return
                End Select
                Tipe = cboTipe.Text
                CEK_HARGA(1)
                RTBResponse.Text = Topup()
            ElseIf cboTipe.Text = "DANA" Then
                ' For these e-wallet types, the typed nominal is appended to a fixed prefix
                ' without the "000" suffix. Values not listed pass through unchanged.
                Select Case txtKodePulsa.Text
                    Case "10"
                        txtKodePulsa.Text = "dana10"
                    Case "20"
                        txtKodePulsa.Text = "dana20"
                    Case "25"
                        txtKodePulsa.Text = "dana25"
                    Case "50"
                        txtKodePulsa.Text = "dana50"
                    Case "75"
                        txtKodePulsa.Text = "dana75"
                    Case "100"
                        txtKodePulsa.Text = "dana100"
                    Case "150"
                        txtKodePulsa.Text = "dana150"
                    Case "200"
                        txtKodePulsa.Text = "dana200"
                    Case ""
                        Return
                End Select
                Tipe = cboTipe.Text
                CEK_HARGA(1)
                RTBResponse.Text = Topup()
            ElseIf cboTipe.Text = "OVO" Then
                Select Case txtKodePulsa.Text
                    Case "20"
                        txtKodePulsa.Text = "ovo20"
                    Case "25"
                        txtKodePulsa.Text = "ovo25"
                    Case "30"
                        txtKodePulsa.Text = "ovo30"
                    Case "40"
                        txtKodePulsa.Text = "ovo40"
                    Case "50"
                        txtKodePulsa.Text = "ovo50"
                    Case "75"
                        txtKodePulsa.Text = "ovo75"
                    Case "100"
                        txtKodePulsa.Text = "ovo100"
                    Case "150"
                        txtKodePulsa.Text = "ovo150"
                    Case "200"
                        txtKodePulsa.Text = "ovo200"
                    Case ""
                        Return
                End Select
                Tipe = cboTipe.Text
                CEK_HARGA(1)
                RTBResponse.Text = Topup()
            ElseIf cboTipe.Text = "GoPay" Then
                Select Case txtKodePulsa.Text
                    Case "10"
                        txtKodePulsa.Text = "go10"
                    Case "20"
                        txtKodePulsa.Text = "go20"
                    Case "25"
                        txtKodePulsa.Text = "go25"
                    Case "30"
                        txtKodePulsa.Text = "go30"
                    Case "50"
                        txtKodePulsa.Text = "go50"
                    Case "100"
                        txtKodePulsa.Text = "go100"
                    Case "150"
                        txtKodePulsa.Text = "go150"
                    Case ""
                        Return
                End Select
                Tipe = cboTipe.Text
                CEK_HARGA(1)
                RTBResponse.Text = Topup()
            ElseIf cboTipe.Text = "GoPay Khusus Driver" Then
                ' brand is read from SelectedValue, but the product code below is built only from
                ' the typed nominal.
                Dim brand As String = cboTipe.SelectedValue
                Select Case txtKodePulsa.Text
                    Case "25"
                        txtKodePulsa.Text = "godv25"
                    Case "50"
                        txtKodePulsa.Text = "godv50"
                    Case "100"
                        txtKodePulsa.Text = "godv100"
                    Case "150"
                        txtKodePulsa.Text = "godv150"
                    Case ""
                        Return
                End Select
                Tipe = cboTipe.Text
                CEK_HARGA(1)
                RTBResponse.Text = Topup()
            ElseIf cboTipe.Text = "Shopee Pay" Then
                Dim brand As String = cboTipe.SelectedValue
                Select Case txtKodePulsa.Text
                    Case "20"
                        txtKodePulsa.Text = "shopeepay20"
                    Case "25"
                        txtKodePulsa.Text = "shopeepay25"
                    Case "30"
                        txtKodePulsa.Text = "shopeepay30"
                    Case "40"
                        txtKodePulsa.Text = "shopeepay40"
                    Case "50"
                        txtKodePulsa.Text = "shopeepay50"
                    Case "75"
                        txtKodePulsa.Text = "shopeepay75"
                    Case "100"
                        txtKodePulsa.Text = "shopeepay100"
                    Case ""
                        Return
                End Select
                Tipe = cboTipe.Text
                CEK_HARGA(1)
                RTBResponse.Text = Topup()
            Else
                ' Any type not matched above is treated as postpaid. Inquiry_Postpaid receives the
                ' combo's SelectedValue, not its text.
                Inquiry_Postpaid(cboTipe.SelectedValue)
            End If
            RTBResponse.BringToFront()
            Cursor = Cursors.Default
        End If

    End Sub

    Private Sub GET_Provider_Array()
        Dim sTel1X As String() = {"0814", "0815", "0816", "0855", "0856", "0857", "0858"}
    End Sub

    Private Sub btnCek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCek.Click
        ' Shows the prepaid list and brings it to the front.
        With Prepaid_List
            .Show()
            .Focus()
            .BringToFront()
        End With
    End Sub

    Public Sub CEK_Status()
        RTBResponse.Text = ""
        Cursor = Cursors.WaitCursor
        Tipe = cboTipe.Text
        ' A manual check shows the status text first, and only then runs SAVE_Trx("UPDATE").
        RTBResponse.Text = CekStatusPrepaid("Manual")
        RTBResponse.BringToFront()
        SAVE_Trx("UPDATE")
        Cursor = Cursors.Default
    End Sub

    Private Sub TimerCekStatus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCekStatus.Tick
        ' Each automatic check increases CekCount. Unlike CEK_Status, this handler does not call
        ' SAVE_Trx.
        RTBResponse.Text = CekStatusPrepaid("Auto")
        CekCount += 1
    End Sub

    Private Sub cboTipe_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboTipe.KeyDown
        ' Pressing Enter in the type combo moves focus to the number field.
        If e.KeyCode = Keys.Enter Then
            Me.txtNumber.Select()
        End If
    End Sub
#End Region

End Class
