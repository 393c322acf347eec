' Handles the keyboard, click and selection events of the sales invoice form. It steers focus from
' field to field on Enter, filters numeric keys, opens lookup forms, and saves and prints the
' invoice. Amounts pass through shared fields such as GrandTotal, Bayar, Sisa and
' TotalSebelumDiscAkhir: the text boxes fill them on Enter, and btnSimpan_Click reads them back.
' The Enter chain txtBayar → txtJW enables btnSimpan. btnSimpan_Click then writes the head before
' the detail lines and ends by clicking SimpanToolStripMenuItem. Jenis_Sales and Status_Sales
' decide whether lines are inserted fresh or replaced, and whether the linked order is rewritten
' too.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar

Partial Public Class Sales_Faktur
    Inherits Office2007Form

    ''' <summary>
    ''' Opens the shared Find_Customer form as an MDI child. Status is set before Show, so the value
    ''' is already in place when the form appears or is brought back.
    ''' </summary>
    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCariMember.Click
        With Find_Customer
            .Status = "Sales_Faktur"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
    ''' <summary>
    ''' On Enter, blank input becomes 0 and the payment is capped at the grand total. Sisa is then
    ''' the unpaid part. For example, with a total of 150,000, typing 200000 is cut to 150,000 and
    ''' Sisa becomes 0, while typing 50000 leaves Sisa at 100,000.
    ''' </summary>
    Private Sub txtBayar_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBayar.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' GrandTotal is re-read from the text box rather than trusted from earlier, so it
            ' includes any Disc Akhir that txtDiscAkhir_TextChanged has already subtracted.
            GrandTotal = txtGrandTotal.Text
            If txtBayar.Text = "" Then
                txtBayar.Text = 0
            End If
            ' The pattern "###,##0" adds group separators, drops decimals and still shows a zero
            ' as 0.
            txtBayar.Text = Format(CDec(txtBayar.Text), "###,##0")
            Bayar = txtBayar.Text

            'Cek Pembayaran tidak boleh lebih besar dari Penjualan
            If Bayar > GrandTotal Then
                MsgBox("Pembayaran lebih besar dari Total Penjualan. Pembayaran akan disesuaikan.")
                txtBayar.Text = Format(CDec(GrandTotal), "###,##0")
                Bayar = txtBayar.Text
            End If

            Sisa = GrandTotal - Bayar
            txtSisa.Text = Format(CDec(Sisa), "###,##0")
            ' A blank txtJW is set to 0 because txtJW_KeyDown ignores Enter on empty text, which
            ' would leave the save button disabled.
            If txtJW.Text = "" Then
                txtJW.Text = 0
            End If
            txtJW.Select()
        End If
    End Sub

    ''' <summary>
    ''' Lets through only digits, the period and backspace (character code 8). Any other key is
    ''' replaced by Chr(0), which swallows it.
    ''' </summary>
    Private Sub txtBayar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBayar.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' On Enter, adds the number in txtJW as days to the date shown in lblDate and writes the
    ''' result to txtJT. For example, 30 gives the date thirty days later and 0 gives the same date.
    ''' Focus then moves to cboAkun and saving is enabled.
    ''' </summary>
    Private Sub txtJW_KeyDown(sender As Object, e As KeyEventArgs) Handles txtJW.KeyDown
        If e.KeyCode = Keys.Enter And txtJW.Text <> "" Then
            Dim Ex As Double = txtJW.Text
            Dim Dat As Date = lblDate.Text

            txtJT.Text = DateAdd(DateInterval.Day, Ex, Dat)

            cboAkun.Select()
            btnSimpan.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Uses the same key filter as txtBayar, so only digits, period and backspace reach the box.
    ''' </summary>
    Private Sub txtJW_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtJW.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Saves the invoice and then offers to print it. The credit check runs before any database
    ''' call, so a refused sale writes nothing.
    ''' </summary>
    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click
        Sisa = txtSisa.Text
        SisaLimit = txtSisaLimit.Text

        ' Applies only to a customer with Limited set. For example, with SisaLimit at 100,000 and
        ' an unpaid Sisa of 150,000, the sale stops here.
        If Limited = True And SisaLimit < Sisa Then
            MsgBox("Sisa Limit Tidak Mencukupi. Transaksi Tidak Dapat Dilanjutkan.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Lets pending window messages run, such as closing the limit prompt and repainting,
        ' before the database work blocks the UI thread.
        System.Windows.Forms.Application.DoEvents()
        ' SUM_DB and CEK_HEAD run first because HeadStatus, read next, decides between updating
        ' the existing head row and inserting a new one.
        SUM_DB()
        CEK_HEAD()
        If HeadStatus = True Then
            UPDATE_HEAD()
        Else
            INS_HEAD()
        End If

        ' An invoice built from a sales order also updates that order's head row.
        If Status_Sales = "SO" Then
            UPDATE_HEAD_ORDER()
        End If
        ' For an edit, the existing lines are deleted before inserting, so a repeated save
        ' replaces the invoice lines instead of adding to them.
        If Jenis_Sales = "New" Then
            INS_DETAIL()
        Else
            DEL_JualDetail()
            INS_DETAIL()
        End If

        ' The order's detail lines are replaced the same way, deleted first and then inserted, so
        ' they match the saved invoice.
        If Status_Sales = "SO" Then
            DEL_JualDetailOrder()
            INS_DETAIL_Order()
        End If

        ' Yes prints and then saves, and No saves without printing. Cancel skips both and
        ' keeps the saved invoice on the form as an edit, so a later save replaces its lines.
        Msg = MsgBox("Cetak Faktur Penjualan?", MsgBoxStyle.YesNoCancel)
        If Msg = vbYes Then
            ' Only the "Medium" and "Medium Small" layouts print. Any other value of Ukuran_Faktur
            ' prints nothing but still goes on to the save click below.
            ReportType = My.Settings.Ukuran_Faktur
            Select Case ReportType
                Case "Medium"
                    ' With DirectPrint2 on, the DP_Medium object is filled and prints itself.
                    ' Otherwise the Crystal report file is loaded and sent to the printer.
                    If My.Settings.DirectPrint2 = True Then
                        With DP_Medium
                            .Source = "Faktur"
                            .dtPrintTemp = dtJualDetailTempF
                            .No_Fak = txtNoFak.Text
                            .Nama_C = txtNama_C.Text

                            .NonBKP = Format(NonBKP, "###,###.##")
                            .Grandtotal = Format(GrandTotal, "###,###.##")
                            ' A zero weight is sent as an empty string, so no " Kg" appears on the
                            ' printout.
                            If Berat <> 0 Then
                                .Berat = Format(Berat, "###,###.##") & " Kg"
                            Else
                                .Berat = ""
                            End If

                            .Bayar = txtBayar.Text
                            .JT = Convert.ToDateTime(txtJT.Text)
                            ' Kembali is Sisa negated. Because Bayar was capped at the grand
                            ' total, Sisa is not negative, so an unpaid 100,000 is sent as
                            ' -100,000 and full payment as 0.
                            .Kembali = Convert.ToDecimal(txtSisa.Text) * (-1)

                            ' An invoice opened for editing prints with the "-Reprint" suffix.
                            If Edited = False Then
                                .Reprint = ""
                            Else
                                .Reprint = "-Reprint"
                            End If

                            .Print_To_Printer()
                        End With
                    Else
                        ' The previous report is closed before loading the next one. The selection
                        ' formula limits JualDetailTemp to rows whose NoFak equals this invoice
                        ' number, and parameters and login are set after the load and before
                        ' printing.
                        cryRpt.Close()
                        cryRpt.Load(Application.StartupPath & "\Report\rptNota_Medium.rpt")
                        cryRpt.RecordSelectionFormula = "{JualDetailTemp.NoFak}='" & txtNoFak.Text & "'"
                        GET_Parameter()
                        CrDBLogin()
                        CR.ReportSource = cryRpt
                        ' The "No Printer" setting leaves the report's own printer in place.
                        If My.Settings.Printer_Faktur <> "No Printer" Then
                            cryRpt.PrintOptions.PrinterName = My.Settings.Printer_Faktur
                        End If
                        ' Prints one copy, not collated, starting from page 1.
                        cryRpt.PrintToPrinter(1, False, 1, 0)
                        ' With Double_Print on, the user may print a second document from the _SJ
                        ' layout, using the same invoice filter and printer.
                        If My.Settings.Double_Print = True Then
                            Msg = MsgBox("Print Surat Jalan ??", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                            If Msg = vbYes Then
                                cryRpt.Close()
                                cryRpt.Load(Application.StartupPath & "\Report\rptNota_Medium_SJ.rpt")
                                cryRpt.RecordSelectionFormula = "{JualDetailTemp.NoFak}='" & txtNoFak.Text & "'"
                                GET_Parameter()
                                CrDBLogin()
                                CR.ReportSource = cryRpt
                                If My.Settings.Printer_Faktur <> "No Printer" Then
                                    cryRpt.PrintOptions.PrinterName = My.Settings.Printer_Faktur
                                End If
                                cryRpt.PrintToPrinter(1, False, 1, 0)
                            End If
                        End If
                    End If
                Case "Medium Small"
                    If My.Settings.DirectPrint2 = True Then
                        With DP_Medium_Small
                            .Source = "Faktur"
                            .dtPrintTemp = dtJualDetailTempF
                            .No_Fak = txtNoFak.Text
                            .Nama_C = txtNama_C.Text

                            .NonBKP = Format(NonBKP, "###,###.##")
                            .Grandtotal = Format(GrandTotal, "###,###.##")
                            ' Unlike the Medium branch, the weight is always formatted and
                            ' suffixed with " Kg", even when it is zero.
                            .Berat = Format(Berat, "###,###.##") & " Kg"

                            .Bayar = txtBayar.Text
                            .Kembali = Convert.ToDecimal(txtSisa.Text) * (-1)

                            If Edited = False Then
                                .Reprint = ""
                            Else
                                .Reprint = "-Reprint"
                            End If

                            .Print_To_Printer()
                        End With
                    Else
                        cryRpt.Close()
                        cryRpt.Load(Application.StartupPath & "\Report\rptNota_Medium_Small.rpt")
                        cryRpt.RecordSelectionFormula = "{JualDetailTemp.NoFak}='" & txtNoFak.Text & "'"
                        GET_Parameter()
                        CrDBLogin()
                        CR.ReportSource = cryRpt
                        If My.Settings.Printer_Faktur <> "No Printer" Then
                            cryRpt.PrintOptions.PrinterName = My.Settings.Printer_Faktur
                        End If
                        cryRpt.PrintToPrinter(1, False, 1, 0)
                    End If
            End Select
            ' PerformClick does not raise Click on a disabled menu item, so the item is enabled
            ' first.
            SimpanToolStripMenuItem.Enabled = True
            SimpanToolStripMenuItem.PerformClick()
        ElseIf Msg = vbNo Then
            SimpanToolStripMenuItem.Enabled = True
            SimpanToolStripMenuItem.PerformClick()
        Else
            ' Cancel leaves the form in Edit mode, so the next btnSimpan click takes the
            ' delete-then-insert path.
            Jenis_Sales = "Edit"
            Exit Sub
        End If
        ' The form returns to a new plain sale after Yes or No at the print prompt.
        Jenis_Sales = "New"
        ' The order status is reset as well, so the next sale does not touch the previous sales
        ' order.
        Status_Sales = "Sales"
    End Sub

    ''' <summary>
    ''' Offers a tax invoice only when both the PPN and Split_BKP settings are on and some of the
    ''' total is taxable. For example, a total of 150,000 with NonBKP of 50,000 leaves 100,000 and
    ''' prompts, while an all-NonBKP sale leaves 0 and skips the prompt.
    ''' </summary>
    Sub Print_Faktur()
        If My.Settings.PPN = True And My.Settings.Split_BKP = True Then
            Dim hasil1 As Double = 0
            hasil1 = Convert.ToDecimal(txtGrandTotal.Text) - NonBKP

            If hasil1 > 0 Then
                Msg = MsgBox("Cetak Faktur Pajak?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                If Msg = vbYes Then
                    ReportType = My.Settings.Ukuran_Faktur
                    Try
                        Select Case ReportType
                            Case "Medium"
                                cryRpt.Close()
                                cryRpt.Load(Application.StartupPath & "\Report\rptNota_Medium.rpt")
                                ' The extra BKP=True condition prints only the taxable lines of
                                ' this invoice, with parameters from GET_Parameter_Faktur instead
                                ' of GET_Parameter.
                                cryRpt.RecordSelectionFormula = "{JualDetailTemp.NoFak}='" & txtNoFak.Text & "' AND {JualDetailTemp.BKP}=True"
                                GET_Parameter_Faktur()
                                CrDBLogin()
                                CR.ReportSource = cryRpt
                                If My.Settings.Printer_Faktur <> "No Printer" Then
                                    cryRpt.PrintOptions.PrinterName = My.Settings.Printer_Faktur
                                End If
                                cryRpt.PrintToPrinter(1, False, 1, 0)

                            Case "Medium Small"
                                cryRpt.Close()
                                cryRpt.Load(Application.StartupPath & "\Report\rptNota_Medium_Small.rpt")
                                cryRpt.RecordSelectionFormula = "{JualDetailTemp.NoFak}='" & txtNoFak.Text & "' AND {JualDetailTemp.BKP}=True"
                                GET_Parameter_Faktur()
                                CrDBLogin()
                                CR.ReportSource = cryRpt
                                If My.Settings.Printer_Faktur <> "No Printer" Then
                                    cryRpt.PrintOptions.PrinterName = My.Settings.Printer_Faktur
                                End If
                                cryRpt.PrintToPrinter(1, False, 1, 0)
                        End Select
                    Catch ex As Exception
                        ' Any load, login or print error is passed to HandleError, so a failed tax
                        ' printout does not escape this method.
                        HandleError(ex, "N/A (Handled by Global)", "", True)
                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up the chosen account by name with a parameterised query. Its CF, MT and PM flags
    ''' decide whether the BG form opens. If several rows match, the last one's flags win, and if
    ''' none match, all three stay False and BG is not opened.
    ''' </summary>
    Private Sub cboAkun_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboAkun.SelectionChangeCommitted
        Dim Limited_C2 As Boolean
        Dim MT, PM As Boolean
        Dim Cmd1 As New SqlCommand
        With Cmd1
            .CommandText = "Select * From Akun_Daftar WHERE NamaAkun=@NamaAkun"
            .Parameters.AddWithValue("@NamaAkun", cboAkun.Text)
        End With
        Try
            Reader = ExecuteReaderSafe(Cmd1)
            Do While Reader.Read
                Limited_C2 = Reader("CF")
                MT = Reader("MT")
                PM = Reader("PM")
            Loop
            ' The shared Reader is closed before BG is opened, so later code can run another
            ' reader.
            Reader.Close()
            If Limited_C2 = True And MT = True And PM = True Then
                With BG
                    .MdiParent = MDI_Parent
                    .Show()
                    .Focus()
                    .BringToFront()
                    ' BARU runs before the fields are filled, so the values below are the last
                    ' ones written to the form.
                    .BARU()

                    .Tipe.Text = "Masuk"
                    .TipeTrx.Text = "Penjualan"
                    .No_Trx.Text = txtNoFak.Text
                    .Tanggal.Text = Date.Today.Date
                    .TglEfektif.Text = Date.Today.Date
                    ' The date on TglPencairan is one month after today.
                    .TglPencairan.Text = DateAdd(DateInterval.Month, 1.0, Date.Today.Date)
                    .Nominal.Text = txtBayar.Text
                    .Administrasi.Text = 0
                End With
            End If
            ' Saving is enabled whether or not BG was opened.
            btnSimpan.Enabled = True
            btnSimpan.Focus()
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Private Sub cboAkun_KeyDown(sender As Object, e As KeyEventArgs) Handles cboAkun.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnSimpan.Enabled = True
            btnSimpan.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Location and Status are set before Show, so the item lookup opens with the current location.
    ''' </summary>
    Private Sub btnCariBarang_Click(sender As Object, e As EventArgs) Handles btnCariBarang.Click
        With Find_Barang
            .Lokasi = cboLocation.Text
            .Status = "Sales_Faktur"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Forwards to btnCariBarang, so the link and the button share one handler.
    ''' </summary>
    Private Sub lblCari_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        btnCariBarang.PerformClick()
    End Sub

    Private Sub lblBayar_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        BayarToolStripMenuItem.PerformClick()
    End Sub

    Private Sub lblClose_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        btnClose.PerformClick()
    End Sub

    ''' <summary>
    ''' On Enter, checks the location. For a new line, it presets the quantity to Qty_Multi and, if
    ''' chkQty is checked, accepts it at once. When editing a grid row, it only moves to the
    ''' quantity box.
    ''' </summary>
    Private Sub cboLocation_KeyDown(sender As Object, e As KeyEventArgs) Handles cboLocation.KeyDown
        If e.KeyCode = Keys.Enter Then
            CEK_Lokasi(cboLocation.Text)
            ' CEK_Lokasi reports through GlobalVariable.StatusLokasi, so the copy must follow that
            ' call.
            StatusLokasi = GlobalVariable.StatusLokasi
            If StatusLokasi = True Then
                If EditDG = False Then
                    ' Writing txtQty.Text raises txtQty_TextChanged, which runs
                    ' CEKMultiRange("Qty") before Qty_Entered or the focus change.
                    txtQty.Text = Qty_Multi
                    If chkQty.CheckState = CheckState.Checked Then
                        Qty_Entered()
                    Else
                        txtQty.Focus()
                    End If
                Else
                    txtQty.Select()
                End If
            Else
                MsgBox("Lokasi Tidak Tersedia", MsgBoxStyle.Critical)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the sales order lookup as an MDI child, with no Status set.
    ''' </summary>
    Private Sub btnFindSO_Click(sender As Object, e As EventArgs) Handles btnCariOrder.Click
        With Find_Sales_Order
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
    ''' <summary>
    ''' The menu item forwards to the button, so both take the same path.
    ''' </summary>
    Private Sub mnuCariOrder_Click(sender As Object, e As EventArgs) Handles mnuCariOrder.Click
        btnCariOrder.PerformClick()
    End Sub

    Private Sub mnuCariMember_Click(sender As Object, e As EventArgs) Handles mnuCariMember.Click
        btnCariMember.PerformClick()
    End Sub

    Private Sub mnuCariBarang_Click(sender As Object, e As EventArgs) Handles mnuCariBarang.Click
        btnCariBarang.PerformClick()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        btnCariMember.PerformClick()
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        btnCariOrder.PerformClick()
    End Sub

    Private Sub cboPPN_KeyDown(sender As Object, e As KeyEventArgs) Handles cboPPN.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtKode_C.Select()
        End If
    End Sub

    ''' <summary>
    ''' Once grid rows exist, a mouse click on the PPN box shows a message and moves focus to the
    ''' item code.
    ''' </summary>
    Private Sub cboPPN_MouseClick(sender As Object, e As MouseEventArgs) Handles cboPPN.MouseClick
        If DGX.RowCount > 0 Then
            MsgBox("PPN Tidak dapat diubah bila saat barang sudah masuk.", MsgBoxStyle.Information)
            txtKodeBarang.Select()
        End If
    End Sub

    ''' <summary>
    ''' Only a new invoice gets a fresh number. The two calls differ only in the fourth argument:
    ''' "F" for "PPN Included" and "N" otherwise. An edit keeps its number.
    ''' </summary>
    Private Sub cboPPN_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPPN.SelectedIndexChanged
        If Jenis_Sales = "New" Then
            If cboPPN.Text = "PPN Included" Then
                txtNoFak.Text = GET_NEW_NUM("NoFaktur", "JualHead", 12, "F", "yy", "", "")
            Else
                txtNoFak.Text = GET_NEW_NUM("NoFaktur", "JualHead", 12, "N", "yy", "", "")
            End If
            txtKode_C.Select()
        End If
    End Sub

    ' -----------------------------------------------------------------------
    ' DISC AKHIR Controls
    ' -----------------------------------------------------------------------

    Private Sub DiscAkhirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DiscAkhirToolStripMenuItem.Click
        ' Shortcut keyboard -- fokuskan ke textbox Disc Akhir
        txtDiscAkhir.Select()
    End Sub

    ''' <summary>
    ''' Mengembalikan nilai Disc Akhir sebagai Decimal yang valid.
    ''' </summary>
    Private Function GetDiscAkhirValid() As Decimal
        ' Coba parse isi textbox tanpa error handler Try/Catch
        ' Normalisasi: strip koma ribuan agar Decimal.TryParse tidak gagal pada input seperti "100,000"
        Dim strVal As String = txtDiscAkhir.Text.Trim().Replace(",", "")
        ' Returns 0 instead of raising an error. For example, "abc" gives 0, -5 gives 0, and
        ' 600,000 against a TotalSebelumDiscAkhir of 500,000 gives 0, while "50,000" becomes 50000
        ' after the commas are stripped and is returned as is.
        Dim parsed As Decimal
        If Not Decimal.TryParse(strVal, parsed) Then
            ' Input tidak bisa di-parse sama sekali (misal hanya awalan kata seperti "Cash")
            Return 0D
        End If
        ' Nilai tidak boleh negatif
        If parsed < 0D Then
            Return 0D
        End If
        ' Nilai tidak boleh melebihi Total Penjualan (bukan Grand Total, karena Grand Total
        ' sudah dikurangi disc akhir sehingga membuat perhitungan melingkar)
        If TotalSebelumDiscAkhir > 0 AndAlso parsed > CDec(TotalSebelumDiscAkhir) Then
            ' The upper bound applies only when TotalSebelumDiscAkhir is above 0. At 0, any
            ' non-negative value passes.
            Return 0D
        End If
        Return parsed
    End Function

    ''' <summary>
    ''' Enter moves on to txtBayar only after a valid value. Text that will not parse, a negative
    ''' value, or one above TotalSebelumDiscAkhir shows a message, resets to 0 and keeps focus here.
    ''' This bound has no above-0 check, so at a total of 0 every positive value is refused.
    ''' </summary>
    Private Sub txtDiscAkhir_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDiscAkhir.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' --- 1. Cek Kosong ---
            If txtDiscAkhir.Text = "" Then
                ' Setting the text raises txtDiscAkhir_TextChanged, so the grand total is rebuilt
                ' with no discount.
                txtDiscAkhir.Text = 0
            Else
                ' --- 2. Validasi Format & Nilai ---
                ' Normalisasi input: strip koma ribuan sebelum di-parse
                Dim strVal As String = txtDiscAkhir.Text.Trim().Replace(",", "")
                Dim parsed As Decimal
                If Not Decimal.TryParse(strVal, parsed) Then
                    ' Input bukan angka (misal "Cash", huruf, karakter acak dari barcode scanner)
                    MsgBox("Diskon Akhir tidak valid.", MsgBoxStyle.Exclamation)
                    ' The reset also runs TextChanged, which undoes any partial deduction typed so
                    ' far.
                    txtDiscAkhir.Text = 0
                    txtDiscAkhir.Select()
                    Return
                End If
                ' Nilai tidak boleh negatif
                If parsed < 0D Then
                    MsgBox("Diskon Akhir tidak boleh negatif.", MsgBoxStyle.Exclamation)
                    txtDiscAkhir.Text = 0
                    txtDiscAkhir.Select()
                    Return
                End If
                ' Nilai tidak boleh melebihi Total Penjualan sebelum disc akhir
                ' (bukan Grand Total, karena Grand Total sudah dikurangi disc akhir)
                If parsed > CDec(TotalSebelumDiscAkhir) Then
                    MsgBox("Diskon Akhir (" & Format(parsed, "###,##0") & ") melebihi Total Penjualan (" & Format(CDec(TotalSebelumDiscAkhir), "###,##0") & ")." & vbCrLf &
                           "Nilai dikembalikan ke 0. Periksa apakah barcode tidak sengaja ter-scan ke kolom ini.", MsgBoxStyle.Exclamation)
                    txtDiscAkhir.Text = 0
                    txtDiscAkhir.Select()
                    Return
                End If
                ' --- 3. Format ---
                txtDiscAkhir.Text = Format(CDec(txtDiscAkhir.Text), "###,##0")
            End If

            ' Pindah ke textbox Bayar
            txtBayar.Select()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change to the text, whether typed or set from code. It rewrites txtGrandTotal
    ''' as the base total minus the discount. For example, a base of 500,000 with 50,000 typed shows
    ''' 450,000, and text that will not parse counts as 0.
    ''' </summary>
    Private Sub txtDiscAkhir_TextChanged(sender As Object, e As EventArgs) Handles txtDiscAkhir.TextChanged
        ' Baca langsung dari textbox yang dikelola, jangan gunakan variabel global yang bisa stale
        Dim discAkhirNow As Double
        If txtDiscAkhir.Text = "" Then
            discAkhirNow = 0
        Else
            ' Double.TryParse accepts the current culture's group separators by default, so the
            ' value formatted on Enter still parses here.
            If Not Double.TryParse(txtDiscAkhir.Text, discAkhirNow) Then
                discAkhirNow = 0
            End If
        End If
        ' Pastikan base Grand Total selalu menggunakan nilai sebelum Disc Akhir,
        ' bukan Grand Total yang mungkin sudah dipotong melalui textbox ini.
        Dim baseGrandTotal As Double = TotalSebelumDiscAkhir
        ' When no pre-discount total is set, the shared GrandTotal is used as the base instead.
        If baseGrandTotal = 0 Then
            baseGrandTotal = GrandTotal
        End If
        txtGrandTotal.Text = Format(CDec(baseGrandTotal - discAkhirNow), "###,##0")
    End Sub

    ' -----------------------------------------------------------------------

    Private Sub btnCariMember2_Click(sender As Object, e As EventArgs) Handles btnCariMember2.Click
        ' Forwards to btnCariMember, so the second button opens the same customer lookup.
        btnCariMember.PerformClick()
    End Sub

    Private Sub btnCariBarang2_Click(sender As Object, e As EventArgs) Handles btnCariBarang2.Click
        btnCariBarang.PerformClick()
    End Sub

    Private Sub btnCariOrder2_Click(sender As Object, e As EventArgs) Handles btnCariOrder2.Click
        btnCariOrder.PerformClick()
    End Sub

    ''' <summary>
    ''' Only moves focus. The payment is computed when Enter is pressed in txtBayar.
    ''' </summary>
    Private Sub btnBayar_Click(sender As Object, e As EventArgs) Handles btnBayar.Click
        txtBayar.Select()
    End Sub

    Private Sub btnDisc_Click(sender As Object, e As EventArgs) Handles btnDisc.Click
        txtDiscAkhir.Select()
    End Sub

    Private Sub txtQty_LostFocus(sender As Object, e As EventArgs) Handles txtQty.LostFocus
        If Qty_Lost_Focus = False Then
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Stores the checkbox state in user settings and saves it right away. Turning it on shows
    ''' history only when an item code is already entered.
    ''' </summary>
    Private Sub chkHistory_CheckedChanged(sender As Object, e As EventArgs) Handles chkHistory.CheckedChanged
        If chkHistory.Checked = True Then
            My.Settings.HistoryHarga = True
            If txtKodeBarang.Text <> "" Then
                Show_History()
            End If
        Else
            My.Settings.HistoryHarga = False
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Returns early when Auto_Price is on and ManualPrice is off. Otherwise it fills DGXHistory
    ''' with up to five past sales of this item to this customer, newest first.
    ''' </summary>
    Private Sub Show_History()
        If My.Settings.Auto_Price And ManualPrice = False Then
            Exit Sub
        End If
        ' Apostrophes are doubled so names or codes that contain one stay inside the string
        ' literals. The price shown is Harga times Konversi, for example 1,000 × 12 = 12,000.
        Dim SQL As String = "SELECT TOP 5 TglFaktur,Qty,Satuan2 as Satuan, (Harga*Konversi) as Harga FROM Jual_Head_Detail WHERE Customer='" & txtNama_C.Text.Replace("'", "''") & "' AND KodeBrg='" & txtKodeBarang.Text.Replace("'", "''") & "' Order By TglFaktur DESC"
        Dim DT As New DataTable
        DTCreate(SQL, DT)
        With DGXHistory
            .RowHeadersVisible = False

            ' The columns are formatted after binding because they are generated from the
            ' DataTable. Their names must match the aliases in the SELECT, or Columns(...) finds
            ' nothing.
            .DataSource = DT

            With .Columns("TglFaktur")
                .HeaderText = "Tanggal"
                .DefaultCellStyle.Format = "dd-MM-yyyy"
                .Width = 80
            End With

            With .Columns("Qty")
                .Width = 40
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Satuan")
                .Width = 50
            End With

            With .Columns("Harga")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
        End With
    End Sub

    ''' <summary>
    ''' Opens the list on focus, so the unit can be chosen with the arrow keys and Enter.
    ''' </summary>
    Private Sub cboSatuan_GotFocus(sender As Object, e As EventArgs) Handles cboSatuan.GotFocus
        cboSatuan.DroppedDown = True
    End Sub

    ''' <summary>
    ''' Enter or the Right arrow moves on to the price, and the Left arrow goes back to the
    ''' quantity.
    ''' </summary>
    Private Sub cboSatuan_KeyDown(sender As Object, e As KeyEventArgs) Handles cboSatuan.KeyDown
        If e.KeyCode = Keys.Enter Then
            GoTo_Harga()
        ElseIf e.KeyCode = Keys.Left Then
            txtQty.Select()
        ElseIf e.KeyCode = Keys.Right Then
            GoTo_Harga()
        End If
    End Sub

    ''' <summary>
    ''' The Focused check means changes made from code while another control has focus do not run
    ''' CEKMultiRange.
    ''' </summary>
    Private Sub cboSatuan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSatuan.SelectedIndexChanged
        If cboSatuan.Focused = True Then
            CEKMultiRange("cboSatuan")
        End If
    End Sub

    ''' <summary>
    ''' CekLock is checked against today's date on Shown, after the form has loaded. A true result
    ''' closes the form before any input.
    ''' </summary>
    Private Sub Sales_Faktur_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If CekLock(Today.Date) Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Every change, including the Qty_Multi preset written from cboLocation_KeyDown, runs
    ''' CEKMultiRange("Qty").
    ''' </summary>
    Private Sub txtQty_TextChanged(sender As Object, e As EventArgs) Handles txtQty.TextChanged
        CEKMultiRange("Qty")
    End Sub
End Class
