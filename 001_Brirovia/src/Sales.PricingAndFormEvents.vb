' Works out the unit price for the item being entered on the sales form from its master prices and
' tiered price tables, and keeps quantity, price, subtotal and margin fields consistent. It also
' handles the form's load, activation, closing, payment and cancel events, and performs a balance
' inquiry. When the unit or quantity changes, CEKMultiRange calls HitungHargaSatuan, which uses
' FilterMultiRange to find tiers. CEKMultiRange then writes the price and shared fields such as
' Konversi and Satuan2, and Hitung and HitungLaba recompute subtotal and margin from the displayed
' text. Closing either persists an edited transaction or confirms and discards a new one, then
' refreshes the serial customer display.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Threading.Thread
Imports System.Security.Cryptography
Imports System.IO
Imports System.IO.Ports
Imports System.Net
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports Brirovia.AppStartUp
Imports System.Text
Imports System.Xml
Imports System.Environment
Imports DevComponents.DotNetBar
Partial Public Class Sales
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Picks the lowest applicable unit price for the selected unit from three candidates: the
    ''' master tier price, the multi-price tier and the range tier. Returns 0 when no unit is
    ''' selected.
    ''' </summary>
    Private Function HitungHargaSatuan() As Double
        If cboSatuan.SelectedValue Is Nothing Then Return 0

        ' The selected unit's value is the count of base units per unit, e.g. 12 for a box of 12,
        ' so 3 boxes gives BaseQty 36.
        Dim KonversiS As Double = Convert.ToDouble(cboSatuan.SelectedValue)
        Dim QtyS As Double = 0
        ' An unparseable quantity leaves QtyS at 0, because TryParse sets its output to 0 on
        ' failure.
        Double.TryParse(Convert.ToString(txtQty.Text), QtyS)
        Dim BaseQty As Double = QtyS * KonversiS

        Dim IsGrosir As Double = 0
        ' Doubling single quotes keeps an item code containing an apostrophe from breaking the
        ' RowFilter expression.
        Dim MasterView As New DataView(dtFBarang, "Kode='" & txtKodeBarang.Text.Replace("'", "''") & "' ", "Kode ASC", DataViewRowState.CurrentRows)

        If MasterView.Count > 0 Then
            ' The tier is chosen by the combo text, and "Standard" or any unmatched text falls to
            ' Harga. With no master row, IsGrosir stays 0.
            Select Case cboHarga.Text
                Case "Grosir" : IsGrosir = CDbl(MasterView(0)!Harga_G)
                Case "Grosir Special" : IsGrosir = CDbl(MasterView(0)!Harga_GS)
                Case "Grosir DO" : IsGrosir = CDbl(MasterView(0)!Harga_DO)
                ' The Internal tier is the sum of the HPP and Ongkos_Kerja columns, as listed in
                ' the combo setup in Sales_Load.
                Case "Internal" : IsGrosir = CDbl(MasterView(0)!HPP + MasterView(0)!Ongkos_Kerja)
                Case Else : IsGrosir = CDbl(MasterView(0)!Harga)
            End Select
        End If
        ' Master prices are per base unit, so they are scaled by the conversion; e.g. Harga_G
        ' 1,000 with KonversiS 12 gives 12,000.
        Dim newHargaGrosisir As Double = IsGrosir * KonversiS

        Dim HargaMulti As Double = newHargaGrosisir
        Try
            ' An empty Satuan matches tiers of every unit, and BaseQty is passed, so this table is
            ' per base unit and its price is scaled by KonversiS. Without a match, the master tier
            ' price is kept.
            Dim MultiView As DataView = FilterMultiRange(dtFMultiHarga, txtKodeBarang.Text, "", BaseQty)
            If MultiView IsNot Nothing AndAlso MultiView.Count > 0 AndAlso Not IsDBNull(MultiView(0)!Harga) Then
                HargaMulti = Convert.ToDouble(MultiView(0)!Harga) * KonversiS
            End If
        Catch ex As Exception
            ' A lookup failure is passed to HandleError and the price found so far is kept rather
            ' than aborting the calculation.
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

        ' Default Price Decision
        Dim HargaNormal As Double = HargaMulti

        ' Professional Override: Allow "Grosir" price to override "Standard" price ONLY if Standard is NOT selected
        If cboHarga.Text <> "Standard" AndAlso newHargaGrosisir < HargaMulti Then
            ' Example: multi price 11,000 and scaled Grosir 10,000 gives 10,000.
            HargaNormal = newHargaGrosisir
        End If

        Dim HargaRange As Double = 0
        ' Use Original Qty (PCS) for Multi-Range check
        Try
            ' This table is filtered by the selected unit name and the raw quantity, and its price
            ' is not multiplied by KonversiS, so its rows hold prices per selected unit.
            Dim View As DataView = FilterMultiRange(dtFMultiRange, txtKodeBarang.Text, cboSatuan.Text, QtyS)
            If View IsNot Nothing AndAlso View.Count > 0 AndAlso Not IsDBNull(View(0)!Harga) Then
                HargaRange = Convert.ToDouble(View(0)!Harga)
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

        ' The range price wins only when it exists and is lower; e.g. HargaNormal 12,000 with
        ' HargaRange 11,500 returns 11,500, while HargaRange 0 returns 12,000.
        If HargaRange > 0 AndAlso HargaRange < HargaNormal Then
            Return HargaRange
        Else
            Return HargaNormal
        End If

    End Function

    ' FILTER MULTI RANGE
    Private Function FilterMultiRange(ByVal Tabel As DataTable, ByVal Kode As String, ByVal Satuan As String, ByVal Qty As Double) As DataView
        ' Returns tier rows for Kode, and for Satuan when it is given, sorted so that row 0 is the
        ' best match for Qty. The view may be empty, so callers check Count.
        Dim StrSatuan As String = ""
        Kode = Kode.Replace("'", "''")
        If Not String.IsNullOrEmpty(Satuan) Then StrSatuan = " AND Satuan='" & Satuan.Replace("'", "''") & "'"

        Dim Filter As String
        Dim View As DataView

        ' 1. CEK HARGA GROSIR RANGE TERTINGGI (Prioritas)
        If Qty >= 1 Then
            ' For quantities of 1 or more, row 0 is the highest Qty_Min not above Qty, ignoring
            ' tiers below 1; e.g. tiers 1, 10 and 50 with Qty 25 select 10. The invariant culture
            ' keeps a '.' decimal point, which the filter parser expects whatever the locale.
            Filter = "Kode='" & Kode & "'" & StrSatuan & " AND Qty_Min<=" & Qty.ToString(System.Globalization.CultureInfo.InvariantCulture) & " AND Qty_Min>=1 "
            View = New DataView(Tabel, Filter, "Qty_Min DESC", DataViewRowState.CurrentRows)
        Else
            ' A quantity below 1 first takes the highest tier at or below it; e.g. Qty 0.5 with
            ' tiers 0.25 and 1 selects 0.25.
            Filter = "Kode='" & Kode & "'" & StrSatuan & " AND Qty_Min<=" & Qty.ToString(System.Globalization.CultureInfo.InvariantCulture) & " "
            View = New DataView(Tabel, Filter, "Qty_Min DESC", DataViewRowState.CurrentRows)
            If View.Count = 0 Then
                ' If none exists, it falls back to the smallest Qty_Min above Qty, so Qty 0.5 with
                ' tiers 1 and 10 selects 1.
                Filter = "Kode='" & Kode & "'" & StrSatuan & " AND Qty_Min>=" & Qty.ToString(System.Globalization.CultureInfo.InvariantCulture) & " "
                View = New DataView(Tabel, Filter, "Qty_Min ASC", DataViewRowState.CurrentRows)
            End If
        End If
        Return View
    End Function
    Private Sub CEKMultiRange(ByVal Focused As String)
        If cboSatuan.SelectedValue Is Nothing Then Exit Sub
        ' This stops a partly typed decimal such as "." from triggering a recalculation.
        If txtQty.Text = "" OrElse txtQty.Text = "." Then Exit Sub
        Dim newHarga As Double = HitungHargaSatuan()
        ' The price is rounded to whole units with group separators, and Hitung re-parses this
        ' text, so the subtotal uses the rounded displayed price.
        txtHarga.Text = Format(newHarga, "###,##0")

        ' Konversi and Satuan2 are shared fields holding the currently chosen unit for the rest of
        ' the form.
        Konversi = cboSatuan.SelectedValue
        Satuan2 = cboSatuan.Text
        ' Cost is scaled by the same conversion, so price and HPP both refer to the selected unit
        ' before HitungLaba compares them.
        txtHPP.Text = Format(HPPStandard * cboSatuan.SelectedValue, "###,##0")

        ' Only these two focus names recompute the subtotal. Any other value updates the margin
        ' only.
        If Focused = "cboSatuan" Then
            Hitung("cboSatuan")
        ElseIf Focused = "Qty" Then
            Hitung("Qty")
        End If

        HitungLaba()
    End Sub
    ''' <summary>
    ''' Keeps quantity, price and subtotal consistent based on which field was edited. Quantity,
    ''' price and unit edits set subtotal = qty × price, e.g. 3 × 12,000 = 36,000, while a Subtotal
    ''' edit back-computes the quantity.
    ''' </summary>
    Private Sub Hitung(ByVal Focused As String)
        Dim DQty As Decimal = 0
        Dim DHarga As Decimal = 0
        Dim DSubTotal As Decimal = 0
        Try
            If Focused = "Qty" Or Focused = "" Or Focused = "cboSatuan" Then
                If txtQty.Text <> "" Then

                    ' CDec parses formatted text such as "12,000" using the current culture. A
                    ' parse failure jumps to the catch and leaves the fields and margin unchanged.
                    DQty = CDec(txtQty.Text)
                    DHarga = CDec(txtHarga.Text)

                    DSubTotal = CDec(DQty * DHarga)
                    lblSubtotal.Text = Format(DSubTotal, "###,##0")
                End If
            ElseIf Focused = "Harga" Then
                If txtHarga.Text <> "" Then

                    DQty = CDec(txtQty.Text)
                    DHarga = CDec(txtHarga.Text)

                    DSubTotal = CDec(DQty * DHarga)
                    lblSubtotal.Text = Format(DSubTotal, "###,##0")
                End If
            ElseIf Focused = "Subtotal" Then
                If lblSubtotal.Text <> "" Then

                    DHarga = CDec(txtHarga.Text)
                    DSubTotal = CDec(lblSubtotal.Text)

                    ' Example: subtotal 30,000 at price 12,000 gives 2.5, shown with up to three
                    ' decimals. A zero price throws DivideByZeroException for Decimal, which the
                    ' catch absorbs.
                    DQty = CDec(DSubTotal / DHarga)
                    txtQty.Text = Format(DQty, "###,##0.###")
                End If
            End If
            HitungLaba()
        Catch ex As Exception
            Debug.WriteLine(ex.Message)
        End Try
    End Sub
    Private Sub HitungLaba()
        Try
            ' Example: price 12,000 and HPP 10,000 give a 20 % margin. Empty or non-numeric text
            ' throws and leaves the label as it was, while HPP 0 raises nothing because Double
            ' division yields infinity or NaN.
            Dim Harga As Double = txtHarga.Text
            Dim HPP As Double = txtHPP.Text
            Dim Laba As Double = Harga - HPP
            Dim Persen As Double = Laba / HPP * 100
            lblPersen.Text = Format(Persen, "###,##0.##") & " %"
        Catch
        End Try
    End Sub
    Private Sub Sales_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs each time the form is activated, not only once at load.
        If My.Settings.DSN = True Then CreateDSN.SQL()
        If Customer_Based Then
        Else
            If My.Settings.MultiLocation = True Then
            Else
            End If
        End If
    End Sub
    Private Sub Sales_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Resets the flag that Sales_Load sets to 1. In cashier mode, it reopens Login with
        ' cleared fields and focus on the user box.
        Sales_Form_Status = 0
        If My.Settings.Mode_Kasir = True Then
            With Login
                .txtUser.Text = ""
                .txtPassword.Text = ""
                .Show()
                .txtUser.Select()
            End With
        End If
    End Sub
    Private Sub Sales_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A transaction whose Jenis_Sales is not "New" is saved on close rather than discarded. A
        ' pending one is rewritten to the pending tables, and any other is logged to history and
        ' updated; in both cases the temporary detail rows are then removed.
        If Not Jenis_Sales = "New" Then
            If Pending = True Then
                ' Existing pending rows are deleted before being inserted again, deleting detail
                ' before head and inserting head before detail.
                DEL_PendingDetail()
                DEL_PendingHead()
                INS_PendingHead()
                INS_PendingDetail()
                DEL_JualDetailTemp()
            Else
                INS_MANY_History()
                Update_Many()
                DEL_JualDetailTemp()
            End If
        Else
            ' A prompt appears only when the grid has rows or an item code is typed. Otherwise the
            ' empty transaction's temporary detail and head are deleted without asking.
            If (DGX.RowCount > 0) Or (txtKodeBarang.Text <> "") Then
                Msg = MsgBox("Transaksi Penjualan Nomor " & txtNoFak.Text & " Belum Disimpan, Apakah Akan Dibatalkan..?", MsgBoxStyle.OkCancel)

                If Msg = MsgBoxResult.Ok Then
                    ' For a new sale that needs cancel authorization and has none yet, Req_Many
                    ' runs and the Verification dialog decides. A False result keeps the form
                    ' open; every other path calls Delete_On_Close directly.
                    If (Editing = False) And (My.Settings.OtorizeOnCancel = True) Then
                        If Authorizhed = False Then
                            Req_Many()
                            With Verification
                                .Source = "Closing"
                                .ShowDialog()

                                If .Result = False Then
                                    e.Cancel = True
                                End If
                            End With
                        Else
                            Delete_On_Close()
                        End If
                    Else
                        Delete_On_Close()
                    End If
                Else
                    ' Choosing Cancel in the prompt keeps the form open.
                    e.Cancel = True
                End If
            Else
                DEL_JualDetailTemp()
                DELETE_JualHead()
            End If

            ' With the PD setting on, the serial customer display is cleared and shows a greeting
            ' and Naper centred on a 20-character line.
            If My.Settings.PD = True Then
                Try
                    Dim TLeft As Integer
                    Dim TRight As Integer
                    Dim TextLenght As Integer = Naper.Length
                    If Naper.Length < 20 Then
                        ' Centring example: a 14-character Naper gives TLeft 3 and TRight 3, and a
                        ' 15-character one gives TLeft 2 (integer division of 5) and TRight 3.
                        ' Names of 20 or more characters get no padding.
                        TLeft = (20 - Naper.Length) \ 2
                        TRight = 20 - Naper.Length - TLeft
                    Else
                        TLeft = 0
                        TRight = 0
                    End If

                    With SP
                        .PortName = My.Settings.Port_Name
                        If .IsOpen = False Then
                            .Open()
                        End If
                        ' Chr(12) is the form-feed character, written first to clear the display.
                        Dim CLS As String = Chr(12)
                        .Write(CLS)
                        .WriteLine(Space(3) & "SELAMAT DATANG" & Space(3) & vbCr)
                        .WriteLine(Space(TLeft) & Naper & Space(TRight))
                        If .IsOpen = True Then
                            .Close()
                        End If
                    End With
                Catch ex As Exception
                    ' A port error only closes the port, so closing the form continues.
                    If SP.IsOpen Then SP.Close()
                End Try
            End If
        End If
    End Sub


    Private Sub Sales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AccessibilityHelper.ApplyAccessibility(Me)
        ' A locked date closes the form immediately. Otherwise the controls are configured from
        ' settings, FIRST_LOAD runs, PPOB may be shown, and the customer list is refreshed. Each
        ' control is null-checked before use.
        If CekLock(Today.Date) = True Then
            Me.Close()
        Else
            If My.Settings.Mode_Kasir = True Then
                Me.Text = My.Settings.JenisUsaha
            Else
                Me.Text = "POS" & " " & (My.Settings.JenisUsaha)
            End If
            If SmallStatusStrip IsNot Nothing Then SmallStatusStrip.Cursor = Cursors.Hand
            If My.Settings.Standard_Disc = "Rupiah" Then
                If rdoRP IsNot Nothing Then rdoRP.Checked = True
            Else
                If rdoPercent IsNot Nothing Then rdoPercent.Checked = True
            End If
            If lblNaper IsNot Nothing Then lblNaper.Text = If(Not Naper Is Nothing, Naper, "")
            If grpInfo IsNot Nothing Then
                If My.Settings.Usaha_Jasa = True Then
                    grpInfo.Visible = True
                Else
                    grpInfo.Visible = False
                End If
            End If
            If txtHPP IsNot Nothing AndAlso lblPersen IsNot Nothing Then
                If My.Settings.HPP = True Then
                    txtHPP.Visible = True
                    lblPersen.Visible = True
                Else
                    txtHPP.Visible = False
                    lblPersen.Visible = False
                End If
            End If

            If MDI_Parent IsNot Nothing Then
                ' These strip shortcuts mirror the visibility of the matching MDI_Parent buttons,
                ' so features hidden in the parent are hidden here too.
                If StripRetur IsNot Nothing AndAlso MDI_Parent.btnReturJual IsNot Nothing Then StripRetur.Visible = MDI_Parent.btnReturJual.Visible
                If StripPiutang IsNot Nothing AndAlso MDI_Parent.btnPiutang IsNot Nothing Then StripPiutang.Visible = MDI_Parent.btnPiutang.Visible
                If stripLKPenjualan IsNot Nothing AndAlso MDI_Parent.btnLKPenjualan IsNot Nothing Then stripLKPenjualan.Visible = MDI_Parent.btnLKPenjualan.Visible
                If StripSalesAndStock IsNot Nothing AndAlso MDI_Parent.btnLSupplier IsNot Nothing Then StripSalesAndStock.Visible = MDI_Parent.btnLSupplier.Visible
                If stripHutang IsNot Nothing AndAlso MDI_Parent.btnHutang IsNot Nothing Then stripHutang.Visible = MDI_Parent.btnHutang.Visible
            End If

            If MDI_Parent IsNot Nothing AndAlso MDI_Parent.ribbonControl IsNot Nothing AndAlso MDI_Parent.StatusStrip IsNot Nothing Then
                ' Caps the form height to the parent's free area; e.g. parent 800, ribbon 150 and
                ' status strip 25 allow at most 595.
                Dim SisaHeight = MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30
                If Me.Size.Height > SisaHeight Then
                    Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
                End If
            End If

            ' Sets the background colour for style indexes 0–9. Any other index leaves BackColor
            ' unchanged.
            StyleManager.ManagerStyle = My.Settings.Style
            Select Case My.Settings.Style
                Case Is = 0
                    Me.BackColor = Color.FromArgb(194, 217, 247)
                Case Is = 1
                    Me.BackColor = Color.FromArgb(202, 205, 214)
                Case Is = 2
                    Me.BackColor = Color.FromArgb(125, 125, 125)
                Case Is = 3
                    Me.BackColor = Color.FromArgb(238, 243, 250)
                Case Is = 4
                    Me.BackColor = Color.WhiteSmoke
                Case Is = 5
                    Me.BackColor = Color.FromArgb(207, 221, 238)
                Case Is = 6
                    Me.BackColor = Color.FromArgb(211, 211, 211)
                Case Is = 7
                    Me.BackColor = Color.WhiteSmoke
                Case Is = 8
                    Me.BackColor = Color.FromArgb(208, 215, 226)
                Case Is = 9
                    Me.BackColor = Color.White
            End Select

            If DGX_Customer IsNot Nothing AndAlso DGX IsNot Nothing Then
                If My.Settings.Show_CustList_Sales = True Then
                    DGX_Customer.Visible = True
                    ' The grid is narrowed by the customer list's width so both fit side by side.
                    DGX.Size = New Size(DGX.Width - DGX_Customer.Width, DGX.Height)
                Else
                    DGX_Customer.Visible = False
                End If
            End If
            If grpDokter IsNot Nothing Then
                If My.Settings.Apotek = True Then
                    grpDokter.Visible = True
                Else
                    grpDokter.Visible = False
                End If
            End If

            If cboHarga IsNot Nothing Then
                With cboHarga
                    ' The list is cleared before adding so reloads add no duplicates. These texts
                    ' must match the Select Case strings and the "Standard" check in
                    ' HitungHargaSatuan.
                    .Items.Clear()
                    .Items.Add("Standard")
                    .Items.Add("Grosir") 'Harga_G
                    .Items.Add("Grosir Special") 'Harga_GS > Jika Font Kuning / Keterangan Khusus > Gunakan Harga ini untuk Default
                    .Items.Add("Grosir DO") 'Harga_DO > Gudang > Tidak Digunakan Oleh Sales Meskipun Ada Modul Sales
                    .Items.Add("Internal") 'HPP + ONGKOS_KERJA
                End With
            End If

            If lblUserID IsNot Nothing Then lblUserID.Text = If(Not User_ID Is Nothing, User_ID, "")
            If lblUserName IsNot Nothing Then lblUserName.Text = If(Not User_Name Is Nothing, User_Name, "")

            Sales_Form_Status = 1

            If cboLocation IsNot Nothing Then
                ' With multiple locations, the combo is bound to dtLokasi with the saved location
                ' preselected. Otherwise it holds that one location and is disabled.
                If My.Settings.MultiLocation = True Then
                    With cboLocation
                        .Enabled = True
                        .DataSource = dtLokasi
                        .DisplayMember = "Kode"
                        .ValueMember = "Kode"
                        .Text = My.Settings.Location
                    End With
                Else
                    With cboLocation
                        .Items.Clear()
                        .Items.Add(My.Settings.Location)
                        .SelectedIndex = 0

                        .Enabled = False
                        .Text = My.Settings.Location
                    End With
                End If
            End If

            If btnPoint IsNot Nothing Then
                If My.Settings.Point_Enabled = False Then
                    btnPoint.Visible = False
                Else
                    btnPoint.Visible = True
                End If
            End If
            FIRST_LOAD()

            If chkAutoShow IsNot Nothing Then chkAutoShow.Checked = My.Settings.PPOB_AutoShow

            ' The PPOB panel shows only when auto-show is on and either SP_IsActive returns true
            ' or the provider setting is one of the two named values. Otherwise grpMoPul is
            ' hidden.
            If (SP_IsActive() OrElse My.Settings.ProviderPPOB = "MobilePulsa" OrElse My.Settings.ProviderPPOB = "MobilePulsa Development Mode") AndAlso My.Settings.PPOB_AutoShow = True Then
                SHOW_PPOB()
                If lblExp IsNot Nothing Then
                    ' An unexpired stored date is shown as is. An expired one starts BW_Expired,
                    ' but only when it is idle, because RunWorkerAsync on a busy worker throws
                    ' InvalidOperationException.
                    If My.Settings.Mopul_Expired >= Date.Today.Date Then
                        lblExp.Text = My.Settings.Mopul_Expired
                    Else
                        If BW_Expired IsNot Nothing AndAlso Not BW_Expired.IsBusy Then BW_Expired.RunWorkerAsync()
                    End If
                End If
                If txtKodeBarang IsNot Nothing Then txtKodeBarang.Select()
            Else
                If grpMoPul IsNot Nothing Then grpMoPul.Visible = False
            End If

            Refresh_Customer_List()

        End If
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' The close button reuses the menu item's handler, so both follow the same closing path.
        TutupToolStripMenuItem.PerformClick()
    End Sub
    Private Sub BayarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BayarToolStripMenuItem.Click
        ' The NonBKP total is formatted into three print layouts before Payment opens. An existing
        ' Payment with a created handle is closed first so a new one is shown.
        DP_Small.TotalNonBKP = Format(NonBKP, "###,##0")
        DP_Medium.NonBKP = Format(NonBKP, "###,##0")
        DP_Medium_Small.NonBKP = Format(NonBKP, "###,##0")

        If Payment.IsHandleCreated Then Payment.Close()
        With Payment
            .Show()
            .Focus()
        End With
        If My.Settings.PD = True Then
            Try
                With SP
                    .PortName = My.Settings.Port_Name
                    If .IsOpen = False Then
                        .Open()
                    End If
                    Dim CLS As String = Chr(12)
                    .Write(CLS)
                    .WriteLine(Space(13) & "TOTAL:" & vbCr)
                    Dim Total As String = Format(CDec(txtGrandTotal.Text), "###,##0")
                    Dim TotLeft As Integer
                    ' Right-aligns the total on a 20-character line, leaving the last column
                    ' blank; e.g. "1,250,000" (9 chars) gets 10 leading spaces. A negative count
                    ' makes Space throw, which the catch absorbs.
                    TotLeft = (20 - Total.Length) - 1
                    .WriteLine(Space(TotLeft) & Total)
                    If .IsOpen = True Then
                        .Close()
                    End If
                End With
            Catch ex As Exception
                If SP.IsOpen Then SP.Close()
            End Try
        End If
    End Sub
    Private Sub BatalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatalToolStripMenuItem.Click
        ' After Yes, verification ("Sales Cancel All") is required when the sale is not being
        ' edited, has rows, is unauthorized, and either OtorizeOnCancel is on or the sale is
        ' pending. Every other case calls CANCEL_ALL directly.
        Msg = MsgBox("Batalkan Penjualan Nomor " & txtNoFak.Text & "..??", MsgBoxStyle.YesNo + MsgBoxStyle.Question)

        If Msg = MsgBoxResult.Yes Then
            If (Editing = False) And (My.Settings.OtorizeOnCancel = True) Then
                If (Authorizhed = False) And (DGX.RowCount > 0) Then
                    Req_Many()
                    With Verification
                        .Source = "Sales Cancel All"
                        .ShowDialog()
                    End With
                Else
                    CANCEL_ALL()
                End If

            Else
                If (Editing = False) And (My.Settings.OtorizeOnCancel = False) Then
                    If Pending = True Then
                        If (Authorizhed = False) And (DGX.RowCount > 0) Then
                            Req_Many()
                            With Verification
                                .Source = "Sales Cancel All"
                                .ShowDialog()
                            End With
                        Else
                            CANCEL_ALL()
                        End If
                    Else
                        CANCEL_ALL()
                    End If
                Else
                    CANCEL_ALL()
                End If
            End If
        End If
    End Sub
    Private Function GetMd5Hash(ByVal md5Hash As MD5, ByVal input As String) As [String]
        ' Convert the input string to a byte array and compute the hash.
        Dim data As Byte() = md5Hash.ComputeHash(Encoding.UTF8.GetBytes(input))

        ' Create a new Stringbuilder to collect the bytes
        ' and create a string.
        Dim sBuilder As New StringBuilder()

        ' Loop through each byte of the hashed data 
        ' and format each one as a hexadecimal string.
        For i As Integer = 0 To data.Length - 1
            ' "x2" writes each byte as two lowercase zero-padded hex digits, so a 16-byte MD5 hash
            ' becomes 32 characters.
            sBuilder.Append(data(i).ToString("x2"))
        Next
        ' Return the hexadecimal string.
        Return sBuilder.ToString()
    End Function 'GetMd5Hash
    ''' <summary>
    ''' Returns balance text. When SP_IsActive returns true it delegates to SP_CheckBalance;
    ''' otherwise it posts a signed XML "balance" command to URL and parses the reply. The return
    ''' type is undeclared, so the result is Object.
    ''' </summary>
    Private Function CheckBalance()
        If SP_IsActive() Then
            Return SP_CheckBalance()
        Else
            Dim Inquiry As String
            Try
                Using md5Hash As MD5 = MD5.Create()
                    ' The signature is the hex MD5 of username, pass and "bl" joined together. It
                    ' is stored in the shared signature field, which each call overwrites.
                    signature = GetMd5Hash(md5Hash, username + pass + "bl")
                End Using

                Dim xmlBodyTransaction As String = "<?xml version=""1.0""?>" & vbCr & vbLf & _
                "<mp>" & vbCr & vbLf & _
                "<commands>balance</commands>" & vbCr & vbLf & _
                "<username>" & username & "</username>" & vbCr & vbLf & _
                "<sign>" & signature & "</sign>" & vbCr & vbLf & _
                "</mp>"
                Dim wr = DirectCast(System.Net.WebRequest.Create(URL), System.Net.HttpWebRequest)

                ' ContentLength is set from this byte array, so it must match exactly the bytes
                ' written to the request stream.
                Dim xmlBytesTransaction As Byte() = Encoding.ASCII.GetBytes(xmlBodyTransaction)

                wr.Method = "POST"
                wr.ContentType = "application/xml"
                wr.ContentLength = xmlBytesTransaction.Length
                ' The timeout is 30 seconds. A timeout or HTTP error reaches the outer catch,
                ' which returns "ERROR" followed by the message.
                wr.Timeout = 30000
                Using xmlStreamTransaction As Stream = wr.GetRequestStream()
                    xmlStreamTransaction.Write(xmlBytesTransaction, 0, xmlBytesTransaction.Length)
                End Using
                Using xmlResponseTransaction As HttpWebResponse = DirectCast(wr.GetResponse(), HttpWebResponse)
                    ' doc is a shared field replaced on every call.
                    doc = New XmlDocument()
                    Dim xmlSreamResponseTransaction As XmlTextReader = Nothing
                    xmlSreamResponseTransaction = New XmlTextReader(xmlResponseTransaction.GetResponseStream())
                    ' With XmlResolver set to Nothing, the reader does not fetch external
                    ' resources referenced by the response.
                    xmlSreamResponseTransaction.XmlResolver = Nothing

                    doc.Load(xmlSreamResponseTransaction)
                    xmlSreamResponseTransaction.Close()
                End Using
                Try
                    ' The balance is the document's whole text with "SUCCESS00" removed; e.g.
                    ' "SUCCESS00150000" becomes "150000" and is shown as "150,000". If conversion
                    ' fails, the raw text is returned instead.
                    Dim Balance As String = doc.InnerText.ToString.Replace("SUCCESS00", "")
                    Inquiry = Format(Convert.ToDecimal(Balance), "###,##0")
                Catch ex As Exception
                    Inquiry = doc.InnerText.ToString()
                End Try
            Catch ex As Exception
                Inquiry = "ERROR " & vbCrLf & ex.Message.ToString()
            End Try
            Return Inquiry
        End If
    End Function
End Class
