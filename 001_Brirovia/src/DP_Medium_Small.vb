''' <summary>
''' Builds a fixed-width text receipt and sends it line by line as raw text to a printer through
''' RawPrinterHelper. A caller fills the public fields (Source, Nama_C, No_Fak, the totals, Reprint
''' and the dtPrintTemp item table) and then calls Print_To_Printer. Print_To_Printer runs
''' StartPrint, PrintHeader, PrintBody, PrintFooter and EndPrint in that order. StartPrint picks the
''' printer from Source and loads the widths that the later steps use, so the print methods must not
''' run before it. Every line goes through Print, which sends it to the printer chosen by Source and
''' appends a line feed.
''' </summary>
Public Class DP_Medium_Small
    Public Const eClear As String = ChrW(27) + "@"
    Public Const eSmlText As String = ChrW(27) + "!" + ChrW(4)
    Public Const eBold As String = ChrW(27) + "E" + ChrW(1)
    Public Const eDblStrk As String = ChrW(27) + "G"
    Public Const eDblWdth As String = ChrW(27) + "! "
    Public Const eItalic As String = ChrW(27) + "!" + ChrW(64)
    Public Const eUnderline As String = ChrW(27) + "!" + ChrW(28)
    Public Const eDraft As String = ChrW(27) + "!" + ChrW(4)
    Public Const eCentre As String = ChrW(27) + "a1"
    Public Const eLeft As String = ChrW(27) + "a0"
    Public Const eRight As String = ChrW(27) + "a2"
    Public Const eEject As String = ChrW(27) + ChrW(25)
    Dim prn As New RawPrinterHelper
    ''' <summary>
    ''' Characters per line, used as the length of the dash and equals rules.
    ''' </summary>
    Dim CPL As Integer
    ''' <summary>
    ''' Number of item lines to reserve; PrintBody pads with blank lines up to this count.
    ''' </summary>
    Dim IPP As Integer
    ''' <summary>
    ''' Width of the item name column, shared by the header titles and each body row.
    ''' </summary>
    Dim lenNama As Integer

    ''' <summary>
    ''' NonBKP, Grandtotal and Bayar are printed as given, so the caller supplies them already
    ''' formatted; Kembali is formatted here, and its sign picks the KEMBALI or SISA label.
    ''' </summary>
    Public NonBKP As String
    Public Grandtotal As String
    Public Bayar As String
    Public Kembali As Double
    Public Berat As String
    Public DiscIDR As Double
    Public JT As Date
    Public No_Fak As String
    Public Nama_C As String
    Public dtPrintTemp As DataTable
    Public Reprint As String
    Public Source As String

