' Handles keyboard entry for the sales invoice form's line-item boxes and fills the Crystal
' Reports parameters used to print the invoice. Enter in each box runs checks before handing off
' to Qty_Entered, Harga_Entered, Disc_Entered or Disc_Entered_2: a digit-length barcode guard, a
' floor at the cost price and a discount ceiling taken from settings. KeyPress handlers limit what
' can be typed, and the KeyDown guards catch values that still get through. GET_Parameter_Faktur
' reads form boxes, form fields and shared GlobalVariable values and writes each one into a named
' parameter of GlobalVariable.cryRpt, so that report must already be loaded and must define every
' name used.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Partial Public Class Sales_Faktur
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Builds the invoice report parameters. The same four-step block repeats for each name: look
    ''' up the definition by name, take its CurrentValues, add a new ParameterDiscreteValue and call
    ''' ApplyCurrentValues. A fresh discrete value is created each time, so no two parameters share
    ''' one value object.
    ''' </summary>
    Public Sub GET_Parameter_Faktur()

        ' GlobalVariable.Cust has to be set here, before the "Cust" block further down reads it.
        GlobalVariable.Cust = txtNama_C.Text.ToString
        ' The form field Pay takes the typed payment, but the report's "Pay" parameter below is
        ' set from GrandTotal - NonBKP, not from this box.
        Pay = txtBayar.Text

        'Add Parameter Naper
        GlobalVariable.crParameterFieldDefinitions = GlobalVariable.cryRpt.DataDefinition.ParameterFields
        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Naper")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        GlobalVariable.crParameterDiscreteValue.Value = GlobalVariable.Naper
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Alamat")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        GlobalVariable.crParameterDiscreteValue.Value = GlobalVariable.Alamat
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Telpon")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        GlobalVariable.crParameterDiscreteValue.Value = GlobalVariable.Telpon
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Promo")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        GlobalVariable.crParameterDiscreteValue.Value = GlobalVariable.Promo
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Cust")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        GlobalVariable.crParameterDiscreteValue.Value = GlobalVariable.Cust
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Disc_Akhir")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        ' Disc_Akhir is passed as the raw text of the box, so any thousands separators shown there
        ' go to the report unchanged.
        GlobalVariable.crParameterDiscreteValue.Value = txtDiscAkhir.Text
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Pay")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        ' The amount sent as "Pay" is the grand total less the non-BKP part; for example
        ' GrandTotal 150,000 and NonBKP 20,000 give 130,000.
        GlobalVariable.crParameterDiscreteValue.Value = GrandTotal - NonBKP
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("KEMBALI")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        ' KEMBALI always receives the fixed literal "SISA", whatever was paid.
        GlobalVariable.crParameterDiscreteValue.Value = "SISA"
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("NPWP")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        GlobalVariable.crParameterDiscreteValue.Value = GlobalVariable.NPWP
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Alamat_C")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        GlobalVariable.crParameterDiscreteValue.Value = GlobalVariable.Alamat_C
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Region")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        GlobalVariable.crParameterDiscreteValue.Value = GlobalVariable.Regions
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("JT")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        GlobalVariable.crParameterDiscreteValue.Value = txtJT.Text
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Reprint")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        ' The Reprint parameter is empty for a new invoice and "Reprint" when the form's Edited
        ' flag is set.
        If Edited = False Then
            GlobalVariable.crParameterDiscreteValue.Value = ""
        Else
            GlobalVariable.crParameterDiscreteValue.Value = "Reprint"
        End If
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("NonBKP")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        ' The NonBKP parameter is sent as 0, even though the NonBKP amount was already subtracted
        ' from "Pay" above.
        GlobalVariable.crParameterDiscreteValue.Value = 0
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("PPN")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        ' The tax rate comes from application settings rather than from the form.
        GlobalVariable.crParameterDiscreteValue.Value = My.Settings.PPN
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Charge")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        GlobalVariable.crParameterDiscreteValue.Value = 0
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        ' Both branches set "Barang" and "Jasa", so the report gets a value for each in every
        ' case. With Usaha_Jasa on, the goods and service totals come from their text boxes;
        ' otherwise both are 0.
        If My.Settings.Usaha_Jasa = True Then
            GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Barang")
            GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
            GlobalVariable.crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
            GlobalVariable.crParameterDiscreteValue.Value = txtTotalBrg.Text
            GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
            GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

            GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Jasa")
            GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
            GlobalVariable.crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
            GlobalVariable.crParameterDiscreteValue.Value = txtTotalJasa.Text
            GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
            GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)
        Else
            GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Barang")
            GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
            GlobalVariable.crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
            GlobalVariable.crParameterDiscreteValue.Value = 0
            GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
            GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

            GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Jasa")
            GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
            GlobalVariable.crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
            GlobalVariable.crParameterDiscreteValue.Value = 0
            GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
            GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)
        End If
    End Sub
    ''' <summary>
    ''' Enter with a code typed looks the item up through CEK_BarcodeOnMultiHarga. Enter on an empty
    ''' code box clicks the Bayar menu item, so a bare Enter here works as the pay shortcut. F5
    ''' opens Find_Barang as an MDI child, passing the selected location and the status
    ''' "Sales_Faktur".
    ''' </summary>
    Private Sub txtKodeBarang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodeBarang.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKodeBarang.Text <> "" Then
                CEK_BarcodeOnMultiHarga()
            Else
                BayarToolStripMenuItem.PerformClick()
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            With Find_Barang
                .Lokasi = cboLocation.Text
                .Status = "Sales_Faktur"
                .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Gives the name box the same F5 item search as the code box, with the same location and
    ''' status.
    ''' </summary>
    Private Sub txtNamaBarang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNamaBarang.KeyDown
        If e.KeyCode = Keys.F5 Then
            With Find_Barang
                .Lokasi = cboLocation.Text
                .Status = "Sales_Faktur"
                .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Trims the value and strips commas, then returns False if nothing is left or if any character
    ''' is not a digit. A value with a decimal point, such as "12.5", is therefore never treated as
    ''' a barcode. It returns True only when the digit count is greater than MaxWajar. For example,
    ''' with MaxWajar 7, "12,345,678" becomes "12345678", which has 8 digits, so the result is True.
    ''' </summary>
    Private Function IsBarcodeLike(ByVal Nilai As String, ByVal MaxWajar As Integer) As Boolean
        ' Barcode terdeteksi jika berupa angka dan jumlah karakternya lebih
        ' dari MaxWajar (Qty wajar max 7 digit, Harga wajar max 9 digit).
        Dim Bersih As String = Nilai.Trim().Replace(",", "")
        If Bersih = "" Then Return False
        For Each c As Char In Bersih
            If Not Char.IsDigit(c) Then Return False
        Next
        Return Bersih.Length > MaxWajar
    End Function

    Private Sub txtQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        ' Enter on an empty Qty box does nothing.
        If e.KeyCode = Keys.Enter And txtQty.Text <> "" Then
            ' Guard 1: cegah Qty berisi barcode yang ter-"masuk" ke satuan bayar
            If IsBarcodeLike(txtQty.Text, 7) Then
                MsgBox("Nilai Qty (" & txtQty.Text & ") terlalu panjang dan tampak seperti barcode." & vbCrLf & "Barcode seharusnya di-scan di kolom Kode Barang, bukan di Qty." & vbCrLf & "Nilai dikosongkan, silakan isi jumlah yang benar.", MsgBoxStyle.Exclamation)
                txtQty.Text = ""
                txtQty.Select()
                Exit Sub
            End If
            ' The text is compared to 0 through VB's implicit conversion. A zero quantity clears
            ' the box instead of moving on.
            If txtQty.Text > 0 Then
                ' Qty_Lost_Focus is False while the unit list opens or Qty_Entered runs, and it is
                ' set back to True when either finishes.
                Qty_Lost_Focus = False
                ' An item with several units opens the unit drop-down so the user can choose one.
                ' A single unit commits the quantity at once through Qty_Entered.
                If cboSatuan.Items.Count > 1 Then
                    cboSatuan.DroppedDown = True
                    cboSatuan.Select()
                Else
                    Qty_Entered()
                End If
                Qty_Lost_Focus = True
            Else
                txtQty.Text = ""
            End If
        End If
    End Sub
    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        ' Only digits, "." and backspace (code 8) get through; any other key is replaced with an
        ' empty character so it is not inserted. Commas cannot be typed but are ignored when
        ' counting length, because formatted text may contain them.
        If InStr("0123456789.", e.KeyChar) = 0 And Not (Asc(e.KeyChar) = 8) Then
            e.KeyChar = ""
        Else
            If Not (Asc(e.KeyChar) = 8) Then
                Dim tmp As String = txtQty.Text.Replace(",", "")
                ' Blocks an eighth character unless text is selected, in which case the keystroke
                ' replaces the selection. For example, "1,234,567" counts as 7 digits, so another
                ' digit is refused.
                If tmp.Length >= 7 And txtQty.SelectionLength = 0 Then
                    e.KeyChar = ""
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles Enter in the price box: a barcode guard, the cost-price floor, then Harga_Entered.
    ''' </summary>
    Private Sub txtHarga_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHarga.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Guard 2: cegah kolom Harga saat barcode terketik di sana -> kembalikan ke harga DGX
            If IsBarcodeLike(txtHarga.Text, 9) Then
                MsgBox("Nilai Harga (" & txtHarga.Text & ") terlalu panjang dan tampak seperti barcode." & vbCrLf & "Nilai dikembalikan ke harga master.", MsgBoxStyle.Exclamation)
                txtHarga.Text = Format(CDec(DGX("Harga", DGX.CurrentRow.Index).Value), "###,##0")
                txtHarga.Select()
                Exit Sub
            End If
            If e.KeyCode = Keys.Enter Then
                ' An empty price stops here without running Harga_Entered.
                If txtHarga.Text = "" Then
                    Exit Sub
                End If

                ' When selling below cost is not allowed, a price under txtHPP shows a message and
                ' is replaced by the cost. Harga_Entered still runs afterwards with the corrected
                ' value. For example, with cost 12,000 and a typed price of 10,000, the box
                ' becomes 12,000 and that price is committed.
                If My.Settings.Sales_Under_HPP = False Then
                    Dim Harga_Minimum_HPP, Harga_HPP As Double
                    ' Both texts are turned into Double by implicit conversion before the
                    ' comparison.
                    Harga_Minimum_HPP = txtHarga.Text
                    Harga_HPP = txtHPP.Text
                    If Harga_Minimum_HPP < Harga_HPP Then
                        MsgBox("Harga Jual Minimum yang diizinkan adalah " & txtHPP.Text & "", MsgBoxStyle.Critical)
                        txtHarga.Text = txtHPP.Text
                    End If
                End If
                Harga_Entered()

            ElseIf e.KeyCode = Keys.Left Then
                If My.Settings.MultiLocation = False Then
                    txtKodeBarang.Select()
                Else
                    cboLocation.Select()
                    cboLocation.DroppedDown = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the same filter as the Qty box, with a 9-character cap on the price instead of 7.
    ''' </summary>
    Private Sub txtHarga_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHarga.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Not (Asc(e.KeyChar) = 8) Then
            e.KeyChar = ""
        Else
            If Not (Asc(e.KeyChar) = 8) Then
                Dim tmp As String = txtHarga.Text.Replace(",", "")
                If tmp.Length >= 9 And txtHarga.SelectionLength = 0 Then
                    e.KeyChar = ""
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter on a non-empty first discount box checks it against My.Settings.MaxDisc, in either
    ''' percent or rupiah mode.
    ''' </summary>
    Private Sub txtDisc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDisc.KeyDown
        If e.KeyCode = Keys.Enter And txtDisc.Text <> "" Then
            ' In percent mode the ceiling is MaxDisc itself. A value over the ceiling is replaced
            ' by it, but Disc_Entered is not called, so the user must press Enter again to commit.
            If rdoPercent.Checked = True Then
                Dim Dsc_Now, Dsc_Maks As Double
                Dsc_Now = txtDisc.Text
                Dsc_Maks = My.Settings.MaxDisc
                If Dsc_Now > Dsc_Maks Then
                    MsgBox("Discount Maximum yang diizinkan adalah " & Dsc_Maks & "%", MsgBoxStyle.OkOnly)
                    txtDisc.Text = Dsc_Maks
                Else
                    Disc_Entered()
                End If

            ElseIf rdoRP.Checked = True Then
                Dim Dsc_Now, Dsc_Maks, Harga As Double
                Harga = txtHarga.Text
                Dsc_Now = txtDisc.Text
                Dsc_Maks = (My.Settings.MaxDisc / 100) * Harga
                If Dsc_Now > Dsc_Maks Then
                    MsgBox("Discount Maximum yang diizinkan adalah " & Format(CDec(Dsc_Maks), "###,##0") & "", MsgBoxStyle.OkOnly)
                    ' The ceiling is written unformatted, so a price of 49,995 with MaxDisc 10
                    ' puts 4999.5 in the box.
                    txtDisc.Text = Dsc_Maks
                Else
                    ' In rupiah mode, committing the first discount also forces the second
                    ' discount to 0 and reapplies it. Percent mode leaves the second discount as
                    ' it is.
                    Disc_Entered()
                    txtDisc2.Text = 0
                    Disc_Entered_2()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Checks the second discount on its own against the same ceiling as the first. The two
    ''' discounts are not added together for this check.
    ''' </summary>
    Private Sub txtDisc2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDisc2.KeyDown
        If e.KeyCode = Keys.Enter And txtDisc2.Text <> "" Then
            If rdoPercent.Checked = True Then
                Dim Dsc_Now, Dsc_Maks As Double
                Dsc_Now = txtDisc2.Text
                Dsc_Maks = My.Settings.MaxDisc
                If Dsc_Now > Dsc_Maks Then
                    MsgBox("Discount Maximum yang diizinkan adalah " & Dsc_Maks & "%", MsgBoxStyle.OkOnly)
                    txtDisc2.Text = Dsc_Maks
                Else
                    Disc_Entered_2()
                End If

            ElseIf rdoRP.Checked = True Then
                Dim Dsc_Now, Dsc_Maks, Harga As Double
                Harga = txtHarga.Text
                Dsc_Now = txtDisc2.Text
                ' Rupiah ceiling for the second discount, again MaxDisc percent of the current
                ' unit price.
                Dsc_Maks = (My.Settings.MaxDisc / 100) * Harga
                If Dsc_Now > Dsc_Maks Then
                    MsgBox("Discount Maximum yang diizinkan adalah " & Format(CDec(Dsc_Maks), "###,##0") & "", MsgBoxStyle.OkOnly)
                    txtDisc2.Text = Dsc_Maks
                Else
                    Disc_Entered_2()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The discount boxes allow the same characters as Qty and Harga but have no length cap.
    ''' </summary>
    Private Sub txtDisc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDisc.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Not (Asc(e.KeyChar) = 8) Then
            e.KeyChar = ""
        End If
    End Sub
    Private Sub txtDisc2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDisc2.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Not (Asc(e.KeyChar) = 8) Then
            e.KeyChar = ""
        End If
    End Sub
    ''' <summary>
    ''' Resets the shared Sales_Form_Status2 to 0 when the form closes.
    ''' </summary>
    Private Sub Sales_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        GlobalVariable.Sales_Form_Status2 = 0
    End Sub

End Class
