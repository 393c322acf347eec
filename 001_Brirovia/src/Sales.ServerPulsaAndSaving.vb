' Connects the point-of-sale form to a remote top-up and bill-payment service, and also writes
' finished sales to the database. Each service call first runs SP_Load_Config, then builds a JSON
' body keyed by a reference id and sends it through SP_Post. Prepaid results are mapped into the
' shared fields status, message, sn, tr_id and balance, which SP_ShowResult reads to decide
' whether the sale is saved, updated or left waiting. Postpaid bills follow their own path: price
' list sync, inquiry into a one-row table passed to Save_Postpaid, then payment or status check
' through SP_PascaStatusFlow. The sales region upserts the invoice head, copies detail and labour
' rows from their temp tables, and clears the temp rows.
Imports System.Data.SqlClient

Partial Public Class Sales
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Variable Global"


#End Region


#Region "Function & sub for BC Module"

    ''' <summary>
    ''' Sends a prepaid top-up for the SKU in txtKodePulsa to the number in txtNumber and returns
    ''' the display text. A refused request still goes through SP_ShowResult with status "2", so it
    ''' is saved like a failed sale. An exception instead returns an error string directly and saves
    ''' nothing.
    ''' </summary>
    Private Function SP_Topup() As String
        Try
            SP_Load_Config()

            ' SP_EnsureRefId supplies the refId, which is sent in the body and passed to SP_Post
            ' as its third argument.
            Dim refId As String = SP_EnsureRefId()

            Dim req As New Newtonsoft.Json.Linq.JObject()
            req("refId") = refId
            req("buyerSkuCode") = txtKodePulsa.Text
            req("customerNo") = txtNumber.Text

            Dim res = SP_Post("/api/top-up", req, refId)

            If Not SP_IsOk(res) Then
                status = "2"
                message = SP_Auth.PesanGalatTopup(SP_ErrorCode(res), SP_ErrorMessage(res))
                ' The refId is kept as tr_id even on failure, so the saved record still points at
                ' the request that was sent.
                tr_id = refId
                sn = ""
                balance = ""
                Return SP_ShowResult("Topup")
            End If

            Return SP_ApplyStatus(CType(res("data"), Newtonsoft.Json.Linq.JObject), refId, "Topup")

        Catch ex As Exception
            ' Only this path clears tr_id; the shared fields are reset so no values from an
            ' earlier top-up remain.
            status = "2"
            message = ex.Message
            tr_id = ""
            sn = ""
            balance = ""
            Return "ERROR" & vbNewLine & ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Re-queries a prepaid transaction by the reference in txtReff_ID. Method is passed on as the
    ''' Source for SP_ShowResult, so passing "Topup" would run the insert path rather than the
    ''' update path.
    ''' </summary>
    Private Function SP_CekStatus(ByVal Method As String) As String
        Try
            SP_Load_Config()

            Dim refId As String = txtReff_ID.Text

            Dim req As New Newtonsoft.Json.Linq.JObject()
            req("refId") = refId

            Dim res = SP_Post("/api/check-status", req, refId)

            If Not SP_IsOk(res) Then
                ' A transaction the server has not recorded is treated as pending (status "0"),
                ' not failed, so the same Ref_ID can be sent again.
                If SP_ErrorCode(res) = "TRANSACTION_NOT_FOUND" Then
                    status = "0"
                    message = "Transaksi belum tercatat di server; kirim ulang dengan Ref_ID yang sama."
                Else
                    status = "2"
                    message = SP_Auth.PesanGalatTopup(SP_ErrorCode(res), SP_ErrorMessage(res))
                End If
                tr_id = refId
                sn = ""
                balance = ""
                Return SP_ShowResult(Method)
            End If

            Return SP_ApplyStatus(CType(res("data"), Newtonsoft.Json.Linq.JObject), refId, Method)

        Catch ex As Exception
            ' Unlike SP_Topup, this catch leaves status, message and the other shared fields as
            ' they were.
            Return "ERROR" & vbNewLine & ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Maps the service status onto the form's codes with an exact, case-sensitive match: "Sukses"
    ''' becomes "1", "Pending" becomes "0", and anything else, including a missing status, becomes
    ''' "2". It then copies message, sn and saldoSetelah into the shared fields before showing the
    ''' result.
    ''' </summary>
    Private Function SP_ApplyStatus(ByVal Data As Newtonsoft.Json.Linq.JObject, ByVal RefId As String, ByVal Source As String) As String
        Dim st As String = System.Convert.ToString(Data("status"))
        If st = "Sukses" Then
            status = "1"
        ElseIf st = "Pending" Then
            status = "0"
        Else
            status = "2"
        End If
        message = System.Convert.ToString(Data("message"))
        sn = System.Convert.ToString(Data("sn"))
        tr_id = RefId
        balance = System.Convert.ToString(Data("saldoSetelah"))

        Return SP_ShowResult(Source)
    End Function

    ''' <summary>
    ''' Builds the display text from the shared fields, records the sale, stores the text in Result
    ''' and returns it. Success and failure both save (insert when Source is "Topup", update
    ''' otherwise), then call Clear_MopulText and GET_Reff. Pending only saves and adds the item
    ''' when Source is "Topup", and it skips Clear_MopulText and GET_Reff.
    ''' </summary>
    Private Function SP_ShowResult(ByVal Source As String) As String
        Dim data As String = ""

        Try
            If status = "1" Then
                data = message & "SN : " & sn & vbNewLine & "TR_ID : " & tr_id & "SALDO : " & balance
                If Tipe = "PLN Prepaid" Then
                    ' For PLN Prepaid the serial number is slash-separated. For example,
                    ' "T/N/R1/900/12.3" gives TOKEN "T", NAMA "N", TARIF "R1/900" and KWH "12.3".
                    ' A null sn becomes "" and gives one empty part.
                    Dim token_meter() As String = (If(sn, "")).Split("/"c)
                    With DP_Listrik
                        .IDPEL = txtNumber.Text
                        If token_meter.Length > 0 Then
                            .TOKEN = token_meter(0)
                        Else
                            .TOKEN = ""
                        End If
                        If token_meter.Length > 1 Then
                            .NAMA = token_meter(1)
                        Else
                            .NAMA = ""
                        End If
                        ' TARIF needs both the third and fourth parts; with only three parts it
                        ' stays empty.
                        If token_meter.Length > 3 Then
                            .TARIF = token_meter(2) & "/" & token_meter(3)
                        Else
                            .TARIF = ""
                        End If
                        If token_meter.Length > 4 Then
                            .KWH = token_meter(4)
                        Else
                            .KWH = ""
                        End If
                    End With
                End If
                If Source = "Topup" Then
                    ' The SKU is copied into the item code so CEK_BARANG adds it as a line. Sumber
                    ' is switched to "Mopul" with quantity 1 only for that call and then restored
                    ' to "Standard".
                    txtKodeBarang.Text = txtKodePulsa.Text

                    Sumber = "Mopul"
                    Qty_Multi = 1
                    CEK_BARANG(False)
                    Sumber = "Standard"

                    SAVE_Trx("SAVE")
                Else
                    SAVE_Trx("UPDATE")
                End If
                Clear_MopulText()
                GET_Reff()
            ElseIf status = "0" Then
                data = "MENUNGGU STATUS (Pending)" & vbNewLine & message & "SN : " & sn & vbNewLine & "TR_ID : " & tr_id & " SALDO : " & balance
                If Source = "Topup" Then
                    ' In the pending branch the sale is saved before the item lookup, the reverse
                    ' of the success branch.
                    SAVE_Trx("SAVE")

                    txtKodeBarang.Text = txtKodePulsa.Text

                    Sumber = "Mopul"
                    Qty_Multi = 1
                    CEK_BARANG(False)
                    Sumber = "Standard"
                End If
            Else
                data = message
                If Source = "Topup" Then
                    SAVE_Trx("SAVE")
                Else
                    SAVE_Trx("UPDATE")
                End If
                Clear_MopulText()
                GET_Reff()
            End If

        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)

            data = "ERROR" & vbNewLine & ex.Message
        End Try

        ' Focus returns to the item code box on every path, including after an exception.
        txtKodeBarang.Select()

        Result = data

        Return data
    End Function

#Region "Pascabayar"

    ''' <summary>
    ''' Pulls the postpaid price list and rebuilds MopulPricelistPostpaid from it. Returns Nothing
    ''' on success and "ERROR" when the request is refused or an exception occurs.
    ''' </summary>
    Private Function SP_GetPriceListPasca()
        Try
            SP_Load_Config()

            Dim res = SP_Post("/api/price-list/pasca", New Newtonsoft.Json.Linq.JObject(), "pricelist")

            If Not SP_IsOk(res) Then
                MsgBox("Gagal tarik price list pascabayar Server Pulsa: " & SP_ErrorMessage(res), MsgBoxStyle.Critical)
                Return "ERROR"
            End If

            ' The whole table is emptied first, so codes no longer offered by the service
            ' disappear.
            Dim cmd As New SqlCommand()
            With cmd
                .CommandText = "DELETE FROM MopulPricelistPostpaid"
                SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With

            Dim data As Newtonsoft.Json.Linq.JArray = CType(res("data"), Newtonsoft.Json.Linq.JArray)
            For Each j As Newtonsoft.Json.Linq.JToken In data
                Dim p As Newtonsoft.Json.Linq.JObject = CType(j, Newtonsoft.Json.Linq.JObject)
                Dim Code As String = Convert.ToString(p("buyerSkuCode"))
                ' Entries without a buyerSkuCode are skipped. Names are cut to 100 characters, and
                ' an empty name falls back to the code.
                If Code = "" Then Continue For
                Dim Nama As String = SP_Trim(Convert.ToString(p("nama")), 100)
                If Nama = "" Then Nama = Code
                Dim Kategori As String = Convert.ToString(p("kategori"))

                With cmd
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Code", Code)
                    .Parameters.AddWithValue("@Nama", Nama)
                    .Parameters.AddWithValue("@Type", SP_PascaType(Kategori))
                    ' Because the table was just emptied, the EXISTS branch only runs when the
                    ' same code appears twice in one response; the later entry then overwrites the
                    ' earlier one.
                    .CommandText = "IF EXISTS (SELECT Code FROM MopulPricelistPostpaid WHERE Code=@Code) BEGIN UPDATE MopulPricelistPostpaid SET Nama=@Nama,Type=@Type WHERE Code=@Code End Else INSERT INTO MopulPricelistPostpaid(Code,Nama,Type) VALUES(@Code,@Nama,@Type)"
                    SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            Next

            Return Nothing

        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            Return "ERROR"
        End Try
    End Function

    ''' <summary>
    ''' Buckets a category by substring after upper-casing, tested in order, so the first match
    ''' wins. "PDAM" is checked before "PBB", so a category containing both gives "pdam". Any text
    ''' containing "TV" gives "internet", and null or unmatched text gives "pascabayar".
    ''' </summary>
    Private Function SP_PascaType(ByVal Kategori As String) As String
        Dim K As String = (If(Kategori, "")).ToUpper()

        If K.Contains("PDAM") Then Return "pdam"
        If K.Contains("PBB") Then Return "pbb"
        If K.Contains("MULTIFINANCE") OrElse K.Contains("FINANCE") OrElse K.Contains("LEASING") OrElse K.Contains("KREDIT") Then Return "finance"
        If K.Contains("INTERNET") OrElse K.Contains("INDIHOME") OrElse K.Contains("TV") OrElse K.Contains("TELKOM") Then Return "internet"
        Return "pascabayar"
    End Function

    ''' <summary>
    ''' Returns at most Maks characters and turns null into "". For example, ("ABCDEF", 3) gives
    ''' "ABC".
    ''' </summary>
    Private Function SP_Trim(ByVal Teks As String, ByVal Maks As Integer) As String
        Dim Nilai As String = If(Teks, "")
        If Nilai.Length > Maks Then Return Nilai.Substring(0, Maks)
        Return Nilai
    End Function

    ''' <summary>
    ''' Parses a JSON value as Decimal. A missing token, a JSON null or text that does not parse all
    ''' give 0; for example "15000" gives 15000. Decimal.TryParse uses the current culture.
    ''' </summary>
    Private Function SP_ToDec(ByVal Token As Newtonsoft.Json.Linq.JToken) As Decimal
        Dim Hasil As Decimal = 0
        If Token IsNot Nothing AndAlso Token.Type <> Newtonsoft.Json.Linq.JTokenType.Null Then
            Decimal.TryParse(Convert.ToString(Token), Hasil)
        End If
        Return Hasil
    End Function

    ''' <summary>
    ''' Keeps the postpaid reference already in txtReff_ID_Postpaid when it starts with "H2H-" &amp;
    ''' SP_Agen &amp; "-"; otherwise it writes a new one from SP_NewRefId. For example, with SP_Agen
    ''' "A1", "H2H-A1-9" is kept and "REF9" is replaced.
    ''' </summary>
    Private Function SP_EnsurePascaRefId() As String
        Dim Prefix As String = "H2H-" & SP_Agen & "-"
        If String.IsNullOrEmpty(txtReff_ID_Postpaid.Text) OrElse Not txtReff_ID_Postpaid.Text.StartsWith(Prefix) Then
            txtReff_ID_Postpaid.Text = SP_NewRefId()
        End If
        Return txtReff_ID_Postpaid.Text
    End Function

    ''' <summary>
    ''' Loads the postpaid price list only when the service is active and the local table has no
    ''' rows. An existing table is never refreshed here.
    ''' </summary>
    Private Sub SP_EnsurePascaList()
        If Not SP_IsActive() Then Exit Sub
        Try
            Dim dt As New DataTable
            Fungsi.DTCreate("SELECT TOP 1 Code FROM MopulPricelistPostpaid", dt)
            If dt.Rows.Count = 0 Then
                Me.Cursor = Cursors.WaitCursor
                SP_GetPriceListPasca()
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            ' SP_GetPriceListPasca handles its own errors, so this catch mainly covers the table
            ' query; it only resets the cursor.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' True when the code or the selected type contains "BPJS", ignoring case. In that case the
    ''' inquiry adds bulan = 1 to the request.
    ''' </summary>
    Private Function SP_PascaButuhBulan(ByVal Kode As String) As Boolean
        Dim Info As String = (SP_Trim(Kode, 100) & " " & cboTipe.Text).ToUpper()
        Return Info.Contains("BPJS")
    End Function

    ''' <summary>
    ''' Turns one bill JSON object into a one-row table in the column layout used by Save_Postpaid.
    ''' Text fields are cut to 50 characters and the message to 100. response_code is always "00",
    ''' and price equals selling_price.
    ''' </summary>
    Private Function SP_PascaRowDt(ByVal Data As Newtonsoft.Json.Linq.JObject, ByVal RefId As String, ByVal Pesan As String) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("ref_id", GetType(String))
        dt.Columns.Add("tr_id", GetType(String))
        dt.Columns.Add("code", GetType(String))
        dt.Columns.Add("hp", GetType(String))
        dt.Columns.Add("tr_name", GetType(String))
        dt.Columns.Add("period", GetType(String))
        dt.Columns.Add("nominal", GetType(Decimal))
        dt.Columns.Add("admin", GetType(Decimal))
        dt.Columns.Add("denda", GetType(Decimal))
        dt.Columns.Add("response_code", GetType(String))
        dt.Columns.Add("message", GetType(String))
        dt.Columns.Add("price", GetType(Decimal))
        dt.Columns.Add("selling_price", GetType(Decimal))
        dt.Columns.Add("lembar_tagihan", GetType(Integer))
        dt.Columns.Add("datetime", GetType(String))
        dt.Columns.Add("noref", GetType(String))

        Dim Nominal As Decimal = SP_ToDec(Data("nominal"))
        Dim Admin As Decimal = SP_ToDec(Data("adminBiaya"))
        Dim Denda As Decimal = SP_ToDec(Data("denda"))
        Dim Total As Decimal = SP_ToDec(Data("total"))
        ' A missing or non-positive total is rebuilt from its parts. For example, nominal 100000,
        ' adminBiaya 2500 and no denda give 102500.
        If Total <= 0 Then Total = Nominal + Admin + Denda
        Dim Lembar As Integer = 0
        Integer.TryParse(Convert.ToString(Data("lembar")), Lembar)
        ' A missing, unparseable or non-positive lembar count is stored as 1.
        If Lembar <= 0 Then Lembar = 1

        Dim row As DataRow = dt.NewRow()
        row("ref_id") = SP_Trim(RefId, 50)
        row("tr_id") = SP_Trim(Convert.ToString(Data("trId")), 50)
        row("code") = SP_Trim(Convert.ToString(Data("buyerSkuCode")), 50)
        row("hp") = SP_Trim(Convert.ToString(Data("customerNo")), 50)
        row("tr_name") = SP_Trim(Convert.ToString(Data("namaPelanggan")), 50)
        row("period") = SP_Trim(Convert.ToString(Data("periode")), 50)
        row("nominal") = Nominal
        row("admin") = Admin
        row("denda") = Denda
        row("response_code") = "00"
        row("message") = SP_Trim(Pesan, 100)
        row("price") = Total
        row("selling_price") = Total
        row("lembar_tagihan") = Lembar
        row("datetime") = ""
        row("noref") = SP_Trim(Convert.ToString(Data("noref")), 50)
        dt.Rows.Add(row)
        Return dt
    End Function

    ''' <summary>
    ''' Asks the service for a bill and returns the one-row result table, or Nothing on any failure.
    ''' On success it saves the row with Save_Postpaid and opens Postpaid_Result over grpSales for
    ''' that trId and refId.
    ''' </summary>
    Private Function SP_InquiryPasca(ByVal CODE As String) As DataTable
        ' Cleared first so every early return and the catch path give Nothing.
        InquiryResult = Nothing
        Try
            SP_Load_Config()

            ' Customer numbers shorter than 3 characters are rejected before any request is sent.
            If Len(txtNumber.Text) < 3 Then
                MsgBox("Nomor Pelanggan Salah", MsgBoxStyle.OkOnly)
                Return Nothing
            End If

            Dim refId As String = SP_EnsurePascaRefId()

            Dim req As New Newtonsoft.Json.Linq.JObject()
            req("refId") = refId
            req("buyerSkuCode") = CODE
            req("customerNo") = txtNumber.Text
            If SP_PascaButuhBulan(CODE) Then req("bulan") = 1

            Dim res = SP_Post("/api/bill", req, refId)

            If Not SP_IsOk(res) Then
                Dim ms As String = SP_ErrorMessage(res)
                RTBResponse.Text = ms
                RTBResponse.BringToFront()
                MsgBox("Gagal tanya tagihan: " & ms, MsgBoxStyle.Exclamation)
                Return Nothing
            End If

            Dim d As Newtonsoft.Json.Linq.JObject = CType(res("data"), Newtonsoft.Json.Linq.JObject)
            Dim dt As DataTable = SP_PascaRowDt(d, refId, Convert.ToString(d("message")))
            InquiryResult = dt
            Save_Postpaid(dt)

            With Postpaid_Result
                .CODE = Convert.ToString(d("buyerSkuCode"))
                .Text = "INQUIRY " & cboTipe.Text
                .str_id = Convert.ToString(d("trId"))
                .Location = grpSales.Location
                .Show()
                .BringToFront()
                .Read_MoPulPostpaid(Convert.ToString(d("trId")), refId)
            End With

        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            InquiryResult = Nothing
            RTBResponse.Text = "KONEKSI ERROR"
        End Try
        Return InquiryResult
    End Function

    ''' <summary>
    ''' Pays a bill that was inquired earlier, identified only by its reference. Returns "SUKSES",
    ''' "PENDING", the service's error text or "KONEKSI ERROR", and returns Nothing when no
    ''' reference is given.
    ''' </summary>
    Public Function SP_PayPasca(ByVal tr_id As String, ByVal ref_id_pending As String) As String
        If String.IsNullOrEmpty(ref_id_pending) Then
            MsgBox("Ref_ID NOT Found", MsgBoxStyle.OkOnly)
            Return Nothing
        End If
        Try
            SP_Load_Config()

            Dim req As New Newtonsoft.Json.Linq.JObject()
            req("refId") = ref_id_pending

            Dim res = SP_Post("/api/pascabayar", req, ref_id_pending)

            If Not SP_IsOk(res) Then
                ' A refused payment is recorded through Save_Pending_Postpaid with its error text
                ' cut to 100 characters.
                PaymentResponse = SP_ErrorMessage(res)
                Save_Pending_Postpaid(ref_id_pending, SP_Trim(PaymentResponse, 100))
                Return PaymentResponse
            End If

            Return SP_PascaStatusFlow(CType(res("data"), Newtonsoft.Json.Linq.JObject), ref_id_pending)

        Catch ex As Exception
            ' On an exception nothing is saved; only the response text is set.
            PaymentResponse = "KONEKSI ERROR"
            Return PaymentResponse
        End Try
    End Function

    ''' <summary>
    ''' Re-checks a postpaid payment. When the server has no record of it, the result is "PENDING"
    ''' and is saved that way. Other refusals only return the error text and save nothing.
    ''' </summary>
    Public Function SP_CekStatusPasca(ByVal ref_id As String) As String
        If String.IsNullOrEmpty(ref_id) Then
            MsgBox("Ref_ID NOT Found", MsgBoxStyle.OkOnly)
            Return Nothing
        End If
        Try
            SP_Load_Config()

            Dim req As New Newtonsoft.Json.Linq.JObject()
            req("refId") = ref_id

            Dim res = SP_Post("/api/check-status-pasca", req, ref_id)

            If Not SP_IsOk(res) Then
                If SP_ErrorCode(res) = "TRANSACTION_NOT_FOUND" Then
                    PaymentResponse = "PENDING"
                    Save_Pending_Postpaid(ref_id, "PENDING")
                Else
                    PaymentResponse = SP_ErrorMessage(res)
                End If
                Return PaymentResponse
            End If

            Return SP_PascaStatusFlow(CType(res("data"), Newtonsoft.Json.Linq.JObject), ref_id)

        Catch ex As Exception
            PaymentResponse = "KONEKSI ERROR"
            Return PaymentResponse
        End Try
    End Function

    ''' <summary>
    ''' Shared end step for payment and status check. "Sukses" and "Pending" store a full row
    ''' through Save_Postpaid, marked "PAYMENT SUCCESS" or "PENDING". Any other status stores only
    ''' the message through Save_Pending_Postpaid, with "TRANSAKSI GAGAL" used when the message is
    ''' empty.
    ''' </summary>
    Private Function SP_PascaStatusFlow(ByVal Data As Newtonsoft.Json.Linq.JObject, ByVal RefId As String) As String
        Dim st As String = Convert.ToString(Data("status"))
        If st = "Sukses" Then
            PaymentResponse = "SUKSES"
            Save_Postpaid(SP_PascaRowDt(Data, RefId, "PAYMENT SUCCESS"))
        ElseIf st = "Pending" Then
            PaymentResponse = "PENDING"
            Save_Postpaid(SP_PascaRowDt(Data, RefId, "PENDING"))
        Else
            PaymentResponse = SP_Trim(Convert.ToString(Data("message")), 100)
            If PaymentResponse = "" Then PaymentResponse = "TRANSAKSI GAGAL"
            Save_Pending_Postpaid(RefId, PaymentResponse)
        End If
        Return PaymentResponse
    End Function

#End Region


#End Region


#Region "Save Penjualan"

    ''' <summary>
    ''' Empties the cached dtJualHead and deletes the head row of the current invoice number.
    ''' </summary>
    Public Sub DELETE_JualHead()
        GlobalVariable.dtJualHead.Clear()
        GlobalVariable.cmdJualHead = New SqlCommand
        With GlobalVariable.cmdJualHead
            .CommandType = CommandType.Text
            .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)
            .CommandText = "Delete From JualHead Where NoFaktur=@NoFaktur"
            SQL_Safe.ExecuteNonQuerySafe(GlobalVariable.cmdJualHead, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        End With
    End Sub

    ''' <summary>
    ''' Sets Status_Trx to "OK" only when the invoice has saved detail rows; otherwise Status_Trx
    ''' keeps its previous value.
    ''' </summary>
    Sub CEK_DETAIL()
        ' Single quotes in the invoice number are doubled before it is placed in the query text.
        GlobalVariable.strSQLJualDetail = "Select * From JualDetail Where NoFak='" & Replace(txtNoFak.Text, "'", "''") & "'"
        SELECT_JualDetail()
        If GlobalVariable.dtJualDetail.Rows.Count > 0 Then Status_Trx = "OK"
    End Sub

    ''' <summary>
    ''' Inserts or updates the JualHead row for txtNoFak and returns True when the statement
    ''' affected rows. Date and number conversions of the form fields run outside the inner Try, so
    ''' bad input there throws to the caller instead of returning False.
    ''' </summary>
    Private Function UPSERT_HEAD() As Boolean
        Dim cmd As New SqlCommand

        With cmd
            .Parameters.Clear()

            .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)

            Dim Tanggal As Date = Convert.ToDateTime(lblDate.Text)

            .Parameters.AddWithValue("@TglFaktur", Tanggal)

            ' An unpaid balance sets the due date to the invoice date plus My.Settings.JT_POS
            ' days; for example, JT_POS = 30 gives a due date 30 days after the invoice date.
            ' Otherwise the due date equals the invoice date.
            If CDbl(txtSisa.Text) > 0 Then
                Dim JTempo As Date = DateAdd(DateInterval.Day, My.Settings.JT_POS, Tanggal)
                .Parameters.AddWithValue("@JTempo", JTempo)
            Else
                .Parameters.AddWithValue("@JTempo", Tanggal)
            End If

            ' An empty customer code is saved as "000", and an empty salesman as "-".
            If txtKode_C.Text = "" Then
                .Parameters.AddWithValue("@Customer", "000")
            Else
                .Parameters.AddWithValue("@Customer", txtKode_C.Text)
            End If

            .Parameters.AddWithValue("@Total", CDec(txtTotal.Text))
            .Parameters.AddWithValue("@Discount", CDec(txtTotalDisc.Text))
            .Parameters.AddWithValue("@Bayar", CDec(txtBayar.Text))
            .Parameters.AddWithValue("@Sisa", CDec(txtSisa.Text))
            .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
            .Parameters.AddWithValue("@SalesType", "POS")

            ' A zero or negative Sisa marks the invoice as paid.
            If CDbl(txtSisa.Text) > 0 Then
                .Parameters.AddWithValue("@Lunas", False)
            Else
                .Parameters.AddWithValue("@Lunas", True)
            End If

            If cboSalesman.Text <> "" Then
                .Parameters.AddWithValue("@Salesman", cboSalesman.Text)
            Else
                .Parameters.AddWithValue("@Salesman", "-")
            End If

            .Parameters.AddWithValue("@Disc_Akhir", Payment.DiscIDR)
            .Parameters.AddWithValue("@Charge", Payment.ChargeIDR)
            ' The cash account falls back from Kas_ID to MDI_Parent.Kas, then to "".
            .Parameters.AddWithValue("@Kas_ID", If(Kas_ID IsNot Nothing, Kas_ID, If(MDI_Parent.Kas, "")))

            ' @Sisa fills both Sisa and Sisa_Faktur, so on save the invoice remainder starts equal
            ' to the unpaid balance.
            .CommandText = "IF EXISTS (SELECT 1 FROM JualHead WHERE NoFaktur=@NoFaktur) " &
                           "BEGIN UPDATE JualHead SET TglFaktur=@TglFaktur,JTempo=@JTempo,Customer=@Customer," &
                           "Total=@Total,Discount=@Discount,Bayar=@Bayar,Sisa=@Sisa,Jurnal_ID=@Jurnal_ID," &
                           "SalesType=@SalesType,Lunas=@Lunas,Sisa_Faktur=@Sisa,Salesman=@Salesman," &
                           "Kas_ID=@Kas_ID,Disc_Akhir=@Disc_Akhir,Charge=@Charge WHERE NoFaktur=@NoFaktur END " &
                           "ELSE BEGIN INSERT INTO JualHead (NoFaktur,TglFaktur,JTempo,Customer,Total,Discount," &
                           "Bayar,Sisa,Jurnal_ID,SalesType,Lunas,Sisa_Faktur,Salesman,Kas_ID,Disc_Akhir,Charge) " &
                           "VALUES (@NoFaktur,@TglFaktur,@JTempo,@Customer,@Total,@Discount,@Bayar,@Sisa," &
                           "@Jurnal_ID,@SalesType,@Lunas,@Sisa,@Salesman,@Kas_ID,@Disc_Akhir,@Charge) END"

            Dim Conn As SqlConnection = Nothing
            Try
                Conn = GlobalVariable.CONN.Open()
                .Connection = Conn
                Dim affectedRows As Integer = .ExecuteNonQuery()
                ' The connection is closed on both the success and error paths before returning.
                If Conn.State = ConnectionState.Open Then Conn.Close()
                Return affectedRows > 0
            Catch ex As Exception
                If Conn IsNot Nothing AndAlso Conn.State = ConnectionState.Open Then Conn.Close()
                Fungsi.HandleError(ex, .CommandText, System.Reflection.MethodBase.GetCurrentMethod().Name, True)
                Return False
            End Try
        End With
    End Function


    Sub INS_DETAIL()
        Try
            GlobalVariable.cmdJualDetail = New SqlCommand

            With GlobalVariable.cmdJualDetail

                .Parameters.AddWithValue("@NoFak", txtNoFak.Text)

                .CommandText = "DELETE FROM JualDetail WHERE NoFak=@NoFak"
                SQL_Safe.ExecuteNonQuerySafe(GlobalVariable.cmdJualDetail, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                ' DISTINCT collapses temp rows that are identical in every copied column into one
                ' detail row.
                .CommandText = "INSERT INTO JualDetail(NoFak,Idx,TglFak,Jenis,KodeBrg,HPP,Harga,Discount,Qty,SubHPP,SubTotal,SubDiscount,UserID,Lokasi,BKP,Point_Enabled,Satuan2,Konversi) SELECT DISTINCT NoFak,Idx,TglFak,Jenis,KodeBrg,HPP,Harga,Discount,Qty,SubHPP,SubTotal,SubDiscount,UserID,Lokasi,BKP,Point_Enabled,Satuan2,Konversi FROM JualDetailTemp WHERE NoFak=@NoFak"
                SQL_Safe.ExecuteNonQuerySafe(GlobalVariable.cmdJualDetail, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                .CommandText = "DELETE FROM Sales_Ongkos_Kerja WHERE NoTrx=@NoFak"
                SQL_Safe.ExecuteNonQuerySafe(GlobalVariable.cmdJualDetail, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                ' SELECT * copies columns by position, so Sales_Ongkos_Kerja_Temp must keep the
                ' same column order as Sales_Ongkos_Kerja.
                .CommandText = "INSERT INTO Sales_Ongkos_Kerja SELECT * FROM Sales_Ongkos_Kerja_Temp WHERE NoTrx=@NoFak"
                SQL_Safe.ExecuteNonQuerySafe(GlobalVariable.cmdJualDetail, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

            End With

        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Removes the current invoice's rows from both temp tables, JualDetailTemp and
    ''' Sales_Ongkos_Kerja_Temp, which are the sources INS_DETAIL copies from.
    ''' </summary>
    Public Sub DELL_ALL_JualDetailTemp()
        cmdJualDetailTemp = New SqlCommand

        With cmdJualDetailTemp
            Try
                .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
                .CommandText = "DELETE FROM JualDetailTemp WHERE NoFak=@NoFak"
                SQL_Safe.ExecuteNonQuerySafe(cmdJualDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "DELETE FROM Sales_Ongkos_Kerja_Temp WHERE NoTrx=@NoFak"
                SQL_Safe.ExecuteNonQuerySafe(cmdJualDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With

    End Sub

End Class
