' Handles the prepaid and bill-payment panel of the multi-sales form, plus the routines that reset
' the form for a new sale. The type combo drives the panel: changing its text relabels the inputs
' and switches the action button between a purchase and a bill check, and the Enter key moves
' focus from type to number to code and then fires the button. The button handler checks the
' expiry label and expands a short amount into a full product code in txtKodePulsa. It then sets
' Tipe, calls CEK_HARGA and Topup, and shows Topup's text in RTBResponse; other types go to
' Inquiry_Postpaid instead. Status is later polled by the timer or checked manually, and each
' change to the number is echoed to the serial port SP.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports MessagingToolkit.QRCode.Codec
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports System.IO.Ports
Imports Microsoft.VisualBasic.ApplicationServices

Partial Public Class Sales_Multi
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Runs a purchase or a bill check for the selected type. Each purchase branch rewrites
    ''' txtKodePulsa to the final product code, then sets Tipe, calls CEK_HARGA and then Topup, and
    ''' shows Topup's returned text in RTBResponse.
    ''' </summary>
    Private Sub btnTopup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTopup.Click
        Try
            ' The expiry date is parsed from lblExp's text. A date before today blocks the sale,
            ' while today still passes. Text that cannot be parsed lands in the Catch, which shows
            ' the error and also stops, so no request is sent.
            If Convert.ToDateTime(lblExp.Text) < Date.Today.Date Then
                MsgBox("API Expired." + vbNewLine + "Mohon lakukan Perpanjangan " + vbNewLine + "Contact : 080000000000")
                Return
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return
        End Try

        ' Anything shorter than four characters stops here. The prefix lookup below depends on
        ' this, because Substring(0, 4) would throw on a shorter number.
        If Len(txtNumber.Text) < 4 Then
            MsgBox("Nomor Salah")
            Return
        End If

        ' These run before the branching, so each early Return below has to restore the cursor
        ' itself. That is why every empty-code check sets Cursors.Default before returning.
        RTBResponse.Text = ""
        Cursor = Cursors.WaitCursor

        If cboTipe.Text = "Pulsa/Data" Then
            ' The first four digits choose the product prefix. A number that matches none of the
            ' lists keeps the default "pulsa".
            Dim STR_Phone_Number As String = txtNumber.Text.Substring(0, 4)
            Dim STR_Product_Code As String
            Dim STR_PHONE As String = "pulsa"

            Dim ARR_ISAT() As String = {"0814", "0815", "0816", "0855", "0856", "0857", "0858"} ' indosat
            Dim ARR_XLD() As String = {"0817", "0818", "0819", "0859", "0877", "0878"} ' xl
            Dim ARR_HCI() As String = {"0838", "0837", "0831", "0832"} '   axis
            Dim ARR_TSEL() As String = {"0812", "0813", "0852", "0853", "0821", "0823", "0822", "0851"} '   telkomsel
            Dim ARR_SMART() As String = {"0881", "0882", "0883", "0884", "0885", "0886", "0887", "0888"}
            Dim ARR_THREE() As String = {"0896", "0897", "0898", "0899", "0895"}

            ' The six lists share no prefix, so at most one loop changes STR_PHONE and the loop
            ' order does not affect the result.
            For Each s1 As String In ARR_ISAT
                If s1 = STR_Phone_Number Then STR_PHONE = "hindosat"
            Next
            For Each s2 As String In ARR_XLD
                If s2 = STR_Phone_Number Then STR_PHONE = "xld"
            Next
            For Each s3 As String In ARR_HCI
                If s3 = STR_Phone_Number Then STR_PHONE = "haxis"
            Next
            For Each s4 As String In ARR_TSEL
                If s4 = STR_Phone_Number Then STR_PHONE = "htelkomsel"
            Next
            For Each s5 As String In ARR_SMART
                If s5 = STR_Phone_Number Then STR_PHONE = "hsmart"
            Next
            For Each s6 As String In ARR_THREE
                If s6 = STR_Phone_Number Then STR_PHONE = "hthree"
            Next

            STR_Product_Code = txtKodePulsa.Text
            If STR_Product_Code = "" Then Cursor = Cursors.Default : Return
            ' Only these short amounts are expanded, by joining prefix, amount and "000". For
            ' example, a number starting 0817 with code 5 becomes "xld5000". Any other entry, such
            ' as an already complete product code, is sent unchanged.
            If STR_Product_Code = "5" Or STR_Product_Code = "10" Or STR_Product_Code = "10" Or STR_Product_Code = "15" Or STR_Product_Code = "20" Or STR_Product_Code = "25" Or STR_Product_Code = "30" Or STR_Product_Code = "50" Or STR_Product_Code = "100" Then
                txtKodePulsa.Text = STR_PHONE & STR_Product_Code & "000"
            End If

            Tipe = cboTipe.Text
            CEK_HARGA()
            RTBResponse.Text = Topup()


        ElseIf cboTipe.Text = "PLN Prepaid" Then

            Dim STR_Product_Code As String
            STR_Product_Code = txtKodePulsa.Text
            If STR_Product_Code = "" Then Cursor = Cursors.Default : Return
            ' Each match rewrites the code and jumps to the label, for example 50 becomes
            ' "hpln50000". An unmatched amount also falls through to the label, so it reaches
            ' CEK_HARGA and Topup exactly as typed.
            If STR_Product_Code = "20" Then txtKodePulsa.Text = "hpln20000" : GoTo TOPUP_PLN
            If STR_Product_Code = "50" Then txtKodePulsa.Text = "hpln50000" : GoTo TOPUP_PLN
            If STR_Product_Code = "100" Then txtKodePulsa.Text = "hpln100000" : GoTo TOPUP_PLN
            If STR_Product_Code = "200" Then txtKodePulsa.Text = "hpln200000" : GoTo TOPUP_PLN
            If STR_Product_Code = "500" Then txtKodePulsa.Text = "hpln500000" : GoTo TOPUP_PLN
TOPUP_PLN:
            Tipe = cboTipe.Text
            CEK_HARGA()
            RTBResponse.Text = Topup()

        ElseIf cboTipe.Text = "Mandiri E-Toll" Then

            Dim STR_Product_Code As String
            STR_Product_Code = txtKodePulsa.Text
            If STR_Product_Code = "" Then Cursor = Cursors.Default : Return
            ' Unlike the other types, an amount other than 100 or 200 is refused with a message.
            ' The cursor is reset before returning, so nothing is sent.
            If STR_Product_Code = "100" Then txtKodePulsa.Text = "etoll100000" : GoTo TOPUP_ETOLL
            If STR_Product_Code = "200" Then txtKodePulsa.Text = "etoll200000" : GoTo TOPUP_ETOLL

            MsgBox("Mandiri E-Toll Nominal Hanya 100 dan 200", MsgBoxStyle.Information)
            Cursor = Cursors.Default
            Return
TOPUP_ETOLL:
            Tipe = cboTipe.Text
            CEK_HARGA()
            RTBResponse.Text = Topup()

        ElseIf cboTipe.Text = "DANA" Then

            Dim STR_Product_Code As String
            STR_Product_Code = txtKodePulsa.Text
            If STR_Product_Code = "" Then Cursor = Cursors.Default : Return
            ' The e-wallet branches follow the same jump-to-label pattern but add no "000" suffix,
            ' so 10 becomes "dana10". An unlisted amount still reaches Topup unchanged.
            If STR_Product_Code = "10" Then txtKodePulsa.Text = "dana10" : GoTo TOPUP_DANA
            If STR_Product_Code = "20" Then txtKodePulsa.Text = "dana20" : GoTo TOPUP_DANA
            If STR_Product_Code = "25" Then txtKodePulsa.Text = "dana25" : GoTo TOPUP_DANA
            If STR_Product_Code = "50" Then txtKodePulsa.Text = "dana50" : GoTo TOPUP_DANA
            If STR_Product_Code = "75" Then txtKodePulsa.Text = "dana75" : GoTo TOPUP_DANA
            If STR_Product_Code = "100" Then txtKodePulsa.Text = "dana100" : GoTo TOPUP_DANA
            If STR_Product_Code = "150" Then txtKodePulsa.Text = "dana150" : GoTo TOPUP_DANA
            If STR_Product_Code = "200" Then txtKodePulsa.Text = "dana200" : GoTo TOPUP_DANA
TOPUP_DANA:
            Tipe = cboTipe.Text
            CEK_HARGA()
            RTBResponse.Text = Topup()


        ElseIf cboTipe.Text = "OVO" Then

            Dim STR_Product_Code As String
            STR_Product_Code = txtKodePulsa.Text
            If STR_Product_Code = "" Then Cursor = Cursors.Default : Return
            ' Uses the same mapping with this type's own amount set; for example, 40 becomes
            ' "ovo40".
            If STR_Product_Code = "20" Then txtKodePulsa.Text = "ovo20" : GoTo TOPUP_OVO
            If STR_Product_Code = "25" Then txtKodePulsa.Text = "ovo25" : GoTo TOPUP_OVO
            If STR_Product_Code = "30" Then txtKodePulsa.Text = "ovo30" : GoTo TOPUP_OVO
            If STR_Product_Code = "40" Then txtKodePulsa.Text = "ovo40" : GoTo TOPUP_OVO
            If STR_Product_Code = "50" Then txtKodePulsa.Text = "ovo50" : GoTo TOPUP_OVO
            If STR_Product_Code = "75" Then txtKodePulsa.Text = "ovo75" : GoTo TOPUP_OVO
            If STR_Product_Code = "100" Then txtKodePulsa.Text = "ovo100" : GoTo TOPUP_OVO
            If STR_Product_Code = "150" Then txtKodePulsa.Text = "ovo150" : GoTo TOPUP_OVO
            If STR_Product_Code = "200" Then txtKodePulsa.Text = "ovo200" : GoTo TOPUP_OVO
TOPUP_OVO:
            Tipe = cboTipe.Text
            CEK_HARGA()
            RTBResponse.Text = Topup()

        ElseIf cboTipe.Text = "GoPay" Then
            Dim STR_Product_Code As String
            STR_Product_Code = txtKodePulsa.Text
            If STR_Product_Code = "" Then Cursor = Cursors.Default : Return
            ' 40 is not listed for this type, so an entry of 40 falls through and is sent as the
            ' plain text "40".
            If STR_Product_Code = "10" Then txtKodePulsa.Text = "go10" : GoTo TOPUP_GOPAY
            If STR_Product_Code = "20" Then txtKodePulsa.Text = "go20" : GoTo TOPUP_GOPAY
            If STR_Product_Code = "25" Then txtKodePulsa.Text = "go25" : GoTo TOPUP_GOPAY
            If STR_Product_Code = "30" Then txtKodePulsa.Text = "go30" : GoTo TOPUP_GOPAY
            If STR_Product_Code = "50" Then txtKodePulsa.Text = "go50" : GoTo TOPUP_GOPAY
            If STR_Product_Code = "100" Then txtKodePulsa.Text = "go100" : GoTo TOPUP_GOPAY
            If STR_Product_Code = "150" Then txtKodePulsa.Text = "go150" : GoTo TOPUP_GOPAY

TOPUP_GOPAY:
            Tipe = cboTipe.Text
            CEK_HARGA()
            RTBResponse.Text = Topup()

        ElseIf cboTipe.Text = "GoPay Khusus Driver" Then
            Dim STR_Product_Code As String
            Dim KodeCabang As String = cboTipe.SelectedValue
            STR_Product_Code = txtKodePulsa.Text
            If STR_Product_Code = "" Then Cursor = Cursors.Default : Return
            ' Only 25, 50, 100 and 150 are mapped for this type; any other entry passes through as
            ' typed.
            If STR_Product_Code = "25" Then txtKodePulsa.Text = "godv25" : GoTo TOPUP_DRIVER
            If STR_Product_Code = "50" Then txtKodePulsa.Text = "godv50" : GoTo TOPUP_DRIVER
            If STR_Product_Code = "100" Then txtKodePulsa.Text = "godv100" : GoTo TOPUP_DRIVER
            If STR_Product_Code = "150" Then txtKodePulsa.Text = "godv150" : GoTo TOPUP_DRIVER
TOPUP_DRIVER:

            Tipe = cboTipe.Text
            CEK_HARGA()
            RTBResponse.Text = Topup()

        ElseIf cboTipe.Text = "Shopee Pay" Then

            Dim STR_Product_Code As String
            Dim KodeCabang As String = cboTipe.SelectedValue
            STR_Product_Code = txtKodePulsa.Text
            If STR_Product_Code = "" Then Cursor = Cursors.Default : Return
            ' The amount set here stops at 100; for example, 75 becomes "shopeepay75".
            If STR_Product_Code = "20" Then txtKodePulsa.Text = "shopeepay20" : GoTo TOPUP_SHOPEE
            If STR_Product_Code = "25" Then txtKodePulsa.Text = "shopeepay25" : GoTo TOPUP_SHOPEE
            If STR_Product_Code = "30" Then txtKodePulsa.Text = "shopeepay30" : GoTo TOPUP_SHOPEE
            If STR_Product_Code = "40" Then txtKodePulsa.Text = "shopeepay40" : GoTo TOPUP_SHOPEE
            If STR_Product_Code = "50" Then txtKodePulsa.Text = "shopeepay50" : GoTo TOPUP_SHOPEE
            If STR_Product_Code = "75" Then txtKodePulsa.Text = "shopeepay75" : GoTo TOPUP_SHOPEE
            If STR_Product_Code = "100" Then txtKodePulsa.Text = "shopeepay100" : GoTo TOPUP_SHOPEE
TOPUP_SHOPEE:

            Tipe = cboTipe.Text
            CEK_HARGA()
            RTBResponse.Text = Topup()

        Else ' CHEK HARGA
            ' Types outside the purchase list get a bill inquiry keyed by the combo's
            ' SelectedValue rather than its text. No price check or Topup runs on this path.
            Inquiry_Postpaid(cboTipe.SelectedValue)
        End If

        ' Reached by every branch that did not return early, so the response box comes forward and
        ' the cursor is restored.
        RTBResponse.BringToFront()
        Cursor = Cursors.Default
    End Sub

    Private Function GET_Provider_Array()
        Dim ARR_STR_Provider = {"0814", "0815", "0816", "0855", "0856", "0857", "0858"}

    End Function
    ''' <summary>
    ''' Shows the Prepaid_List form and raises it above this one.
    ''' </summary>
    Private Sub btnCek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCek.Click
        With Prepaid_List
            .Show()
            .Focus()
            .BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' Manual status check. Unlike the timer tick, it saves the transaction with "UPDATE"
    ''' afterwards, so the stored record follows the checked status.
    ''' </summary>
    Sub CEK_Status()
        RTBResponse.Text = ""
        Cursor = Cursors.WaitCursor

        Tipe = cboTipe.Text
        RTBResponse.Text = CekStatusPrepaid("Manual")

        RTBResponse.BringToFront()

        SAVE_Trx("UPDATE")
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Each tick polls in "Auto" mode and counts the attempt in CekCount. Nothing is saved here,
    ''' and btnNew_Click is where the timer gets stopped.
    ''' </summary>
    Private Sub TimerCekStatus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCekStatus.Tick
        RTBResponse.Text = CekStatusPrepaid("Auto")
        CekCount = CekCount + 1
    End Sub
    Private Sub cboTipe_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboTipe.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNumber.Select()
        End If
    End Sub
    ''' <summary>
    ''' "PLN Pasca Bayar" changes only the number label, so lblKodePulsa keeps whatever text the
    ''' previous type set.
    ''' </summary>
    Private Sub cboTipe_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTipe.TextChanged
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

        ' These eight types match the purchase branches of btnTopup_Click exactly. Every other
        ' type becomes a bill check, which matches that handler's Else branch, and its code box is
        ' disabled.
        If cboTipe.Text = "Pulsa/Data" Or cboTipe.Text = "PLN Prepaid" Or cboTipe.Text = "Mandiri E-Toll" Or cboTipe.Text = "DANA" Or cboTipe.Text = "OVO" Or cboTipe.Text = "GoPay" Or cboTipe.Text = "GoPay Khusus Driver" Or cboTipe.Text = "Shopee Pay" Then
            btnTopup.Text = "Beli"
            txtKodePulsa.Enabled = True
        Else
            btnTopup.Text = "Cek Tagihan"
            txtKodePulsa.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus on only when a number has been typed.
    ''' </summary>
    Private Sub txtPhoneNumber_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumber.KeyDown
        If e.KeyCode = Keys.Enter And (txtNumber.Text <> "") Then
            txtKodePulsa.Select()
        End If
    End Sub

    ''' <summary>
    ''' Enter with a code present submits through PerformClick, which runs btnTopup_Click just as a
    ''' mouse click would.
    ''' </summary>
    Private Sub txtKodePulsa_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodePulsa.KeyDown
        If e.KeyCode = Keys.Enter And (txtKodePulsa.Text <> "") Then
            btnTopup.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the number onto the serial device named in the settings on every keystroke. The port
    ''' is opened, written to and closed again each time.
    ''' </summary>
    Private Sub txtPhoneNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumber.TextChanged

        If txtNumber.Text <> "" Then


            Try
                With SP
                    .PortName = My.Settings.Port_Name
                    If Not .IsOpen Then
                        .Open()
                    End If

                    ' Sends the form-feed character (0x0C) first, then the number followed by a
                    ' line ending.
                    .Write(Chr(&HC))
                    .WriteLine(txtNumber.Text)

                    If .IsOpen Then .Close()
                End With
            Catch ex As Exception
                ' Any port error is swallowed after the port is closed, so typing goes on even
                ' when the device is missing or busy.
                If SP.IsOpen Then SP.Close()
            End Try

        Else


            Try
                With SP
                    .PortName = My.Settings.Port_Name
                    If Not .IsOpen Then
                        .Open()
                    End If

                    ' When the box is emptied, only the form feed is sent.
                    .Write(Chr(&HC))

                    If .IsOpen Then .Close()
                End With
            Catch ex As Exception
                If SP.IsOpen Then SP.Close()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Opens a fixed web page in the default browser.
    ''' </summary>
    Private Sub btnOpenWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenWeb.Click
        Process.Start("https://iak.id/webapp/dashboard")
    End Sub

    Private Sub btnWebAPI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWebAPI.Click
        Process.Start("https://developer.iak.id/home")
    End Sub
    ''' <summary>
    ''' Choosing a type moves focus to the number box.
    ''' </summary>
    Private Sub cboTipe_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTipe.SelectedIndexChanged
        txtNumber.Select()
    End Sub

    Private Sub btnPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPay.Click
        With Postpaid_List
            .Show()
            .Focus()
            .BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' Stops status polling first, so the timer no longer writes into RTBResponse once the panel
    ''' has been cleared. Fresh reference values are fetched afterwards.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        TimerCekStatus.Stop()
        Clear_MopulText()

        GET_Reff_Inquiry()
        GET_Reff()
    End Sub

    ''' <summary>
    ''' Reloads the price list while showing the wait cursor.
    ''' </summary>
    Private Sub btnReload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReload.Click
        Cursor = Cursors.WaitCursor

        GetPriceList()

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Resets the form for a new cash sale.
    ''' </summary>
    Sub FIRST_LOAD()
        GET_NUM()
        txtJurnal_ID.Text = "Auto"
        lblDate.Text = Format(DateTime.Today.Date, "dd MMMM yyyy")
        Status_Sales = "Cash Sales"

        SimpanToolStripMenuItem.Enabled = False
        BayarToolStripMenuItem.Enabled = False
        PendingTransaksiToolStripMenuItem.Enabled = False


        ' Status_Sales was set to "Cash Sales" just above, so this test always holds and customer
        ' "000" is loaded through CEK_Customer.
        If Status_Sales = "Cash Sales" Then txtKode_C.Text = "000" : Call CEK_Customer()

        Jenis_Sales = "New"
        Pending = False
        CardStatus = False

        lblDate.Text = Date.Today

        StripSalesList.Enabled = True

        ' This only turns the box on; a false global leaves the check state from before.
        If GlobalVariable.Auto_Qty = True Then chkQty.CheckState = CheckState.Checked

        If GlobalVariable.Auto_Disc = True Then
            chkDisc.CheckState = CheckState.Checked
            ' The discount unit follows the Standard_Disc setting, and any value other than
            ' "Rupiah" selects percent.
            If My.Settings.Standard_Disc = "Rupiah" Then rdoRP.Checked = True Else rdoPercent.Checked = True
        End If

        txtKode_C.Enabled = True
        btnPoint.Enabled = True
        StripSalesList.Enabled = True
        btnPending.Enabled = True

        txtKodeBarang.Enabled = True
        txtNamaBarang.Enabled = True
        btnCariBarang.Enabled = True
        txtQty.Enabled = True
        txtHarga.Enabled = True
        txtDisc.Enabled = True
        txtDisc2.Enabled = True

        NonBKP = 0
        Sales_Change_Qty.Close()
        OldPoint_Added = 0
        Sumber = "Standard"

        ' Overrides the earlier Enabled = True. With automatic pricing the price box is locked and
        ' its text shown in blue; manual pricing unlocks it with white text.
        If My.Settings.Auto_Price = True Then
            txtHarga.Enabled = False
            txtHarga.ForeColor = Color.Blue
        Else
            txtHarga.Enabled = True
            txtHarga.ForeColor = Color.White
        End If

        ' txtDisc2 is locked or unlocked together with txtDisc, but only txtDisc's color changes.
        If My.Settings.Auto_Disc = True Then
            txtDisc.Enabled = False
            txtDisc2.Enabled = False
            txtDisc.ForeColor = Color.Blue
        Else
            txtDisc.Enabled = True
            txtDisc2.Enabled = True
            txtDisc.ForeColor = Color.White
        End If

        ' Focus goes to the customer code for customer-based sales, otherwise to the item code
        ' when there is a single location; with several locations, the location list is focused
        ' and opened.
        If Customer_Based = True Then
            txtKode_C.Select()
        ElseIf My.Settings.MultiLocation = False Then
            txtKodeBarang.Select()
        Else
            cboLocation.Select()
            cboLocation.DroppedDown = True
        End If

    End Sub

    ''' <summary>
    ''' Applies the same focus rule as the end of FIRST_LOAD without resetting anything.
    ''' </summary>
    Sub LANJUT()

        If Customer_Based = True Then
            txtKode_C.Select()
        ElseIf My.Settings.MultiLocation = False Then
            txtKodeBarang.Select()
        Else
            cboLocation.Select()
            cboLocation.DroppedDown = True
        End If

    End Sub


End Class