#Region "PrintFaktur"
    Public Sub StartPrint()
        ' Any Source other than "Faktur" goes to the POS printer. Print makes the same test, so
        ' Source must not change between StartPrint and EndPrint.
        If Source = "Faktur" Then
            prn.OpenPrint(My.Settings.Printer_Faktur)
        Else
            prn.OpenPrint(My.Settings.Printer_POS)
        End If
        CPL = My.Settings.CPL_M_Small
        IPP = My.Settings.IPP_M_Small
        lenNama = My.Settings.lenNama_M_Small
    End Sub
    Public Sub PrintHeader()
        Print(eDblStrk & eDraft & eBold + eLeft + GlobalVariable.Naper)
        Print(eDblStrk & eDraft + eLeft + GlobalVariable.Alamat)
        Print(eDblStrk & eDraft + eLeft + GlobalVariable.Telpon)
        If My.Settings.PPN = True Then
            Print(eDblStrk & eDraft + eLeft + "NPWP : " + GlobalVariable.NPWP)
        End If
        PrintDashes()
        Print(eDblStrk & eDraft + eLeft + Nama_C)
        PrintDashes()
        ' The titles are shifted by lenNama so they sit over the columns that PrintBody lays out.
        Print(eDblStrk & eDraft + eLeft + "NAMA BARANG" + Space(lenNama - 6) + "   QTY    HARGA     TOTAL")
        PrintDashesDouble()
    End Sub
    Public Sub PrintBody()
        Dim Qty As String, Harga As String, SubTotal As String, l_1 As Integer
        Dim l_2 As Integer, l_3 As Integer, l_4 As Integer, l_5 As Integer, Lok As String, Sat As String
        Dim bln As Boolean, sNamaPrint As String, iKonv As Double
        For Each dtrPrint As DataRow In dtPrintTemp.Rows
            ' When the flag in column 16 is false, the item name is marked with a leading "**".
            bln = CBool(dtrPrint(16))
            If bln = True Then
                sNamaPrint = dtrPrint(5).ToString
            Else
                sNamaPrint = "**" & dtrPrint(5).ToString
            End If


            ' Qty is divided by Konversi and the net unit price is multiplied by it, so both are
            ' shown in the larger unit. For example, Qty 24, Konversi 12, Harga 1500 and Discount
            ' 0 give "2" and "18,000".
            iKonv = CDbl(dtrPrint("Konversi"))
            Qty = Format(dtrPrint("Qty") / iKonv, "###,###.##")
            Harga = Format((dtrPrint("Harga") - dtrPrint("Discount")) * iKonv, "###,###")
            SubTotal = Format(dtrPrint("SubTotal") - dtrPrint("SubDiscount"), "###,###")
            Lok = dtrPrint("Lokasi").ToString
            Sat = dtrPrint("Satuan2").ToString
            l_1 = Len(Qty)
            l_2 = Len(Harga)
            l_3 = Len(SubTotal)
            l_4 = Len(Lok)
            l_5 = Len(Sat)
            ' Qty is right-aligned in 5 characters, Sat is left-aligned and cut to 4, Harga is
            ' right-aligned in 9, and SubTotal in 11, so "18,000" gets three leading spaces.
            ' Numbers wider than their field are printed unpadded and push the later columns to
            ' the right.
            If l_1 <= 5 Then Qty = Space(5 - l_1) + Qty
            If l_5 <= 4 Then
                Sat = Sat + Space(4 - l_5)
            Else
                Sat = Sat.Remove(4, l_5 - 4)
            End If
            If l_2 <= 9 Then Harga = Space(9 - l_2) + Harga
            If l_3 <= 11 Then SubTotal = Space(11 - l_3) + SubTotal
            If l_4 <= 5 Then
                Lok = Lok + Space(5 - l_4)
            Else
                Lok = Lok.Remove(5, l_4 - 5)
            End If
            ' The name is padded or cut to exactly lenNama characters, so the numeric columns
            ' start at the same place on every row.
            If Len(sNamaPrint) <= lenNama Then
                Print(eDblStrk & eDraft + eLeft + sNamaPrint + Space(lenNama - Len(sNamaPrint)) + Qty + " " + Sat + Harga + SubTotal)
            Else
                Print(eDblStrk & eDraft + eLeft + sNamaPrint.ToString.Remove(lenNama, Len(sNamaPrint.ToString) - lenNama) + Qty + " " + Sat + Harga + SubTotal)
            End If
        Next

        ' Pads the item area to IPP lines so the totals land at the same height. With 3 rows and
        ' IPP 10, the loop runs for i = 3 to 9 and prints 7 blank lines. With IPP rows or more,
        ' nothing is added.
        If dtPrintTemp.Rows.Count < IPP Then
            For i = dtPrintTemp.Rows.Count To IPP - 1
                Print("")
            Next
        Else
        End If

        PrintDashes()
        ' The discount comes from Payment.DiscIDR. The item count text is padded to 33 columns,
        ' and the amount is then right-aligned in 15 characters.
        If Payment.DiscIDR > 0 Then
            If Len(Format(Payment.DiscIDR, "###,###.##")) <= 15 Then
                Print(eDblStrk & eDraft + eLeft + Format(dtPrintTemp.Rows.Count, "###,###.##") + " Items" + Space(33 - Len(Format(dtPrintTemp.Rows.Count, "###,###.##") + " Items")) + "DISCOUNT+ " + Space(15 - Len(Format(Payment.DiscIDR, "###,###.##"))) + Format(Payment.DiscIDR, "###,###.##"))
            Else
                Print(eDblStrk & eDraft + eLeft + Format(dtPrintTemp.Rows.Count, "###,###.##") + " Items" + Space(33 - Len(Format(dtPrintTemp.Rows.Count, "###,###.##") + " Items")) + "DISCOUNT+ " + Format(Payment.DiscIDR, "###,###.##"))
            End If
        Else
            Print(eDblStrk & eLeft + eDraft + Format(dtPrintTemp.Rows.Count, "###,###.##") + " Items")
        End If

        ' Each summary line is 29 spaces, a 10-character label and the value right-aligned in a
        ' 15-character field. Values longer than 15 characters are appended without padding.
        If My.Settings.PPN = True Then
            If Len(NonBKP) <= 15 Then
                Print(eDblStrk & eDraft + eLeft + Space(29) + "**NonBKP  " + Space(15 - Len(NonBKP)) + NonBKP)
            Else
                Print(eDblStrk & eDraft + eLeft + Space(29) + "**NonBKP  " + NonBKP)
            End If
        End If

        If Len(Grandtotal) <= 15 Then
            Print(eDblStrk & eDraft + eBold + eLeft + Space(29) + "TOTAL     " + Space(15 - Len(Grandtotal)) + Grandtotal)
        Else
            Print(eDblStrk & eDraft + eBold + eLeft + Space(29) + "TOTAL     " + Grandtotal)
        End If
        If Len(Bayar) <= 15 Then
            Print(eDblStrk & eDraft + eLeft + Space(29) + "BAYAR     " + Space(15 - Len(Bayar)) + Bayar)
        Else
            Print(eDblStrk & eDraft + eLeft + Space(29) + "BAYAR     " + Bayar)
        End If
        If Kembali >= 0 Then
            If Len(Format(Kembali, "###,###.##")) <= 15 Then
                Print(eDblStrk & eDraft + eLeft + Space(29) + "KEMBALI   " + Space(15 - Len(Format(Kembali, "###,###.##"))) + Format(Kembali, "###,###.##"))
            Else
                Print(eDblStrk & eDraft + eLeft + Space(29) + "KEMBALI   " + Format(Kembali, "###,###.##"))
            End If
        Else
            ' A negative Kembali is printed under SISA, with its sign removed by multiplying by
            ' -1.
            If Len(Format(Kembali, "###,###.##")) <= 15 Then
                Print(eDblStrk & eDraft + eLeft + Space(29) + "SISA      " + Space(15 - Len(Format(Kembali * -1, "###,###.##"))) + Format(Kembali * -1, "###,###.##"))
            Else
                Print(eDblStrk & eDraft + eLeft + Space(29) + "SISA      " + Format(Kembali * -1, "###,###.##"))
            End If
        End If
        PrintDashes()
    End Sub
    Public Sub PrintFooter()
        Print(eDblStrk & eDraft + eLeft + No_Fak + "," + Format(Date.Today.Date, "dd-MM-yy") + " " + Format(Now, "HH:mmtt") + "," + GlobalVariable.User_Name + Reprint)
        PrintDashes()
        Dim Promo As String = GlobalVariable.Promo
        Dim sPromo As String
        ' Splitting on CR counts the lines. The loop prints all but the last line by cutting at
        ' each CRLF, then prints the rest. For example, "A" CRLF "B" CRLF "C" gives 3 pieces: the
        ' loop prints A and B, and the final Print prints C. Each CR must be followed by LF, or
        ' IndexOf returns -1 and Remove throws.
        Dim count_Promo = Promo.Split(ChrW(13)).Length
        If count_Promo > 0 Then
            For i = 0 To count_Promo - 2
                sPromo = Promo.Remove(Promo.IndexOf(vbCrLf))
                Print(eDblStrk & eDraft + eLeft + sPromo)
                Promo = Promo.Remove(0, Promo.IndexOf(vbCrLf) + 2)
            Next
            Print(eDblStrk & eDraft + eLeft + Promo)
        Else
            Print(eDblStrk & eDraft + eLeft + Promo)
        End If
        Print(vbCrLf + vbCrLf)
        ' Runs LF_MediumSmall + 1 times; each pass feeds CR LF plus the LF that Print adds, to
        ' advance the paper past the cutter.
        For i = 0 To My.Settings.LF_MediumSmall
            Print(vbCrLf)
        Next
    End Sub
    Public Sub Print(ByVal Line As String)
        If Source = "Faktur" Then
            prn.SendStringToPrinter(My.Settings.Printer_Faktur, Line + Chr(10))
        Else
            prn.SendStringToPrinter(My.Settings.Printer_POS, Line + Chr(10))
        End If

    End Sub
    Public Sub PrintDashes()
        Print(eDblStrk & eDraft + eLeft + "-".PadRight(CPL, "-"c))
    End Sub
    Public Sub PrintDashesDouble()
        Print(eDblStrk & eDraft + eLeft + "=".PadRight(CPL, "="c))
    End Sub
    Public Sub EndPrint()
        prn.ClosePrint()
    End Sub


#End Region

    'Button
    Private Sub bnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnPrint.Click
        Print_To_Printer()
    End Sub
    Public Sub Print_To_Printer()
        StartPrint()
        ' Printing only happens when OpenPrint succeeded. Finally closes the printer even if a
        ' step throws, such as a failed conversion of a row value.
        If prn.PrinterIsOpen = True Then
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
