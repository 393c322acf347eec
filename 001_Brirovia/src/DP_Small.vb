''' <summary>
''' Builds a point-of-sale receipt and sends it line by line, as raw text with embedded escape
''' sequences, to the printer named in My.Settings.Printer_POS through a RawPrinterHelper. Callers
''' fill the public fields and dtPrintTemp, then call Print_To_Printer, which opens the printer,
''' runs PrintHeader, PrintBody and PrintFooter in that order, and closes the printer in a Finally
''' block. Every line goes through Print, and each line carries its own style prefix, chosen by
''' whether My.Settings.Width is "80". Besides these fields, the printers read values from the Sales
''' and Payment forms and from GlobalVariable.
''' </summary>
Public Class DP_Small
#Region "Print Variable"
    ''' <summary>
    ''' Escape sequences, each starting with Chr(27), that are joined in front of text. eNmlText,
    ''' eBigCharOff, eNormal and e12cpi hold the same characters, so swapping one for another in a
    ''' line changes nothing on paper.
    ''' </summary>
    Public Const eClear As String = Chr(27) + "@"
    Public Const eCentre As String = Chr(27) + "a1"
    Public Const eLeft As String = Chr(27) + "a0"
    Public Const eRight As String = Chr(27) + "a2"
    Public Const eDrawer2 As String = eClear + Chr(27) + "p" + Chr(0) + ".}"
    Public Const eDrawer As String = Chr(27) + "p" + Chr(0) + "@"
    Public Const eCut As String = Chr(27) + "i" + Chr(13) + Chr(10)
    Public Const eSmlText As String = Chr(27) + "!" + Chr(1)
    Public Const eNmlText As String = Chr(27) + "!" + Chr(0)
    Public Const eInit As String = Chr(27) + "!" + Chr(0) + Chr(13) + Chr(27) + "c6" + Chr(1) + Chr(27) + Chr(82) + Chr(51) + Chr(13) + Chr(10)
    Public Const eBigCharOn As String = Chr(27) + "!8"
    Public Const eBigCharOff As String = Chr(27) + "!" + Chr(0)
    Public Const eNormal As String = Chr(27) + "!" + Chr(0)
    Public Const e12cpi As String = Chr(27) + "!" + Chr(0)
    Public Const eBold As String = Chr(27) + "E" + Chr(1)
    Public Const eDblStrk As String = Chr(27) + "!" + Chr(16)
    Public Const eDblWdth As String = Chr(27) + "!" + Chr(32)
    Public Const eItalic As String = Chr(27) + "!@"
    Public Const eUnderline As String = Chr(27) + "!" + Chr(28)
    Public Const eDraft As String = Chr(27) + "!" + Chr(4)
    ''' <summary>
    ''' This one helper instance is shared by StartPrint, Print, EndPrint and OpenDrawer, and it
    ''' holds the open print session between those calls.
    ''' </summary>
    Private prn As RawPrinterHelper = New RawPrinterHelper
