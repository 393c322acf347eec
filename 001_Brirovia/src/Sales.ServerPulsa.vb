' Handles the PPOB (phone credit, electricity, e-wallet and bill payment) side of the Sales form
' when the provider is Server Pulsa. The category buttons fill cboTypeSource and rebind cboTipe,
' either from a fixed list of prepaid names or from rows of MopulPricelistPostpaid. The text of
' the selected type then decides the labels, the button caption and whether a product code is
' needed. SP_Load_Config must fill SP_Url, SP_Agen and SP_Akses before SP_Post builds a client
' from them, so the balance and price-list routines call it first. The top-up flow resolves a SKU
' from the local MoPulPriceList table filled by SP_GetPriceList, then runs CEK_HARGA and Topup.
Imports System.IO
Imports DevComponents.DotNetBar
Imports System.Data.Common
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Net.Sockets
Imports ExcelLibrary
Imports ExcelLibrary.SpreadSheet
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Threading
Imports MessagingToolkit.QRCode.Codec
Imports System.Media
Imports System.Threading.Thread
Imports GenCode128
Imports System.Data.SqlTypes
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class Sales
    Inherits DevComponents.DotNetBar.Office2007Form

    'PPOB
    'Integrasi Server Pulsa 2.0 (H2H) -- basis URL + kredensial.

    Private Sub cboTipe_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTipe.TextChanged, cboTipe.SelectedIndexChanged, cboTipe.DisplayMemberChanged
        ' Labels are chosen by exact, case-sensitive match on the displayed text, so these
        ' literals must equal the display names added in btnPrabayar_Click. The "PLN Pasca Bayar"
        ' branch sets only lblPhone, so lblKodePulsa keeps whatever text the previous type gave
        ' it.
        txtNumber.Enabled = True
        If cboTipe.Text = "Pulsa/Data" Then
            lblPhone.Text = "No. HP"
            lblKodePulsa.Text = "Kode Pulsa"
        ElseIf cboTipe.Text = "PLN Prepaid" Then
            lblPhone.Text = "No.Meter/ID.PEL"
            lblKodePulsa.Text = "Nominal"
        ElseIf cboTipe.Text = "PLN Pasca Bayar" Then
            lblPhone.Text = "ID PEL/No.Meter"
        ElseIf cboTipe.Text = "Mandiri E-Toll" Then
            lblPhone.Text = "No.HP/No.Kartu E-Toll Mandiri"
            lblKodePulsa.Text = "Nominal"
        Else
            lblPhone.Text = "Nomor HP/Pelanggan"
            lblKodePulsa.Text = "Nominal"
        End If

        ' These eight names are the same set as in SP_TipePrabayar. They get "Beli" and an
        ' editable code field. Any other item, including every Nama loaded from
        ' MopulPricelistPostpaid, gets "Cek Tagihan" with the code field disabled, because only
        ' the customer number is sent for inquiry.
        If cboTipe.Text = "Pulsa/Data" _
            Or cboTipe.Text = "PLN Prepaid" _
            Or cboTipe.Text = "Mandiri E-Toll" _
            Or cboTipe.Text = "DANA" _
            Or cboTipe.Text = "OVO" _
            Or cboTipe.Text = "GoPay" _
            Or cboTipe.Text = "GoPay Khusus Driver" _
            Or cboTipe.Text = "Shopee Pay" Then
            btnTopup.Text = "Beli"
            txtKodePulsa.Enabled = True
        Else
            btnTopup.Text = "Cek Tagihan"
            txtKodePulsa.Enabled = False
        End If
    End Sub

    Private Sub txtPhoneNumber_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumber.KeyDown
        ' Enter on an empty number does nothing. Otherwise it moves focus to the product code so
        ' the sale can be done from the keyboard.
        If (e.KeyCode = Keys.Enter) And txtNumber.Text <> "" Then 'user has hit the enter key
            txtKodePulsa.Select()
        End If
    End Sub

    Private Sub txtKodePulsa_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodePulsa.KeyDown
        ' Enter with a code fills in for a click on btnTopup, completing the keyboard path:
        ' number, Enter, code, Enter.
        If (e.KeyCode = Keys.Enter) And txtKodePulsa.Text <> "" Then 'user has hit the enter key
            btnTopup.PerformClick()
        End If
    End Sub

    Private Sub txtPhoneNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumber.TextChanged
        ' On every keystroke SP is given its port name from settings, opened if closed, written to
        ' and closed again. With text it writes a form feed (Chr(12)) and then the number as a
        ' line; when the box is emptied it writes only the form feed.
        If txtNumber IsNot Nothing AndAlso txtNumber.Text <> "" Then
            Try
                If SP IsNot Nothing Then
                    With SP
                        .PortName = My.Settings.Port_Name
                        If .IsOpen = False Then .Open()
                        .Write(Chr(12))
                        .WriteLine(txtNumber.Text)
                        If .IsOpen = True Then .Close()
                    End With
                End If
            Catch ex As Exception
                ' Any error is swallowed after closing SP if it is still open, so typing a number
                ' is never interrupted by a failure here.
                If SP IsNot Nothing AndAlso SP.IsOpen Then SP.Close()
            End Try
        Else
            Try
                If SP IsNot Nothing Then
                    With SP
                        .PortName = My.Settings.Port_Name
                        If .IsOpen = False Then .Open()
                        .Write(Chr(12))
                        If .IsOpen = True Then .Close()
                    End With
                End If
            Catch ex As Exception
                If SP IsNot Nothing AndAlso SP.IsOpen Then SP.Close()
            End Try
        End If
    End Sub

    Public Sub OpenPanduanEmbedded()
        Try
            ' The guide is expected at "<application base directory>\.Panduan\Sales.html". A
            ' missing file gives a warning and no viewer.
            Dim filePath As String = System.IO.Path.Combine(System.IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, ".Panduan"), "Sales.html")
            If Not System.IO.File.Exists(filePath) Then
                MessageBox.Show("File panduan tidak ditemukan:" & vbCrLf & filePath, "Panduan", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If

            ' The viewer is shown modally and disposed when its dialog closes.
            Using viewer As New PanduanViewer()
                viewer.LoadFile(filePath)
                viewer.ShowDialog()
            End Using
        Catch ex As Exception
            Try
                ' If the embedded viewer throws, the same file is handed to the shell to open with
                ' its associated program. The error box appears only when that also fails.
                Process.Start(System.IO.Path.Combine(System.IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, ".Panduan"), "Sales.html"))
            Catch
                MessageBox.Show("Tidak dapat membuka file panduan.", "Panduan", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Try
    End Sub

    Private Sub btnDeposit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeposit.Click
        Try
            ' The deposit form is modal with this form as owner and is disposed after it closes; a
            ' failure to open it is reported with its message.
            Using DepositForm As New SP_DepositSaldo()
                DepositForm.ShowDialog(Me)
            End Using
        Catch ex As Exception
            MsgBox("Tidak bisa membuka setor saldo: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub cboTipe_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTipe.SelectedIndexChanged
        ' This also runs on SelectedIndexChanged, alongside cboTipe_TextChanged. Its only job is
        ' to move focus to the number field after a new type is picked.
        txtNumber.Select()
    End Sub

    Private Sub btnPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPay.Click
        ' Postpaid_List is used through its default instance, so repeated clicks show and raise
        ' the same window rather than new ones.
        With Postpaid_List
            .Show()
            .Focus()
            .BringToFront()
        End With
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The status timer is stopped before the fields are cleared. Fresh inquiry and transaction
        ' references are then fetched for the next sale.
        TimerCekStatus.Stop()
        Clear_MopulText()
        GET_Reff_Inquiry()
        GET_Reff()
    End Sub

    Private Sub btnReload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReload.Click
        ' The wait cursor covers the whole price-list reload and is set back to default
        ' afterwards.
        Me.Cursor = Cursors.WaitCursor 'tampilin si tmpat nunggu muter muter tuh
        GetPriceList()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnPrabayar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrabayar.Click
        'Listing Tipe Produk PPOB
        cboTypeSource.Clear()
        ' Key is the internal code and Value is the shown text. The shown texts are matched as
        ' literals in cboTipe_TextChanged and SP_TipePrabayar, so a rename must be made in all
        ' three places.
        cboTypeSource.Add("PulsaData", "Pulsa/Data")
        cboTypeSource.Add("PLN", "PLN Prepaid")
        cboTypeSource.Add("E-Toll", "Mandiri E-Toll")
        cboTypeSource.Add("dana", "DANA")
        cboTypeSource.Add("ovo", "OVO")
        cboTypeSource.Add("go", "GoPay")
        cboTypeSource.Add("godv", "GoPay Khusus Driver")
        cboTypeSource.Add("shopeepay", "Shopee Pay")
        With cboTipe
            ' Clearing DataSource first forces the combo to rebind to the refilled list. Setting
            ' SelectedIndex to 0 selects the first item and fires the type handlers.
            .DataSource = Nothing
            .DataSource = New BindingSource(cboTypeSource, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With
    End Sub

    Private Sub btnPascaBayar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPascaBayar.Click
        cboTypeSource.Clear()
        ' SP_EnsurePascaList runs before each query on MopulPricelistPostpaid. Code becomes the
        ' combo value that SP_Topup_Click_Flow passes to Inquiry_Postpaid, and Nama is what the
        ' user sees.
        SP_EnsurePascaList()
        Dim DTList As New DataTable
        DTCreate("SELECT Code,Nama FROM MopulPricelistPostpaid WHERE Type='pascabayar' Order By Nama ASC", DTList)
        For Each row As DataRow In DTList.Rows
            cboTypeSource.Add(
                row("Code"),
                row("Nama")
            )
        Next
        With cboTipe
            .DataSource = Nothing
            .DataSource = New BindingSource(cboTypeSource, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With
    End Sub

    Private Sub btnInternetTV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInternetTV.Click
        cboTypeSource.Clear()
        SP_EnsurePascaList()
        Dim DTList As New DataTable
        ' Internet and TV products share one menu through the OR filter and are sorted together by
        ' name.
        DTCreate("SELECT Code,Nama FROM MopulPricelistPostpaid WHERE Type='internet' OR Type='tv' Order By Nama ASC", DTList)
        For Each row As DataRow In DTList.Rows
            cboTypeSource.Add(
                row("Code"),
                row("Nama")
            )
        Next
        With cboTipe
            .DataSource = Nothing
            .DataSource = New BindingSource(cboTypeSource, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With
    End Sub

    Private Sub btnFinance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinance.Click
        cboTypeSource.Clear()
        SP_EnsurePascaList()
        Dim DTList As New DataTable
        DTCreate("SELECT Code,Nama FROM MopulPricelistPostpaid WHERE Type='finance' Order By Nama ASC", DTList)
        For Each row As DataRow In DTList.Rows
            cboTypeSource.Add(
                row("Code"),
                row("Nama")
            )
        Next
        With cboTipe
            .DataSource = Nothing
            .DataSource = New BindingSource(cboTypeSource, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With
    End Sub

    Private Sub btnPDAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPDAM.Click
        cboTypeSource.Clear()
        SP_EnsurePascaList()
        Dim DTList As New DataTable
        DTCreate("SELECT Code,Nama FROM MopulPricelistPostpaid WHERE Type='pdam' Order By Nama ASC", DTList)
        For Each row As DataRow In DTList.Rows
            cboTypeSource.Add(
                row("Code"),
                row("Nama")
            )
        Next
        With cboTipe
            .DataSource = Nothing
            .DataSource = New BindingSource(cboTypeSource, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With
    End Sub

    Private Sub btnPBB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPBB.Click
        cboTypeSource.Clear()
        SP_EnsurePascaList()
        Dim DTList As New DataTable
        DTCreate("SELECT Code,Nama FROM MopulPricelistPostpaid WHERE Type='pbb' Order By Nama ASC", DTList)
        ' Unlike the other category buttons, the binding here is guarded. If no PBB rows exist,
        ' the error from selecting index 0 of an empty list is caught and an unavailable message
        ' is shown.
        Try
            For Each row As DataRow In DTList.Rows

                cboTypeSource.Add(
                    row("Code"),
                    row("Nama")
                )
            Next
            With cboTipe
                .DataSource = Nothing
                .DataSource = New BindingSource(cboTypeSource, Nothing)
                .DisplayMember = "Value"
                .ValueMember = "Key"
                .SelectedIndex = 0
            End With
        Catch ex As Exception
            MsgBox("Produk Gagal dimuat/Tidak Tersedia", vbInformation)
        End Try
    End Sub

    Private Function SP_IsActive() As Boolean
        ' Exact, case-sensitive comparison with the stored provider name.
        Return My.Settings.ProviderPPOB = "Server Pulsa"
    End Function

    Private Sub SP_Load_Config()
        Dim m As String = My.Settings.ServerPulsaURL
        ' An empty or missing URL falls back to the default host. Trailing slashes are removed;
        ' every path given to SP_Post here begins with "/".
        If m Is Nothing OrElse m.Trim() = "" Then m = "https://h2h-server.example"
        SP_Url = m.Trim().TrimEnd("/"c)
        Dim a As String = ""
        Dim k As String = ""
        ' Credentials read by BacaKredensialDariSystem take precedence. Settings are used only
        ' when it returns False, and then the agent code is null-guarded and trimmed while the
        ' access key is used as stored.
        If SP_Client.BacaKredensialDariSystem(a, k) Then
            SP_Agen = a
            SP_Akses = k
        Else
            SP_Agen = If(My.Settings.ServerPulsaKodeAgen, "").Trim()
            SP_Akses = My.Settings.ServerPulsaKodeAkses
        End If
    End Sub

    Private Function SP_IsOk(Env As JObject) As Boolean
        Return SP_Client.IsOk(Env)
    End Function
    Private Function SP_ErrorCode(Env As JObject) As String
        Return SP_Client.ErrorCode(Env)
    End Function
    Private Function SP_ErrorMessage(Env As JObject) As String
        Return SP_Client.ErrorMessage(Env)
    End Function

    Private Function SP_Post(Path As String, Body As JObject, Tambahan As String) As JObject
        ' A new SP_Client is built on each call from the current SP_Url, SP_Agen and SP_Akses.
        ' Those fields must already be loaded, which is why the callers here run SP_Load_Config
        ' first.
        Return New SP_Client(SP_Url, SP_Agen, SP_Akses).Post(Path, Body, Tambahan)
    End Function

    Private Function SP_NewRefId() As String
        Return SP_Client.NextRefId(SP_Agen)
    End Function

    Private Function SP_EnsureRefId() As String
        ' A reference already carrying "H2H-<agent>-" (for agent A1, "H2H-A1-") is kept, so
        ' repeating the same transaction reuses its ID. An empty reference or one with another
        ' prefix is replaced by a new ID, which is also written to txtReff_ID.
        Dim prefiks As String = "H2H-" & SP_Agen & "-"
        If String.IsNullOrEmpty(txtReff_ID.Text) OrElse Not txtReff_ID.Text.StartsWith(prefiks) Then
            txtReff_ID.Text = SP_NewRefId()
        End If
        Return txtReff_ID.Text
    End Function

    Private Function SP_CheckBalance() As String
        Try
            SP_Load_Config()
            Dim Env As JObject = SP_Post("/api/cek-saldo", New JObject(), "depo")
            If SP_IsOk(Env) Then
                Dim Sal As Decimal = 0
                ' A missing or non-numeric saldo leaves 0. The value is shown with thousands
                ' grouping, e.g. 1250000 becomes "1,250,000" under an en-US culture.
                Decimal.TryParse(Convert.ToString(Env("data")("saldo")), Sal)
                Return Format(Sal, "###,##0")
            End If
            ' Failures come back as text starting with "ERROR" and a line break rather than as an
            ' exception. Callers must check that prefix instead of parsing a number.
            Return "ERROR" & vbCrLf & SP_ErrorMessage(Env)
        Catch ex As Exception
            Return "ERROR" & vbCrLf & ex.Message
        End Try
    End Function

    Private Function SP_HitungHarga(Tipe As String, HPP As Double) As Double
        ' A null type falls to the last case. Pulsa, data and PLN add a flat amount. E-money
        ' rounds HPP up to a multiple of 500 and then adds a flat amount: HPP 10,200 with
        ' upselling 1,000 gives 21×500 = 10,500 plus 1,000 = 11,500. Other types add a percentage
        ' and round up to 1,000: 10,200 at 2% gives 10,404, which becomes 11,000.
        Select Case If(Tipe, "").ToUpper()
            Case "PULSA", "DATA"
                Return HPP + Convert.ToDouble(My.Settings.PulsaUpselling)
            Case "PLN"
                Return HPP + Convert.ToDouble(My.Settings.PLNUpselling)
            Case "E-TOLL", "ETOLL", "EMONEY", "E-MONEY", "E MONEY"
                Return ((Math.Ceiling(HPP / 500)) * 500) + Convert.ToDouble(My.Settings.EMoneyUpselling)
            Case Else
                Return (Math.Ceiling((HPP + HPP * Convert.ToDouble(My.Settings.OtherUpselling) / 100) / 1000) * 1000)
        End Select
    End Function

    ''' <summary>
    ''' Declared without a return type, so it returns Object: Nothing on success, "ERROR" after a
    ''' provider or runtime failure.
    ''' </summary>
    Private Function SP_GetPriceList()
        Try
            SP_Load_Config()
            Dim Env As JObject = SP_Post("/api/price-list", New JObject(), "pricelist")
            If Not SP_IsOk(Env) Then
                MsgBox("Gagal tarik price list Server Pulsa: " & SP_ErrorMessage(Env), MsgBoxStyle.Critical)
                Return "ERROR"
            End If
            Dim sqlcmd As New SqlCommand
            With sqlcmd
                ' The whole local price list is deleted before reinserting. If the loop fails
                ' partway, the table keeps only the rows inserted before the failure.
                .CommandText = "DELETE FROM MoPulPriceList"
                SQL_Safe.ExecuteNonQuerySafe(sqlcmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            ' data must be an array of objects; any other shape makes the cast throw, and the
            ' outer Catch handles it.
            For Each it As JObject In CType(Env("data"), JArray)
                Dim SKU As String = Convert.ToString(it("buyerSkuCode"))
                Dim t As String = Convert.ToString(it("kategori"))
                Dim Nomi As String = Convert.ToString(it("nama"))
                Dim [Operator] As String = Convert.ToString(it("operator"))
                ' An empty operator falls back to the category, so the LIKE lookup in
                ' SP_ResolveSku can still find the row.
                If String.IsNullOrEmpty([Operator]) Then [Operator] = t
                ' The name is cut to 70 characters. The same text is stored as Nominal and later
                ' as Barang.Nama.
                If Nomi.Length > 70 Then Nomi = Nomi.Substring(0, 70)
                Dim MasaAktif As String = ""
                Dim Desk As String = SP_Auth.BersihDeskripsi(Convert.ToString(it("deskripsi")), 300)
                Dim HPP As Double = 0
                ' An unparsable price leaves HPP at 0, so Harga is the markup applied to zero.
                Double.TryParse(Convert.ToString(it("hargaJual")), HPP)
                Dim Harga As Double = SP_HitungHarga(t, HPP)
                With sqlcmd
                    ' One command is reused for every item, so its parameters are cleared each
                    ' time. @NamaBrg is added here but only the Barang statement below refers to
                    ' it.
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Kode", SKU)
                    .Parameters.AddWithValue("@Operator", [Operator])
                    .Parameters.AddWithValue("@Nominal", Nomi)
                    .Parameters.AddWithValue("@HPP", HPP)
                    .Parameters.AddWithValue("@Harga", Harga)
                    .Parameters.AddWithValue("@Tipe", t)
                    .Parameters.AddWithValue("@MasaAktif", MasaAktif)
                    .Parameters.AddWithValue("@Deskripsi", Desk)
                    .Parameters.AddWithValue("@NamaBrg", Nomi)
                    .CommandText = "INSERT INTO MoPulPriceList(Kode,Operator,Nominal,HPP,Harga,Tipe,MasaAktif,Deskripsi) VALUES(@Kode,@Operator,@Nominal,@HPP,@Harga,@Tipe,@MasaAktif,@Deskripsi)"
                    SQL_Safe.ExecuteNonQuerySafe(sqlcmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    Dim qBrg As String
                    ' Upsert into Barang keyed by Kode. An existing item is overwritten and a
                    ' missing one is inserted with the same values: Jenis 1000, consignor 'MoPul',
                    ' zero stock and discount, and Harga copied into all three selling-price
                    ' columns, so each SKU can be sold as a normal item.
                    qBrg = "IF EXISTS (SELECT Kode FROM Barang WHERE Kode=@Kode) BEGIN " &
                           "UPDATE Barang SET Nama=@NamaBrg,Jenis=1000,Satuan='Unit',Satuan_G=0,HPP=@HPP,Harga_G=@Harga,Harga=@Harga,Stock_A=0,Disc=0,Status=1, Stock_Minimum=0, Consignor='MoPul',Stocked=0,BKP=0,Gambar='-',Harga_GS=@Harga,Point_Enabled=0 WHERE Kode=@Kode End Else " &
                           "INSERT INTO Barang(Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Harga_GS,Point_Enabled)" &
                           "VALUES (@Kode,@NamaBrg,1000,'Unit',0,@HPP,@Harga,@Harga,0,0,1,0,'MoPul',0,0,'-',@Harga,0)"
                    .CommandText = qBrg
                    SQL_Safe.ExecuteNonQuerySafe(sqlcmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            Next
            ' Custom entries are added and the postpaid list is refreshed only after every prepaid
            ' row has been written.
            Add_Custom_Pricelist()
            SP_GetPriceListPasca()
            Return Nothing
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
            Return "ERROR"
        End Try
    End Function

    Private Function SP_TipePrabayar(Tipe As String) As Boolean
        ' Case-sensitive match on the shown text, the same set used to caption btnTopup as "Beli".
        Select Case Tipe
            Case "Pulsa/Data", "PLN Prepaid", "Mandiri E-Toll", "DANA", "OVO", "GoPay", "GoPay Khusus Driver", "Shopee Pay"
                Return True
            Case Else
                Return False
        End Select
    End Function

    Private Function SP_OperatorUntukTipe(Tipe As String) As String
        Return SP_SkuResolver.OperatorUntukTipe(Tipe)
    End Function

    Private Function SP_BrandFromPhone(Nomor As String) As String
        Return SP_SkuResolver.BrandFromPhone(Nomor)
    End Function

    Private Function SP_NominalRupiah(Input As String) As Long
        Return SP_SkuResolver.NominalRupiah(Input)
    End Function

    Private Function SP_SkuExists(Kode As String) As Boolean
        If String.IsNullOrEmpty(Kode) Then Return False
        Dim DT As New DataTable
        ' Single quotes are doubled so the code can sit inside the SQL string literal.
        DTCreate("SELECT TOP 1 Kode FROM MoPulPriceList WHERE Kode='" & Kode.Replace("'", "''") & "'", DT)
        Return DT.Rows.Count > 0
    End Function

    Private Function SP_ResolveSku(Tipe As String, Input As String) As String
        ' The operator comes from the selected type. If that yields none, it is guessed from the
        ' phone number's prefix.
        Dim [Operator] As String = SP_OperatorUntukTipe(Tipe)
        If [Operator] = "" Then [Operator] = SP_BrandFromPhone(txtNumber.Text)
        Dim Ks As New List(Of SP_SkuResolver.Kandidat)
        If [Operator] <> "" Then
            Dim DT As New DataTable
            ' The filter is a substring match, so an operator text matches every row whose
            ' Operator contains it. With no operator, the candidate list stays empty.
            DTCreate("SELECT Kode, Nominal FROM MoPulPriceList WHERE Operator LIKE '%" & [Operator].Replace("'", "''") & "%'", DT)
            For Each row As DataRow In DT.Rows
                Dim Nom As String = Convert.ToString(row("Nominal")).ToUpper()
                ' A candidate is marked as a data package when its nominal text contains GB or MB,
                ' and its nominal is parsed into rupiah for comparison.
                Ks.Add(New SP_SkuResolver.Kandidat() With {
                    .Kode = Convert.ToString(row("Kode")),
                    .Nominal = SP_NominalRupiah(Convert.ToString(row("Nominal"))),
                    .PaketData = (Nom.Contains("GB") OrElse Nom.Contains("MB"))
                })
            Next
        End If
        ' The resolver gets the user input, the existence check and the candidates. An empty
        ' result means no SKU could be matched.
        Return SP_SkuResolver.Resolve(Input, AddressOf SP_SkuExists, Ks)
    End Function

    Private Sub SP_Topup_Click_Flow()
        Dim Tipe As String = cboTipe.Text
        ' Postpaid types skip SKU resolution and send the selected Code to the bill inquiry
        ' instead.
        If Not SP_TipePrabayar(Tipe) Then
            Inquiry_Postpaid(Convert.ToString(cboTipe.SelectedValue))
            Return
        End If
        Dim Skux As String = SP_ResolveSku(Tipe, txtKodePulsa.Text)
        If Skux = "" Then
            MsgBox("Produk tidak ditemukan di price list Server Pulsa." & vbCrLf & "Pilih produk dari menu Price List (SKU dari server), lalu ulangi.", MsgBoxStyle.Exclamation)
            RTBResponse.Text = "PRODUK TIDAK DITEMUKAN DI PRICE LIST"
            Return
        End If
        ' The resolved SKU is written back to the code box and the type is stored in Me.Tipe.
        ' CEK_HARGA(1) then runs before Topup, whose returned text is shown in RTBResponse.
        txtKodePulsa.Text = Skux
        Me.Tipe = Tipe
        CEK_HARGA(1)
        RTBResponse.Text = Topup()
    End Sub
End Class
