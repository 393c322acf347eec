' Resolves a typed item code or barcode on the Sales form into a priced line entry, and looks up
' related stock, doctor, customer and pending-line data. Item and multi-price data come from the
' in-memory tables GlobalVariable.dtFBarang and dtFMultiHarga through DataViews that each method
' rebuilds and leaves in GlobalVariable, so a later call replaces the view an earlier one left
' behind. Database reads go through SQL_Safe.ExecuteReaderSafe into the shared
' GlobalVariable.Reader. The usual path is CEK_BarcodeOnMultiHarga, which resets and then sets
' Qty_Multi, Satuan2 and Harga_Gab before calling CEK_BARANG, which reads them to build the unit
' list, choose the price tier and hand off to Qty_Entered or the quantity box.
Imports EpsonStatusAPI
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Security.Cryptography
Imports System.Drawing.Imaging
Imports MessagingToolkit.QRCode.Codec
Imports GenCode128
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic.ApplicationServices


Partial Public Class Sales
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Entry point for a scanned or typed code: if the text matches a multi-price Barcode, the
    ''' row's Kode replaces the text, so the lookup in CEK_BARANG then runs on the item code with
    ''' that row's multiplier, unit label and pack price.
    ''' </summary>
    Public Sub CEK_BarcodeOnMultiHarga()
        ' Reset first so the multiplier and unit label of the previous item cannot leak into this
        ' lookup when the new code has no multi-price row.
        Qty_Multi = 1
        Satuan2 = Nothing
        'maksudnya kalau user pada saat input menggunakan Entry Barcode
        Try
            ' If this guard fails, Harga_Gab is zeroed and IsMultiBarcode cleared, but CEK_BARANG
            ' still runs below.
            If Not txtKodeBarang Is Nothing AndAlso Not String.IsNullOrEmpty(txtKodeBarang.Text) AndAlso Not GlobalVariable.dtFMultiHarga Is Nothing Then
                If Qty_Multi = 0 Then Qty_Multi = 1
                ' Single quotes are doubled so the code stays a valid DataView filter literal,
                ' e.g. AB'1 becomes Barcode='AB''1'.
                Dim Str2 As String = "Barcode='" & txtKodeBarang.Text.Replace("'", "''") & "'"
                GlobalVariable.dvFMultiHarga = New DataView(GlobalVariable.dtFMultiHarga, Str2, "Barcode Asc", DataViewRowState.CurrentRows)

                If Not GlobalVariable.dvFMultiHarga Is Nothing AndAlso GlobalVariable.dvFMultiHarga.Count > 0 Then
                    If Not IsDBNull(GlobalVariable.dvFMultiHarga(0).Item("Kode")) Then
                        ' Overwriting the text box is what turns the barcode into the item code
                        ' that CEK_BARANG filters on.
                        txtKodeBarang.Text = GlobalVariable.dvFMultiHarga(0).Item("Kode").ToString
                    End If
                    If Not IsDBNull(GlobalVariable.dvFMultiHarga(0).Item("Qty_Min")) Then
                        ' Qty_Min becomes the unit multiplier that CEK_BARANG uses for the unit
                        ' combo selection, HPP and Konversi.
                        Qty_Multi = GlobalVariable.dvFMultiHarga(0).Item("Qty_Min").ToString
                    End If
                    If Not IsDBNull(GlobalVariable.dvFMultiHarga(0).Item("Keterangan")) Then
                        Satuan2 = GlobalVariable.dvFMultiHarga(0).Item("Keterangan").ToString
                    End If

                    If Not IsDBNull(GlobalVariable.dvFMultiHarga(0).Item("Harga_Gab")) Then
                        ' In the Standard tier of CEK_BARANG a positive Harga_Gab is used as-is
                        ' instead of Harga times the multiplier: Harga 1,000, Qty_Min 12 and
                        ' Harga_Gab 11,500 give a price of 11,500 rather than 12,000.
                        Harga_Gab = GlobalVariable.dvFMultiHarga(0).Item("Harga_Gab").ToString
                    Else
                        Harga_Gab = 0
                    End If
                    IsMultiBarcode = True
                Else
                    Harga_Gab = 0
                    IsMultiBarcode = False
                End If
            Else
                Harga_Gab = 0
                IsMultiBarcode = False
            End If
        Catch ex As Exception
            ' The error only goes to debug output; the lookup below still runs with whatever
            ' values were set before the failure.
            Debug.WriteLine(ex.Message)
        End Try
        ' Called on every path, so plain item codes with no barcode match are handled too.
        CEK_BARANG()
    End Sub

    ''' <summary>
    ''' Looks up the active item by Kode, fills the entry fields and picks the price by the tier in
    ''' cboHarga; with no match it opens the Find_Barang search instead. isPerpanjang forces the
    ''' standard price before the line is committed.
    ''' </summary>
    Public Sub CEK_BARANG(Optional ByVal isPerpanjang As Boolean = False)
        Try
            If Not txtKodeBarang Is Nothing AndAlso Not String.IsNullOrEmpty(txtKodeBarang.Text) AndAlso Not GlobalVariable.dtFBarang Is Nothing Then
                ' Qty_Multi multiplies HPP and feeds Konversi, so a zero would zero the cost and
                ' the unit selection.
                If Qty_Multi = 0 Then Qty_Multi = 1

                ' Status=1 restricts the match to active rows; a code whose only row has another
                ' Status falls through to the Find_Barang search.
                Dim Str As String = "Kode='" & txtKodeBarang.Text.Replace("'", "''") & "'  AND Status=1"
                GlobalVariable.dvFBarang = New DataView(GlobalVariable.dtFBarang, Str, "Nama Asc", DataViewRowState.CurrentRows)

                If Not GlobalVariable.dvFBarang Is Nothing AndAlso GlobalVariable.dvFBarang.Count > 0 Then
                    If Not IsDBNull(GlobalVariable.dvFBarang(0).Item("Nama")) Then
                        txtNamaBarang.Text = Convert.ToString(GlobalVariable.dvFBarang(0).Item("Nama"))
                    End If
                    If Not IsDBNull(GlobalVariable.dvFBarang(0).Item("Jenis")) Then
                        Me.Jenis = CInt(GlobalVariable.dvFBarang(0).Item("Jenis").ToString)
                    End If

                    If Not IsDBNull(GlobalVariable.dvFBarang(0).Item("Satuan")) Then
                        txtSatuanStandard.Text = GlobalVariable.dvFBarang(0).Item("Satuan").ToString
                    End If

                    ' The unit list must be rebuilt before choosing the unit, because
                    ' Populate_cboSatuan selects the base unit (value 1) and the next line then
                    ' moves the selection to the scanned multiplier.
                    Populate_cboSatuan()

                    If Not cboSatuan Is Nothing Then cboSatuan.SelectedValue = Qty_Multi

                    If Not IsDBNull(GlobalVariable.dvFBarang(0).Item("BKP")) Then
                        GlobalVariable.BKP = CBool(GlobalVariable.dvFBarang(0).Item("BKP").ToString)
                    End If
                    If Not IsDBNull(GlobalVariable.dvFBarang(0).Item("HPP")) Then
                        HPPStandard = CDbl(GlobalVariable.dvFBarang(0).Item("HPP"))
                    End If

                    ' Cost is shown for the chosen unit: HPP 2,500 with Qty_Multi 12 shows 30,000.
                    txtHPP.Text = Format(CDec(HPPStandard * Qty_Multi), "###,##0")

                    Dim H As Double = 0
                    ' Each tier multiplies its own column by the selected unit value, e.g. Harga_G
                    ' 900 on a unit worth 12 gives 10,800. A null column leaves H at 0.
                    If Not cboHarga Is Nothing AndAlso cboHarga.Text = "Grosir" Then
                        If Not IsDBNull(GlobalVariable.dvFBarang.Item(0)!Harga_G) Then
                            H = GlobalVariable.dvFBarang.Item(0)!Harga_G * cboSatuan.SelectedValue
                        End If
                        StatusHarga = "Grosir"
                    ElseIf Not cboHarga Is Nothing AndAlso cboHarga.Text = "Grosir Special" Then
                        If Not IsDBNull(GlobalVariable.dvFBarang.Item(0)!Harga_GS) Then
                            H = GlobalVariable.dvFBarang.Item(0)!Harga_GS * cboSatuan.SelectedValue
                        End If
                        StatusHarga = "Grosir Special"
                    ElseIf Not cboHarga Is Nothing AndAlso cboHarga.Text = "Grosir DO" Then
                        If Not IsDBNull(GlobalVariable.dvFBarang.Item(0)!Harga_DO) Then
                            H = GlobalVariable.dvFBarang.Item(0)!Harga_DO * cboSatuan.SelectedValue
                        End If
                        StatusHarga = "Grosir DO"
                    ElseIf Not cboHarga Is Nothing AndAlso cboHarga.Text = "Internal" Then
                        ' Internal needs both columns; Ongkos_Kerja is added once, not per unit:
                        ' HPP 2,500 on a unit worth 12 plus Ongkos_Kerja 1,000 gives 31,000.
                        If Not IsDBNull(GlobalVariable.dvFBarang.Item(0)!HPP) AndAlso Not IsDBNull(GlobalVariable.dvFBarang.Item(0)!Ongkos_Kerja) Then
                            H = (GlobalVariable.dvFBarang.Item(0)!HPP * cboSatuan.SelectedValue) + GlobalVariable.dvFBarang.Item(0)!Ongkos_Kerja
                        End If
                        StatusHarga = "Internal"
                    Else
                        ' Only the Standard tier (any cboHarga text not listed above) uses the
                        ' multi-price pack total.
                        If Harga_Gab > 0 Then
                            H = Harga_Gab
                        ElseIf Not IsDBNull(GlobalVariable.dvFBarang.Item(0)!Harga) Then
                            H = GlobalVariable.dvFBarang.Item(0)!Harga * cboSatuan.SelectedValue
                        End If
                        StatusHarga = "Standard"

                    End If
                    txtHarga.Text = Format(CDec(H), "###,##0")
                    ' HargaLama is read back from the formatted text, so it holds the whole-number
                    ' value shown, not the unrounded H.
                    HargaLama = CDbl(txtHarga.Text)

                    ' Runs after the tier price so a customer-specific row replaces both txtHarga
                    ' and HargaLama.
                    If My.Settings.Customer_Special_Price Then CSP()

                    ' A Stock value that fails conversion is ignored and Stock keeps its previous
                    ' value.
                    Try
                        If Not IsDBNull(GlobalVariable.dvFBarang.Item(0)!Stock) Then
                            Stock = CDbl(GlobalVariable.dvFBarang.Item(0)!Stock.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                    Dim DiscBarang As Double = 0
                    If Not IsDBNull(GlobalVariable.dvFBarang.Item(0)!Disc) Then
                        DiscBarang = CDbl(GlobalVariable.dvFBarang.Item(0)!Disc)
                    End If
                    ' With neither radio checked txtDisc is left as it was; rupiah mode formats
                    ' the amount, percent mode shows the raw number.
                    If Not rdoRP Is Nothing AndAlso rdoRP.Checked Then
                        txtDisc.Text = Format(CDec(DiscBarang), "###,##0")
                    ElseIf Not rdoPercent Is Nothing AndAlso rdoPercent.Checked Then
                        txtDisc.Text = DiscBarang
                    End If

                    If Not IsDBNull(GlobalVariable.dvFBarang.Item(0)!Stocked) Then
                        Stocked = CBool(GlobalVariable.dvFBarang.Item(0)!Stocked.ToString)
                    End If

                    If Not IsDBNull(GlobalVariable.dvFBarang.Item(0)!Point_Enabled) Then
                        Point_Enabled = CBool(GlobalVariable.dvFBarang.Item(0)!Point_Enabled.ToString)
                    End If

                    ' A unit label taken from the barcode row is kept; only when none was set does
                    ' the item's base Satuan fill in.
                    If Satuan2 Is Nothing OrElse Satuan2 = "" Then
                        If Not IsDBNull(GlobalVariable.dvFBarang.Item(0)!Satuan) Then
                            Satuan2 = GlobalVariable.dvFBarang.Item(0)!Satuan.ToString
                        End If
                    End If
                    ' CEK_TEMP divides the entered price by Konversi to compare prices per base
                    ' unit.
                    Konversi = Qty_Multi
                    If Not IsDBNull(GlobalVariable.dvFBarang.Item(0)!Promo_X) Then
                        KP = GlobalVariable.dvFBarang.Item(0)!Promo_X.ToString
                    End If
                    If Not IsDBNull(GlobalVariable.dvFBarang.Item(0)!QP) Then
                        QP = CDbl(GlobalVariable.dvFBarang.Item(0)!QP.ToString)
                    End If

                    If My.Settings.Image_On_Sales Then ShowImages()

                    txtQty.Text = 1

                    ' Items with Jenis 1000 from the Standard source are committed at once with
                    ' quantity 1, skipping the quantity focus and HitungLaba below.
                    If Me.Jenis = 1000 And Sumber = "Standard" Then
                        Jasa = True
                        Qty_Entered()
                    Else
                        Jasa = False
                        ' The standard Harga times the unit value overrides the tier, pack and CSP
                        ' prices; if Harga is null, H keeps the tier price computed above. The
                        ' chkQty handling below still runs afterwards.
                        If isPerpanjang Then
                            'so before entering perpanjang data, make sure Price is default back to standard..
                            If Not IsDBNull(GlobalVariable.dvFBarang.Item(0)!Harga) Then
                                H = GlobalVariable.dvFBarang.Item(0)!Harga * cboSatuan.SelectedValue
                            End If
                            StatusHarga = "Standard"
                            txtHarga.Text = Format(CDec(H), "###,##0")

                            Jasa = False
                            Qty_Entered()
                        End If

                        ' With chkQty checked the line is committed with quantity 1, except for
                        ' Grosir Special with Auto_Grosir on, where the cashier is sent to the
                        ' quantity box instead.
                        If Not chkQty Is Nothing AndAlso chkQty.CheckState = CheckState.Checked Then
                            If ((Not cboHarga Is Nothing AndAlso cboHarga.Text = "Grosir Special") And My.Settings.Auto_Grosir) Then
                                txtQty.Focus()
                            Else
                                Qty_Entered()
                            End If
                        Else
                            txtQty.Focus()
                        End If

                        HitungLaba()
                    End If
                Else
                    ' No active item matched: the search form is opened on the current location
                    ' with the typed text as its search term.
                    With Find_Barang
                        .Lokasi = cboLocation.Text
                        .Status = "Sales"
                        .txtCariNama.Text = txtKodeBarang.Text
                        .Show()
                        .Focus()
                        .SEARCH()
                    End With
                End If
            End If
        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up a per-customer price for the current item and customer. If a row exists, its Harga
    ''' replaces the shown price as-is, without the unit multiplier, and StatusHarga becomes CSP;
    ''' otherwise the tier price stays.
    ''' </summary>
    Private Sub CSP()
        Dim cmd As New SqlCommand
        With cmd
            .Parameters.AddWithValue("@KodeBrg", txtKodeBarang.Text)
            .Parameters.AddWithValue("@Customer", txtKode_C.Text)
            .CommandText = "SELECT * FROM CSP WHERE KodeBrg=@KodeBrg AND Customer=@Customer"
        End With
        Try
            GlobalVariable.Reader = SQL_Safe.ExecuteReaderSafe(cmd)
            If GlobalVariable.Reader.Read Then
                txtHarga.Text = Format(CDec(GlobalVariable.Reader("Harga")), "###,##0")
                StatusHarga = "CSP"
                HargaLama = CDbl(GlobalVariable.Reader!Harga)
            End If
        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the item picture from the Gambar column of the current item view; a missing file falls
    ''' back to Gambar\Gambar.png under the startup folder. ShowDialog is modal, so CEK_BARANG
    ''' continues only after the form closes.
    ''' </summary>
    Private Sub ShowImages()
        Dim gForm = Gambar
        With gForm
            .LblLokasiGambar.Text = GlobalVariable.dvFBarang(0).Item("Gambar").ToString
            .PicGambar.ImageLocation = .LblLokasiGambar.Text
            If Not My.Computer.FileSystem.FileExists(.LblLokasiGambar.Text) Then
                .LblLokasiGambar.Text = Application.StartupPath & "\Gambar\Gambar.png"
                .PicGambar.ImageLocation = .LblLokasiGambar.Text
            End If
            .ShowDialog()
        End With
        gForm = Nothing
    End Sub

    ''' <summary>
    ''' Builds the unit choices: the base unit at value 1 plus each multi-price row with a non-empty
    ''' Keterangan at its Qty_Min. Satuan PCS with a BOX row at Qty_Min 12 gives PCS=1 and BOX=12.
    ''' It also replaces GlobalVariable.dvFMultiHarga with a view filtered by Kode.
    ''' </summary>
    Sub Populate_cboSatuan()
        'ini dipanggil di Cek_Barang
        Dim dt As New DataTable
        dt.Rows.Clear()
        Try
            dt.Columns.Add("Text", GetType(String))
            dt.Columns.Add("Value", GetType(Double))
        Catch ex As Exception
        End Try

        dt.Rows.Add(txtSatuanStandard.Text, 1)

        Dim Str As String = "Kode='" & txtKodeBarang.Text.Replace("'", "''") & "'"
        GlobalVariable.dvFMultiHarga = New DataView(GlobalVariable.dtFMultiHarga, Str, "Qty_Min Asc", DataViewRowState.CurrentRows)
        Dim dtFMultiHarga2 As New DataTable
        dtFMultiHarga2 = GlobalVariable.dvFMultiHarga.ToTable
        ' Only rows with a non-empty Keterangan become selectable units.
        Dim drr As DataRow() = dtFMultiHarga2.Select("Keterangan<>''")

        For Each dr In drr
            dt.Rows.Add(dr!Keterangan, dr!Qty_Min)
        Next

        ' The combo binds through the table's DefaultView, so the units appear in ascending
        ' multiplier order.
        dt.DefaultView.Sort = "Value ASC "
        ' The flag is true only while DataSource and SelectedValue are assigned; Finally clears it
        ' even if binding throws.
        IsPopulatingSatuan = True
        Try
            With cboSatuan
                .DisplayMember = "Text"
                .ValueMember = "Value"
                .DataSource = dt
                .SelectedValue = 1
            End With
        Finally
            IsPopulatingSatuan = False
        End Try
    End Sub

    ''' <summary>
    ''' Checks whether this invoice already has a pending line with the same item, location,
    ''' per-unit price, total discount and unit label. If so, Adding is set and the row's Idx and
    ''' old quantity and subtotals are kept so the new entry can be combined with it. No match or
    ''' any error leaves Adding False.
    ''' </summary>
    Public Sub CEK_TEMP()
        Dim CMD As New SqlCommand
        With CMD
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@KodeBrg", txtKodeBarang.Text)
            .Parameters.AddWithValue("@Lokasi", cboLocation.Text)
            ' Compared per base unit: a shown price of 12,000 on a unit with Konversi 12 is
            ' matched as 1,000.
            .Parameters.AddWithValue("@Harga", Convert.ToDecimal(txtHarga.Text) / Konversi)
            ' Both discounts are summed, so a line matches only if its stored Discount equals the
            ' combined amount.
            .Parameters.AddWithValue("@Discount", Convert.ToDecimal(Disc + Disc2))
            .Parameters.AddWithValue("@Satuan2", cboSatuan.Text)
            .CommandText = "SELECT * FROM JualDetailTemp WHERE NoFak=@NoFak AND KodeBrg=@KodeBrg AND Lokasi=@Lokasi AND Harga=@Harga AND Discount=@Discount AND Satuan2=@Satuan2"

        End With
        Try


            GlobalVariable.Reader = SQL_Safe.ExecuteReaderSafe(CMD)
            If GlobalVariable.Reader.Read Then
                Adding = True
                Idx = CInt(GlobalVariable.Reader!Idx)
                OldQty = CDbl(GlobalVariable.Reader!Qty)
                OldSubHPP = CDbl(GlobalVariable.Reader!SubHPP)
                OldSubTotal = CDbl(GlobalVariable.Reader!SubTotal)
                OldSubDisc = CDbl(GlobalVariable.Reader!SubDiscount)
            Else
                Adding = False
            End If

        Catch ex As Exception
            Adding = False
        End Try
    End Sub

    ''' <summary>
    ''' Picks the multi-price row with the largest Qty_Min that does not exceed Qty. For Qty of 1 or
    ''' more, rows with Qty_Min below 1 are excluded. With rows at 6 and 12, a Qty of 10 gets the 6
    ''' row's unit price (Harga; Harga_Gab is the pack's total). If no row fits, the standard price is used.
    ''' </summary>
    Private Sub CEK_HARGA(Optional ByVal Qty As Decimal = 1)
        ' Runs first so H_Standard is ready as the fallback. It also replaces the shared dvFBarang
        ' with a view filtered by Kode alone, without the Status filter.
        CEK_Harga_Standard(txtKodeBarang.Text)

        Dim StrX As String
        If Qty >= 1 Then
            ' InvariantCulture keeps a period as the decimal mark in the filter whatever the
            ' machine's locale; a quantity of 2.5 is written as 2.5.
            StrX = "Kode='" & txtKodeBarang.Text.Replace("'", "''") & "' AND Qty_Min<=" & Convert.ToDecimal(Qty).ToString(System.Globalization.CultureInfo.InvariantCulture) & " AND Qty_Min >=1"
        Else
            ' A fractional quantity drops the lower bound, so a quantity of 0.5 can match a row
            ' with Qty_Min 0.25.
            StrX = "Kode='" & txtKodeBarang.Text.Replace("'", "''") & "' AND Qty_Min<=" & Convert.ToDecimal(Qty).ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If

        GlobalVariable.dvFMultiHarga = New DataView(GlobalVariable.dtFMultiHarga, StrX, "Qty_Min DESC", DataViewRowState.CurrentRows)

        If GlobalVariable.dvFMultiHarga.Count > 0 Then
            H = GlobalVariable.dvFMultiHarga(0).Item("Harga").ToString
        Else
            H = H_Standard
        End If
    End Sub

    ''' <summary>
    ''' Sets H_Standard only when a row exists and its Harga is not null; otherwise the previous
    ''' value stays.
    ''' </summary>
    Private Sub CEK_Harga_Standard(ByVal KodeBrg As String)
        'ini dipanggil di method CEK_Harga dan Beri Harga Standard.
        Dim Str As String = "Kode='" & KodeBrg.Replace("'", "''") & "'"
        GlobalVariable.dvFBarang = New DataView(GlobalVariable.dtFBarang, Str, "Nama Asc", DataViewRowState.CurrentRows)
        If Not GlobalVariable.dvFBarang Is Nothing AndAlso GlobalVariable.dvFBarang.Count > 0 Then
            If Not IsDBNull(GlobalVariable.dvFBarang(0).Item("Harga")) Then
                H_Standard = CDbl(GlobalVariable.dvFBarang(0).Item("Harga"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the item's stock at one location and expresses it in the chosen unit by dividing by
    ''' the Konversi parameter, not the form field: 120 pieces with Konversi 12 gives 10. With no
    ''' row, Stock keeps its previous value.
    ''' </summary>
    Private Sub CEK_Stock(ByRef KodeBrg As String, ByVal Lokasi As String, Optional ByVal Konversi As Decimal = 1)
        '###### BARANG DARI GUDANG ################
        GlobalVariable.cmdStock = New SqlCommand
        With GlobalVariable.cmdStock
            .Parameters.AddWithValue("@KodeBrg", KodeBrg)
            .Parameters.AddWithValue("@Lokasi", Lokasi)
            .CommandText = "SELECT TOP 1 * FROM Lokasi_Stock WHERE Kode=@KodeBrg And Lokasi=@Lokasi"
        End With
        Try
            GlobalVariable.Reader = SQL_Safe.ExecuteReaderSafe(GlobalVariable.cmdStock)
            While GlobalVariable.Reader.Read
                Stock = GlobalVariable.Reader!Stock / Konversi
            End While
        Catch ex As Exception
            Stock = 1000000000000000000
        End Try
    End Sub

    ''' <summary>
    ''' A found doctor fills the name and address, locks the code box and moves on to item entry;
    ''' otherwise the code is selected for retyping.
    ''' </summary>
    Sub CEK_Dokter()
        'This is for main txtDoctor
        Dim CMD As New SqlCommand
        With CMD
            .Parameters.AddWithValue("@Kode", txtKodeDokter.Text)
            .CommandText = "Select (Kode),(Nama),(Alamat) From Dokter WHERE Kode=@Kode"
        End With
        Try
            GlobalVariable.Reader = SQL_Safe.ExecuteReaderSafe(CMD)
            If GlobalVariable.Reader.Read Then
                txtNamaDokter.Text = GlobalVariable.Reader.GetValue(1)
                txtAlamatDokter.Text = GlobalVariable.Reader.GetValue(2)
                txtKodeDokter.Enabled = False
                txtKodeBarang.Focus()
            Else
                GlobalVariable.Msg = MsgBox("Dokter dengan kode " & txtKodeDokter.Text & " Tidak ditemukan. " &
                "Masukkan kembali kode Dokter atau tekan F5 Untuk Mencari", MsgBoxStyle.Exclamation)
                txtKodeDokter.SelectAll()
            End If
        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the customer and its price tier, and offers to reprice lines already entered if the
    ''' tier changed. Code 000 skips the database and applies the non-member defaults.
    ''' </summary>
    Public Sub CEK_Customer()
        Try
            ' Saved before loading so the tier comparison at the end can detect a change.
            OldTipeHarga = cboHarga.Text
            If txtKode_C.Text <> "000" Then
                Dim CMD As New SqlCommand
                With CMD
                    .Parameters.AddWithValue("@Kode", txtKode_C.Text)
                    .CommandText = "Select * From Customer_Detail WHERE Kode=@Kode"
                End With
                GlobalVariable.Reader = SQL_Safe.ExecuteReaderSafe(CMD)
                If GlobalVariable.Reader.Read Then
                    txtNama_C.Text = GlobalVariable.Reader!Nama
                    txtAlamat.Text = GlobalVariable.Reader!Alamat
                    GlobalVariable.Alamat_C = GlobalVariable.Reader!Alamat
                    GlobalVariable.Regions = GlobalVariable.Reader!Telepon
                    ' The customer's TipeHarga becomes the tier that CEK_BARANG and the repricing
                    ' below read from cboHarga.
                    cboHarga.Text = GlobalVariable.Reader!TipeHarga
                    DP_Medium.NPWP_C = GlobalVariable.Reader!NPWP
                    Saldo_Piutang = CDbl(GlobalVariable.Reader!Saldo)
                    If My.Settings.Point_Enabled Then CEK_Point()
                    CEK_Extended()

                    If Not My.Settings.MultiLocation Then
                        txtKodeBarang.Select()
                    Else
                        cboLocation.Select()
                        cboLocation.DroppedDown = True
                    End If

                Else
                    GlobalVariable.Msg = MsgBox("Customer dengan kode " & txtKode_C.Text & " Tidak ditemukan. " &
                            "Masukkan kembali kode Customer atau tekan F5 Untuk Mencari", MsgBoxStyle.Exclamation)
                    txtKode_C.SelectAll()
                End If
            Else
                Saldo_Piutang = 0
                txtNama_C.Text = GlobalVariable.NamaNonMember
                GlobalVariable.Alamat_C = ""
                GlobalVariable.Regions = ""
                cboHarga.Text = GlobalVariable.TypeHargaNonMember
                txtPoint.Text = 0
                Pointed_Member = False
                DP_Medium.KTP_C = "-"
                DP_Medium.NPWP_C = "00.000.000.0-000.000"
            End If

            ' An unknown customer leaves cboHarga unchanged, so no repricing prompt follows a
            ' failed lookup.
            If DGX.RowCount > 0 And cboHarga.Text <> OldTipeHarga Then
                GlobalVariable.Msg = MsgBox("Status Harga berubah. Ubah data yang sudah terinput?",
                        MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                If GlobalVariable.Msg = vbYes Then
                    ' Each tier has its own repricing routine; any other text falls to
                    ' JualDetailTemp_Q, matching the Standard branch in CEK_BARANG. The grid and
                    ' totals are then rebuilt from the updated rows.
                    If cboHarga.Text = "Grosir" Then
                        JualDetailTemp_QG()
                    ElseIf cboHarga.Text = "Grosir Special" Then
                        JualDetailTemp_QGS()
                    ElseIf cboHarga.Text = "Grosir DO" Then
                        JualDetailTemp_QDO()
                    ElseIf cboHarga.Text = "Internal" Then
                        JualDetailTemp_QI()
                    Else
                        JualDetailTemp_Q()
                    End If
                    INS_DGX()
                    SUM_DB()
                    If My.Settings.Usaha_Jasa Then
                        SUM_BRG()
                        SUM_JASA()
                    End If
                    If My.Settings.Point_Enabled Then SUM_Non_Pointed()
                End If
            End If
        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

End Class