#End Region

    'Print Body 
    Public TotalNonBKP As String
    ''' <summary>
    ''' PrintBody reads these rows by position (index 5 is the description, index 16 the validity
    ''' flag) and by the column names Konversi, Qty, Harga, Discount, SubTotal, SubDiscount, Lokasi
    ''' and Satuan2, so any table assigned here needs that layout.
    ''' </summary>
    Public dtPrintTemp As System.Data.DataTable
    ''' <summary>
    ''' When above zero, this prints a DISCOUNT line in the body and the Anda Hemat line in the
    ''' footer.
    ''' </summary>
    Public TotalDisc As Double
    Public NonBKP As String
    ''' <summary>
    ''' Held as text but used in arithmetic for DPP, so it must convert to a number; it is also
    ''' printed exactly as given.
    ''' </summary>
    Public GrandTotal As String
    Public ChargeIDR As String
    Public Disc_Akhir As String
    Public Bayar As String
    ''' <summary>
    ''' A positive value prints as KEMBALI, a negative one as SISA, and zero prints nothing.
    ''' </summary>
    Public Kembali As Double
    Public Berat As String
    Public JT As Date
    Public No_Fak As String
    'Print Footer
    Public Nama_C As String
    ''' <summary>
    ''' Any non-empty value adds a Reprint line to the footer.
    ''' </summary>
    Public Reprint As String
    Public Source As String
    Public KTP_C As String
    Public NPWP_C As String
    ''' <summary>
    ''' Cash and Card are printed as given when non-empty; a non-empty Card also prints JenisKartu
    ''' and CardName.
    ''' </summary>
    Public Cash As String
    Public Card As String
    Public CardName As String
    Public JenisKartu As String
    Public Salesman As String

    ''' <summary>
    ''' Print_To_Printer and OpenDrawer check prn.PrinterIsOpen after opening instead of relying on
    ''' an exception, and no Print call should be made unless it is open.
    ''' </summary>
    Public Sub StartPrint()
        prn.OpenPrint(My.Settings.Printer_POS)
    End Sub

    Public Sub PrintHeader()
        ' The eDrawer sequence is sent first on every receipt, before the shop name.
        Print(eDrawer)
        ' Shop details come from GlobalVariable. The name line uses e12cpi even on narrow paper,
        ' while the address, phone and NPWP lines switch to eSmlText when Width is not "80".
        Print(eDblStrk + eCentre + e12cpi + eBold + GlobalVariable.Naper)
        If (My.Settings.Width = "80") Then
            Print(eDblStrk + e12cpi + GlobalVariable.Alamat)
        Else
            Print(eDblStrk + eSmlText + GlobalVariable.Alamat)
        End If
        If (My.Settings.Width = "80") Then
            Print(eDblStrk + e12cpi + GlobalVariable.Telpon)
        Else
            Print(eDblStrk + eSmlText + GlobalVariable.Telpon)
        End If
        ' The NPWP line prints only when the PPN setting is on.
        If (My.Settings.PPN) Then
            If (My.Settings.Width = "80") Then
                Print(eDblStrk + e12cpi + "NPWP : " + GlobalVariable.NPWP)
            Else
                Print(eDblStrk + eSmlText + "NPWP : " + GlobalVariable.NPWP)
            End If
        End If
        PrintDashesDouble()
        ' The customer label depends on mode: PASIEN in Apotek mode; otherwise MEMBER, unless
        ' Komisi is on, in which case no customer line prints at all.
        If (My.Settings.Apotek) Then
            If (My.Settings.Width = "80") Then
                Print(eDblStrk + e12cpi + "PASIEN : " + Sales.txtNama_C.Text)
            Else
                Print(eDblStrk + eSmlText + "PASIEN : " & Sales.txtNama_C.Text)
            End If
        Else
            If (My.Settings.Width = "80") Then
                If My.Settings.Komisi = False Then
                    Print(eDblStrk + e12cpi + "MEMBER : " + Sales.txtNama_C.Text)
                End If
            Else
                If My.Settings.Komisi = False Then
                    Print(eDblStrk + eSmlText + "MEMBER : " & Sales.txtNama_C.Text)
                End If
            End If
        End If
        ' The doctor line prints only in Apotek mode and only when a doctor name was entered.
        If (My.Settings.Apotek) Then
            If (Sales.txtNamaDokter.Text <> "") Then
                If (My.Settings.Width = "80") Then
                    Print(eDblStrk + e12cpi + "DOKTER : " + Sales.txtNamaDokter.Text)
                Else
                    Print(eDblStrk + eSmlText + "DOKTER : " & Sales.txtNamaDokter.Text)
                End If
            End If
        End If
        If (Sales.cboSalesman.Text <> "") Then
            If (My.Settings.Width = "80") Then
                Print(eDblStrk + e12cpi + "SALES  : " + Sales.cboSalesman.Text)
            Else
                Print(eDblStrk + eSmlText + "SALES  : " & Sales.cboSalesman.Text)
            End If
        End If
        ' The points block needs both the Point_Enabled setting and a member flagged on the Sales
        ' form; Print_Point opens with its own dash line.
        If (My.Settings.Point_Enabled) Then
            If Sales.Pointed_Member = True Then
                Print_Point()
            End If
        End If
        PrintDashes()
    End Sub

    ''' <summary>
    ''' Prints each item as a description line, a quantity-price-subtotal line and, if discounted, a
    ''' discount line, then the item count, the optional tax block, the totals and the payment
    ''' lines. PrintPPNBefore decides which of two places the tax block is printed in, and it prints
    ''' in only one of them.
    ''' </summary>
    Public Sub PrintBody()
        Dim Qty As String
        Dim lenQty As Integer
        Dim Harga As String
        Dim lenHrg As Integer
        Dim SubTotal As String
        Dim lenST As Integer
        Dim Disc As String
        Dim lenDisc As Integer
        Dim SubDisc As String
        Dim lenSubDisc As Integer
        Dim Lokasi As String
        Dim lenLok As Integer
        Dim lensatuan As Integer
        Dim disc_print As Boolean = False
        For Each row As DataRow In dtPrintTemp.Rows
            ' CBool throws if column 16 cannot convert to Boolean, which ends the receipt early;
            ' the Finally in Print_To_Printer still closes the printer.
            Dim Item_IsValid As Boolean = CBool(row(16))
            Dim Item_Description As String = ""
            Dim Konversi As Double
            If (Item_IsValid = True) Then
                Item_Description = row(5).ToString
            Else
                ' Items flagged invalid get a leading "**", and those two characters count toward
                ' the description length limit below.
                Item_Description = "**" & row(5).ToString
            End If
            ' Set on every row, so a discount line prints only for rows whose own SubDiscount is
            ' positive.
            If row("SubDiscount") > 0 Then
                disc_print = True
            Else
                disc_print = False
            End If
            ' Dividing Qty by Konversi and multiplying Harga and Discount by it shows both in the
            ' Satuan2 unit while leaving quantity times price unchanged. Example: Qty 24, Konversi
            ' 12 and Harga 1,500 print as 2 at 18,000.
            Konversi = CDbl(row("Konversi"))
            Qty = Format(row("Qty") / Konversi, "###,##0.##")
            Harga = Format(row("Harga") * Konversi, "###,###")
            Disc = "(" & Format(row("Discount") * Konversi, "###,###") & ")"
            SubTotal = Format(row("SubTotal"), "###,###")
            SubDisc = "(" & Format(row("SubDiscount"), "###,###") & ")"
            Lokasi = row("Lokasi").ToString
            Dim Satuan2 As String = row("Satuan2").ToString
            lenQty = Len(Qty)
            lenST = Len(SubTotal)
            lenHrg = Len(Harga)
            lenDisc = Len(Disc)
            lenSubDisc = Len(SubDisc)
            lenLok = Len(Lokasi)
            lensatuan = Len(Satuan2)

            ' Fixed-width columns: Qty is right-aligned in 4 characters; Satuan2 and Lokasi are
            ' padded or cut to exactly 5; Harga and Disc are right-aligned in 9 plus an X marker;
            ' SubTotal and SubDisc take 10. Values longer than their width are kept whole and push
            ' the rest of the line right. Example: "2" becomes "   2".
            If (lenQty <= 4) Then
                Qty = Space(4 - lenQty) & Qty
            End If
            If (lensatuan <= 5) Then
                Satuan2 = Satuan2 + Space(5 - lensatuan)
            Else
                ' Remove(5, n) keeps only the first 5 characters, so "KARTON" prints as "KARTO".
                Satuan2 = Satuan2.Remove(5, lensatuan - 5)
            End If
            If (lenHrg <= 9) Then
                ' Example: "18,000" is 6 characters long, so three spaces followed by "X18,000"
                ' give a 10-character column.
                Harga = Space(9 - lenHrg) & "X" & Harga
            Else
                Harga = "X" & Harga
            End If
            If (lenST <= 10) Then
                SubTotal = Space(10 - lenST) & SubTotal
            End If
            If (lenDisc <= 9) Then
                Disc = Space(9 - lenDisc) & "X" & Disc
            Else
                Disc = "X" & Disc
            End If
            If (lenSubDisc <= 10) Then
                SubDisc = Space(10 - lenSubDisc) & SubDisc
            End If
            If (lenLok <= 5) Then
                Lokasi = Lokasi + Space(5 - lenLok)
            Else
                Lokasi = Lokasi.Remove(5, lenLok - 5)
            End If
            ' Descriptions longer than CPL_M_Small are cut to that many characters, because Remove
            ' from that index drops the rest; shorter ones print whole.
            If (Len(Item_Description) <= My.Settings.CPL_M_Small) Then
                If (My.Settings.Width = "80") Then
                    Print(eDblStrk + e12cpi + eLeft + Item_Description)
                Else
                    Print(eDblStrk + eSmlText + eLeft + Item_Description)
                End If
            Else
                If (My.Settings.Width = "80") Then
                    Print(eDblStrk + e12cpi + eLeft + Item_Description.ToString.Remove(My.Settings.CPL_M_Small, Len(Item_Description.ToString()) - My.Settings.CPL_M_Small))
                Else
                    Print(eDblStrk + eSmlText + eLeft + Item_Description.ToString.Remove(My.Settings.CPL_M_Small, Len(Item_Description.ToString()) - My.Settings.CPL_M_Small))
                End If
            End If
            ' With Lokasi_Nota_POS on, the 5-character location leads the line. Example: "A1   " +
            ' " " + "   2" + " " + "BOTOL" + "   X18,000" + " =" + "    36,000".
            If (My.Settings.Lokasi_Nota_POS) Then
                If (My.Settings.Width = "80") Then
                    Print(eDblStrk + eRight + e12cpi + Lokasi + " " + Qty + " " + Satuan2 + Harga + " =" + SubTotal)
                Else
                    Print(eDblStrk + eRight + eSmlText + Lokasi + " " + Qty + " " + Satuan2 + Harga + " =" + SubTotal)
                End If
            Else
                If (My.Settings.Width = "80") Then
                    Print(eDblStrk + eRight + e12cpi + Qty + " " + Satuan2 + Harga + " =" + SubTotal)
                Else
                    Print(eDblStrk + eRight + eSmlText + eRight + Qty + " " + Satuan2 + Harga + " =" + SubTotal)
                End If
            End If
            ' The discount line repeats the quantity and unit, then shows the per-unit discount in
            ' brackets and the row's SubDiscount.
            If (disc_print = True) Then
                If (My.Settings.Width = "80") Then
                    Print(eDblStrk + eRight + e12cpi + "Disc: " + Qty + " " + Satuan2 + Disc + " =" + SubDisc)
                Else
                    Print(eDblStrk + eRight + eSmlText + eRight + "Disc: " + Qty + " " + Satuan2 + Disc + " =" + SubDisc)
                End If
            End If
        Next
        PrintDashes()
        If (My.Settings.Width = "80") Then
            ' This counts table rows, not units sold.
            Print(eDblStrk + eLeft + e12cpi + Format(dtPrintTemp.Rows.Count, "###,###.##") + " Items")
        Else
            Print(eDblStrk + eLeft + eSmlText + Format(dtPrintTemp.Rows.Count, "###,###.##") + " Items")
        End If
        ' This tax block prints before the discount and total lines.
        If (My.Settings.PrintPPNBefore) Then
            If (My.Settings.PPN Or My.Settings.PrintPPN) Then
                ' When the PPN setting is off but PrintPPN is on, the rate comes from PPNPrintVal
                ' as a percentage: 11 gives PPN_Decimal 0.11 and PPN_Val 1.11. When PPN is on, the
                ' values already in GlobalVariable are used unchanged. If the conversion throws,
                ' PPN_Val is set to 1.11.
                If Not (My.Settings.PPN) Then
                    Try
                        GlobalVariable.PPN_Decimal = CDbl(My.Settings.PPNPrintVal / 100)
                        GlobalVariable.PPN_Val = GlobalVariable.PPN_Decimal + 1
                    Catch ex As Exception
                        GlobalVariable.PPN_Val = 1.11
                    End Try
                End If
                Dim NonBK As Double = Sales.NonBKP
                ' Prices include tax, so the taxable base is backed out of the total after
                ' removing non-taxable goods. Example: GrandTotal 111,000, NonBKP 0 and PPN_Val
                ' 1.11 give DPP 100,000 and PPN 11,000.
                Dim DPP As Double = (GrandTotal - NonBK) / GlobalVariable.PPN_Val
                Dim PPN As Double = DPP * GlobalVariable.PPN_Decimal
                Dim DPPs As String = Format(DPP, "###,###")
                Dim PPNs As String = Format(PPN, "###,###")
                ' These tax lines always use eSmlText, whatever the Width setting.
                Print(eDblStrk + eSmlText + eRight + "Barang yang dibeli sudah termasuk PPN")
                ' The Non BKP line appears only when Sales.NonBKP is positive; tax amounts
                ' right-align in 12 characters after an 11-character label.
                If Sales.NonBKP > 0 Then
                    Dim NonBKPs As String = Format(NonBK, "###,###")
                    If Len(NonBKPs) <= 12 Then
                        Print(eDblStrk + eSmlText + eRight + "**Non BKP: " + Space(12 - Len(NonBKPs)) + NonBKPs)
                    Else
                        Print(eDblStrk + eSmlText + eRight + "**Non BKP: " + NonBKPs)
                    End If
                End If
                If Len(DPPs) <= 12 Then
                    Print(eDblStrk + eSmlText + eRight + "DPP      : " + Space(12 - Len(DPPs)) + DPPs)
                Else
                    Print(eDblStrk + eSmlText + eRight + "DPP      : " + DPPs)
                End If
                If Len(PPNs) <= 12 Then
                    Print(eDblStrk + eSmlText + eRight + "PPN      : " + Space(12 - Len(PPNs)) + PPNs)
                Else
                    Print(eDblStrk + eSmlText + eRight + "PPN      : " + PPNs)
                End If
                PrintDashes()
            End If
        End If
        ' Summary lines use a 10-character label (9 for DISCOUNT) followed by the value
        ' right-aligned in 15 characters; a longer value prints unpadded.
        If (TotalDisc > 0) Then
            Dim SubDiscs As String = Format(TotalDisc, "###,###.##")
            If (Len(SubDiscs) <= 15) Then
                If (My.Settings.Width = "80") Then
                    Print(eDblStrk + e12cpi + eRight + "DISCOUNT " + Space(15 - Len(SubDiscs)) + SubDiscs)
                Else
                    Print(eDblStrk + eSmlText + eRight + "DISCOUNT " + Space(15 - Len(SubDiscs)) + SubDiscs)
                End If
            Else
                If (My.Settings.Width = "80") Then
                    Print(eDblStrk + e12cpi + eRight + "DISCOUNT " + SubDiscs)
                Else
                    Print(eDblStrk + eSmlText + eRight + "DISCOUNT " + SubDiscs)
                End If
            End If
        End If
        ' Disc_Akhir, ChargeIDR, Cash and Card are strings printed as given and skipped when
        ' empty.
        If (Disc_Akhir <> "") Then
            If (Len(Disc_Akhir) <= 15) Then
                If (My.Settings.Width = "80") Then
                    Print(eDblStrk + e12cpi + eRight + "DISCOUNT+ " + Space(15 - Len(Disc_Akhir)) + Disc_Akhir)
                Else
                    Print(eDblStrk + eSmlText + eRight + "DISCOUNT+ " + Space(15 - Len(Disc_Akhir)) + Disc_Akhir)
                End If
            Else
                If (My.Settings.Width = "80") Then
                    Print(eDblStrk + e12cpi + eRight + "DISCOUNT+ " + Disc_Akhir)
                Else
                    Print(eDblStrk + eSmlText + eRight + "DISCOUNT+ " + Disc_Akhir)
                End If
            End If
        End If
        If (ChargeIDR <> "") Then
            If (Len(ChargeIDR) <= 15) Then
                If (My.Settings.Width = "80") Then
                    Print(eDblStrk + e12cpi + eRight + "CC Charge " + Space(15 - Len(ChargeIDR)) + ChargeIDR)
                Else
                    Print(eDblStrk + eSmlText + eRight + "CC Charge " + Space(15 - Len(ChargeIDR)) + ChargeIDR)
                End If
            Else
                If (My.Settings.Width = "80") Then
                    Print(eDblStrk + e12cpi + eRight + "CC Charge " + ChargeIDR)
                Else
                    Print(eDblStrk + eSmlText + eRight + "CC Charge " + ChargeIDR)
                End If
            End If
        End If
        ' TOTAL always prints, and only the 80 width adds eBold to it.
        If (Len(GrandTotal) <= 15) Then
            If (My.Settings.Width = "80") Then
                Print(eDblStrk + e12cpi + eBold + eRight + "TOTAL     " + Space(15 - Len(GrandTotal)) + GrandTotal)
            Else
                Print(eDblStrk + eSmlText + eRight + "TOTAL     " + Space(15 - Len(GrandTotal)) + GrandTotal)
            End If
        Else
            If (My.Settings.Width = "80") Then
                Print(eDblStrk + e12cpi + eBold + eRight + "TOTAL     " + GrandTotal)
            Else
                Print(eDblStrk + eSmlText + eRight + "TOTAL     " + GrandTotal)
            End If
        End If

        If (Cash <> "") Then
            If (Len(Cash) <= 15) Then
                If (My.Settings.Width = "80") Then
                    Print(eDblStrk + e12cpi + eRight + "TUNAI     " + Space(15 - Len(Cash)) + Cash)
                Else
                    Print(eDblStrk + eSmlText + eRight + "TUNAI     " + Space(15 - Len(Cash)) + Cash)
                End If
            Else
                If (My.Settings.Width = "80") Then
                    Print(eDblStrk + e12cpi + eRight + "TUNAI     " + Cash)
                Else
                    Print(eDblStrk + eSmlText + eRight + "TUNAI     " + Cash)
                End If
            End If
        End If
        If (Card <> "") Then
            If (Len(Card) <= 15) Then
                If (My.Settings.Width = "80") Then
                    Print(eDblStrk + e12cpi + eRight + "NON TUNAI " + Space(15 - Len(Card)) + Card)
                Else
                    Print(eDblStrk + eSmlText + eRight + "NON TUNAI " + Space(15 - Len(Card)) + Card)
                End If
            Else
                If (My.Settings.Width = "80") Then
                    Print(eDblStrk + e12cpi + eRight + "NON TUNAI " + Card)
                Else
                    Print(eDblStrk + eSmlText + eRight + "NON TUNAI " + Card)
                End If
            End If
            ' "Jenis Kartu" is 11 characters with no trailing space, so its value column starts
            ' one place later than on the other lines.
            If (Len(JenisKartu) <= 15) Then
                If (My.Settings.Width = "80") Then
                    Print(eDblStrk + e12cpi + eRight + "Jenis Kartu" + Space(15 - Len(JenisKartu)) + JenisKartu)
                Else
                    Print(eDblStrk + eSmlText + eRight + "Jenis Kartu" + Space(15 - Len(JenisKartu)) + JenisKartu)
                End If
            Else
                If (My.Settings.Width = "80") Then
                    Print(eDblStrk + e12cpi + eRight + "Jenis Kartu" + JenisKartu)
                Else
                    Print(eDblStrk + eSmlText + eRight + "Jenis Kartu" + JenisKartu)
                End If
            End If
            If (Len(CardName) <= 15) Then
                If (My.Settings.Width = "80") Then
                    Print(eDblStrk + e12cpi + eRight + "EDC/Bank  " + Space(15 - Len(CardName)) + CardName)
                Else
                    Print(eDblStrk + eSmlText + eRight + "EDC/Bank  " + Space(15 - Len(CardName)) + CardName)
                End If
            Else
                If (My.Settings.Width = "80") Then
                    Print(eDblStrk + e12cpi + eRight + "EDC/Bank  " + CardName)
                Else
                    Print(eDblStrk + eSmlText + eRight + "EDC/Bank  " + CardName)
                End If
            End If
        End If
        ' Example: Kembali -5000 formats as "-5,000", six characters, so it prints SISA with nine
        ' spaces before the amount; 5000 prints KEMBALI in the same way.
        If (Kembali <> 0) Then
            Dim KEM As String = Format(Kembali, "###,###.##")
            If (Kembali > 0) Then

                If (Len(KEM) <= 15) Then
                    If (My.Settings.Width = "80") Then
                        Print(eDblStrk + e12cpi + eRight + "KEMBALI   " + Space(15 - Len(KEM)) + KEM)
                    Else
                        Print(eDblStrk + eSmlText + eRight + "KEMBALI   " + Space(15 - Len(KEM)) + KEM)
                    End If
                Else
                    If (My.Settings.Width = "80") Then
                        Print(eDblStrk + e12cpi + eRight + "KEMBALI   " + KEM)
                    Else
                        Print(eDblStrk + eSmlText + eRight + "KEMBALI   " + KEM)
                    End If
                End If
            Else
                If (Len(KEM) <= 15) Then
                    If (My.Settings.Width = "80") Then
                        Print(eDblStrk + e12cpi + eRight + "SISA      " + Space(15 - Len(KEM)) + KEM)
                    Else
                        Print(eDblStrk + eSmlText + eRight + "SISA      " + Space(15 - Len(KEM)) + KEM)
                    End If
                Else
                    If (My.Settings.Width = "80") Then
                        Print(eDblStrk + e12cpi + eRight + "SISA      " + KEM)
                    Else
                        Print(eDblStrk + eSmlText + eRight + "SISA      " + KEM)
                    End If
                End If
            End If
        End If
        PrintDashes()
        ' This tax block prints after the payment lines when PrintPPNBefore is off, and its
        ' computation matches the earlier block.
        If Not (My.Settings.PrintPPNBefore) Then
            If (My.Settings.PPN Or My.Settings.PrintPPN) Then
                If Not (My.Settings.PPN) Then
                    Try
                        GlobalVariable.PPN_Decimal = CDbl(My.Settings.PPNPrintVal / 100)
                        GlobalVariable.PPN_Val = GlobalVariable.PPN_Decimal + 1
                    Catch ex As Exception
                        GlobalVariable.PPN_Val = 1.11
                    End Try
                End If
                Dim NonBK As Double = Sales.NonBKP
                Dim DPP As Double = (GrandTotal - NonBK) / GlobalVariable.PPN_Val
                Dim PPN As Double = DPP * GlobalVariable.PPN_Decimal
                Dim DPPs As String = Format(DPP, "###,###")
                Dim PPNs As String = Format(PPN, "###,###")
                Print(eDblStrk + eSmlText + eRight + "Barang yang dibeli sudah termasuk PPN")
                If Sales.NonBKP > 0 Then
                    Dim NonBKPs As String = Format(NonBK, "###,###")
                    If Len(NonBKPs) <= 12 Then
                        Print(eDblStrk + eSmlText + eRight + "**Non BKP: " + Space(12 - Len(NonBKPs)) + NonBKPs)
                    Else
                        Print(eDblStrk + eSmlText + eRight + "**Non BKP: " + NonBKPs)
                    End If
                End If
                If Len(DPPs) <= 12 Then
                    Print(eDblStrk + eSmlText + eRight + "DPP      : " + Space(12 - Len(DPPs)) + DPPs)
                Else
                    Print(eDblStrk + eSmlText + eRight + "DPP      : " + DPPs)
                End If
                If Len(PPNs) <= 12 Then
                    Print(eDblStrk + eSmlText + eRight + "PPN      : " + Space(12 - Len(PPNs)) + PPNs)
                Else
                    Print(eDblStrk + eSmlText + eRight + "PPN      : " + PPNs)
                End If
                PrintDashes()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the previous points, the points added by this sale and the new total from
    ''' GlobalVariable, with thousands separators and at least one digit, so zero prints as 0.
    ''' </summary>
    Public Sub Print_Point()
        PrintDashes()
        If (My.Settings.Width = "80") Then
            Print(eDblStrk + e12cpi + "POINT LALU  : " + Format(GlobalVariable.LastPoint, "###,##0"))
            Print(eDblStrk + e12cpi + "POINT+      : " + Format(GlobalVariable.Point_Added, "###,##0"))
            Print(eDblStrk + e12cpi + "TOTAL POINT : " + Format(GlobalVariable.Point, "###,##0"))
        Else
            Print(eDblStrk + eSmlText + "POINT LALU  : " + Format(GlobalVariable.LastPoint, "###,##0"))
            Print(eDblStrk + eSmlText + "POINT+      : " + Format(GlobalVariable.Point_Added, "###,##0"))
            Print(eDblStrk + eSmlText + "TOTAL POINT : " + Format(GlobalVariable.Point, "###,##0"))
        End If
    End Sub

    Public Sub PrintFooter()
        If (My.Settings.Width = "80") Then
            ' Prints the invoice number with the characters at indexes 2 through 7 removed, then
            ' the date, the time with its AM/PM designator, and the user name. Example:
            ' "PJ12345678" prints as "PJ78". The invoice text needs at least 8 characters or
            ' Remove throws.
            Print(eDblStrk + e12cpi + eCentre + Sales.txtNoFak.Text.Remove(2, 6) + "," + Format(Date.Today.Date, "dd-MM-yy") + " " + Format(Now, "HH:mmtt") + "," + GlobalVariable.User_Name)
        Else
            Print(eDblStrk + eSmlText + eCentre + Sales.txtNoFak.Text.Remove(2, 6) + "," + Format(Date.Today.Date, "dd-MM-yy") + " " + Format(Now, "HH:mmtt") + "," + GlobalVariable.User_Name)
        End If
        PrintDashes()
        ' The saving shown is the line discounts plus Payment.DiscIDR, but it appears only when
        ' TotalDisc is positive.
        If (TotalDisc) > 0 Then
            Dim TheAddedTotalDiscs As String = Format(TotalDisc + Payment.DiscIDR, "###,###")
            If (My.Settings.Width = "80") Then
                Print(eDblStrk + e12cpi + eCentre + "Anda Hemat " + eBold + TheAddedTotalDiscs)
            Else
                Print(eDblStrk + eSmlText + eCentre + "Anda Hemat " + eBold + TheAddedTotalDiscs)
            End If
        End If
        ' A promo value of "-" means no promo line.
        If (GlobalVariable.Promo <> "-") Then
            If (My.Settings.Width = "80") Then
                Print(eDblStrk + e12cpi + eLeft + GlobalVariable.Promo)
            Else
                Print(eDblStrk + eSmlText + eLeft + GlobalVariable.Promo)
            End If
        End If
        If (Reprint <> "") Then
            If (My.Settings.Width = "80") Then
                Print(eDblStrk + e12cpi + "Reprint")
            Else
                Print(eDblStrk + eSmlText + "Reprint")
            End If
        End If
        ' The voucher block prints only when Payment asks for it and the voucher is not a reprint.
        ' The data limit is divided by 1,000,000 for the Mb figure, so 500000000 prints as 500.
        If (Payment.PrintVoucherOnBill) Then
            If Not (Payment.Voucher_Reprint) Then
                PrintDashes()
                Print(eDblStrk + eCentre + e12cpi + eBold + "VOUCHER HOTSPOT")
                Print(e12cpi + "SSID : Corner Store")
                Print(e12cpi + "UserName : " + Payment.txtUser & "")
                Print(e12cpi + "Password : " + Payment.txtPassword & "")
                Print(eSmlText + "Waktu: 1 Jam, Kuota: " & Decimal.Divide(My.Settings.Voucher_Data_Limit, 1000000) & " Mb")
            End If
        End If

        ' Blank lines feed the paper past the last text; the cut sequence follows only when
        ' Autocut is set.
        Print(vbLf + vbLf + vbLf + vbLf)
        If (My.Settings.Autocut) Then
            Print(vbLf + vbLf + eCut)
        End If

    End Sub

    ''' <summary>
    ''' Each call sends one separate string with a trailing line feed, so every line must carry its
    ''' own style prefix; the printer name is read from settings on each call.
    ''' </summary>
    Public Sub Print(ByVal Line As String)
        prn.SendStringToPrinter(My.Settings.Printer_POS, Line & vbLf)
    End Sub
    ''' <summary>
    ''' The rule is CPL_Small characters wide, because PadRight on a one-character string fills it
    ''' to that total length.
    ''' </summary>
    Public Sub PrintDashes()
        Print(eDblStrk + eLeft + e12cpi + "-".PadRight(My.Settings.CPL_Small, "-"c))
    End Sub
    Public Sub PrintDashesDouble()
        Print(eDblStrk + eLeft + e12cpi + "=".PadRight(My.Settings.CPL_Small, "="c))
    End Sub

    Public Sub EndPrint()
        prn.ClosePrint()
    End Sub

    ''' <summary>
    ''' Opens and closes its own session just to send the eDrawer sequence; if the printer does not
    ''' open, nothing is sent.
    ''' </summary>
    Public Sub OpenDrawer()
        prn.OpenPrint(My.Settings.Printer_POS)
        If prn.PrinterIsOpen Then
            Print(eDrawer)
            EndPrint()
        End If
    End Sub

    ''' <summary>
    ''' The button runs the same full print path that outside callers use.
    ''' </summary>
    Private Sub bnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnPrint.Click
        Print_To_Printer()
    End Sub

    ''' <summary>
    ''' Header, body and footer must run in this order on one open session. The Finally closes the
    ''' printer even if one of them throws, and nothing prints if the printer did not open.
    ''' </summary>
    Public Sub Print_To_Printer()
        StartPrint()
        If prn.PrinterIsOpen Then
            Try
                PrintHeader()
                PrintBody()
                PrintFooter()
            Finally
                EndPrint()
            End Try
        End If
    End Sub

End Class
