''' <summary>
''' Prints a sales order as fixed-width text lines to the raw printer named in
''' My.Settings.Printer_POS. Print_To_Printer sets the order: StartPrint opens the printer and loads
''' the column widths, then PrintHeader, PrintBody and PrintFooter run, and EndPrint runs in a
''' Finally block. The header reads the Sales_Order form and GlobalVariable, and the body reads the
''' rows of dtPrintTemp. The totals come from the public fields, and the footer text comes from
''' GlobalVariable.Promo. Every line passes through Print, which adds a line feed and sends it on
''' its own.
''' </summary>
Public Class DP_SO_Medium
    Public Const eNmlText = Chr(27) & "!" & Chr(1)
    Public Const e12cpi = Chr(27) & "!" & Chr(0)
    Public Const eBold = Chr(27) & "E" & Chr(1)
    Public Const eDblStrk = Chr(27) & "!" & Chr(16)
    Public Const eDblWdth = Chr(27) & "!" & Chr(32)
    Public Const eItalic = Chr(27) & "!" & Chr(64)
    Public Const eUnderline = Chr(27) & "!" & Chr(28)
    Public Const eDraft = Chr(27) & "!" & Chr(4)
    Public Const eLeft = Chr(27) & "a" & Chr(48)
    Public Const eCentre = Chr(27) & "a" & Chr(49)
    Public Const eRight = Chr(27) & "a" & Chr(50)
    Public Const LineSpacing = Chr(27) & Chr(48)
    Public Const FF = Chr(12) '<-- That's an ASCII formfeed
    ''' <summary>
    ''' StartPrint loads these from settings, so it must run before any other print routine. CPL is
    ''' the width of the rules and the centring, IPP is the minimum number of body rows, and lenNama
    ''' is the width of the name column.
    ''' </summary>
    Private CPL As Integer, IPP As Integer, lenNama As Integer, PageLenght As Integer
    ''' <summary>
    ''' Grandtotal and Berat are already-formatted strings that are right-aligned in 15-character
    ''' fields. Reprint is appended to the date line of the header.
    ''' </summary>
    Public Grandtotal As String
    Public Bayar As String
    Public Kembali As Double
    Public Berat As String
    Public Reprint As String
    Dim prn As New RawPrinterHelper
    Public KTP_C As String
    Public NPWP_C As String
    ''' <summary>
    ''' Rows are read by index: 5 is the name, 7 and 8 are subtracted for one column, 9 is the
    ''' price, 12 and 13 are subtracted for another, and 16 is a Boolean. The named columns are
    ''' Lokasi and Satuan.
    ''' </summary>
    Public dtPrintTemp As DataTable

    Public Sub StartPrint()
        prn.OpenPrint(My.Settings.Printer_POS)
        CPL = My.Settings.CPL_Medium
        IPP = My.Settings.IPP_Medium
        lenNama = My.Settings.lenNama_Medium
        PageLenght = My.Settings.PageLenght
        ' PageLenght becomes a single character, so its value is sent as one raw code rather than
        ' as digits.
        Dim VPL As String = Chr(27) & Chr(67) & Chr(PageLenght)
        Print(LineSpacing)
        Print(VPL)
    End Sub
    Public Sub PrintHeader()
        ' The left text is padded so the right block starts 35 characters before CPL. Math.Max
        ' stops the padding going negative, so a long name just pushes the block right. For
        ' example, CPL 96 and a name of 20 characters give 41 spaces.
        Print(GlobalVariable.Naper & Space(Math.Max(0, CPL - Len(GlobalVariable.Naper) - 35)) & " SALES ORDER : " & Sales_Order.txtNoFak.Text)
        Print(eDblStrk & eNmlText & eLeft & GlobalVariable.Alamat & Space(Math.Max(0, CPL - Len(GlobalVariable.Alamat) - 35)) & " KPD. YTH    : " & Sales_Order.txtNama_C.Text)
        If Len(GlobalVariable.Alamat_C) <= 39 Then
            Print(eDblStrk & eNmlText & eLeft & GlobalVariable.Telpon & Space(Math.Max(0, CPL - Len(GlobalVariable.Telpon) - 35)) & " " & GlobalVariable.Alamat_C)
        Else
            ' Remove keeps only the first 39 characters of the customer address.
            Print(eDblStrk & eNmlText & eLeft & GlobalVariable.Telpon & Space(Math.Max(0, CPL - Len(GlobalVariable.Telpon) - 35)) & " " & GlobalVariable.Alamat_C.Remove(39, Len(GlobalVariable.Alamat_C.ToString) - 39))
        End If
        If My.Settings.PPN = True Then
            Print(eDblStrk & eNmlText & eLeft & "NPWP : " & GlobalVariable.NPWP & Space(Math.Max(0, CPL - (Len(GlobalVariable.NPWP) + 7) - 35)) & " " & GlobalVariable.Regions & " - " & GlobalVariable.Telepon_C)
        Else
            Print(eDblStrk & eNmlText & eLeft & Space(CPL - 35) & " " & GlobalVariable.Regions & " - " & GlobalVariable.Telepon_C)
        End If
        If My.Settings.Print_KTP = True Then
            Print(eDblStrk & eNmlText & eLeft & Space(CPL - 35) & " No.KTP/NPWP : " & KTP_C & "/" & NPWP_C)
        End If

        PrintDashes()
        Print(eDblStrk & eNmlText & eLeft & "TGL ORDER : " & Format(Date.Now, "dd-MM-yyy HH:mm tt") & " TGL KIRIM : " & Format(Sales_Order.dtKirim.Value.Date, "dd-MM-yyy") & " Dicetak Oleh : " & GlobalVariable.User_Name & Reprint)
        PrintDashes()
        ' "NO. NAMA BARANG" is 15 characters, so lenNama must be at least 16 or Space throws.
        Print(eDblStrk & eNmlText & eLeft & "NO. NAMA BARANG" & Space(lenNama - 16) & "         QTY    KET/LOKASI         HARGA           TOTAL")
        PrintDashesDouble()
    End Sub
    Public Sub PrintBody()
        Dim dtRow As DataRow
        Dim iNpHarga, iNp1, iNp2, iNp3, iNp4 As Integer
        Dim NoH, NoP, NoP1, NoLok, Sat As String, Line As Integer = 1
        Dim X As String, XP1, XP2, XP3, XP4 As Integer
        Dim isComplete As Boolean
        Dim sNamaBrg As String
        For Each dtRow In dtPrintTemp.Rows
            ' A row whose column 16 is not True gets its name marked with a leading "**".
            isComplete = dtRow(16)
            If isComplete = True Then
                sNamaBrg = dtRow(5).ToString
            Else
                sNamaBrg = "**" & dtRow(5).ToString
            End If
            NoH = Format(dtRow(9), "###,###.##")
            ' With the "#" placeholders, a difference of zero formats as an empty string, so the
            ' column prints as blanks.
            NoP = Format(dtRow(7) - dtRow(8), "###,###")
            NoP1 = Format(dtRow(12) - dtRow(13), "###,###")
            NoLok = dtRow("Lokasi").ToString
            Sat = dtRow("Satuan").ToString
            iNpHarga = Len(NoH)
            iNp1 = Len(NoP)
            iNp2 = Len(NoP1)
            iNp3 = Len(NoLok)
            iNp4 = Len(Sat)
            X = Line.ToString
            XP1 = Len(X)
            ' The line number is left-aligned in 4 characters, so row numbers over 9999 would make
            ' Space throw.
            X = X & Space(4 - XP1)
            If iNpHarga <= 6 Then
                NoH = Space(6 - iNpHarga) & NoH
            End If
            If iNp4 <= 4 Then
                Sat = Sat & Space(4 - iNp4)
            Else
                Sat = Sat.Remove(4, iNp4 - 4)
            End If
            If iNp1 <= 12 Then
                NoP = Space(12 - iNp1) & NoP
            End If
            If iNp2 <= 15 Then
                NoP1 = Space(15 - iNp2) & NoP1
            End If
            ' Every branch yields 12 characters. Up to 8 characters are right-aligned plus 4
            ' spaces, and 9 to 11 are left-aligned. Longer values keep their first 11 characters
            ' and their last one.
            If iNp3 <= 8 Then
                NoLok = Space(8 - iNp3) & NoLok & Space(4)
            ElseIf iNp3 < 12 Then
                NoLok = NoLok & Space(12 - iNp3)
            Else
                NoLok = NoLok.Remove(11, iNp3 - 12)
            End If
            ' Names longer than lenNama are cut to lenNama, so the following columns stay aligned.
            ' The row then holds the price (6 wide), the unit (4), the location (12), and the two
            ' differences (12 and 15).
            If Len(sNamaBrg) <= lenNama Then
                Print(eDblStrk & eNmlText & eLeft & X & sNamaBrg & Space(lenNama - Len(sNamaBrg)) _
                & NoH & " " & Sat & " " & NoLok & NoP & NoP1)
            Else
                Print(eDblStrk & eNmlText & eLeft & X & sNamaBrg.ToString.Remove(lenNama, Len(sNamaBrg.ToString) - lenNama) _
                & NoH & " " & Sat & " " & NoLok & NoP & NoP1)
            End If
            Line = Line + 1
        Next
        ' Blank lines pad the body to IPP rows, so the totals and signature lines sit at the same
        ' height on short orders. Longer orders get no padding.
        If dtPrintTemp.Rows.Count < IPP Then
            For i As Integer = dtPrintTemp.Rows.Count To IPP - 1
                Print("")
            Next
        Else

        End If
        PrintDashes()
        Print(eDblStrk & eLeft & eNmlText & Format(dtPrintTemp.Rows.Count, "###,###.##") & " Items")
        If Len(Grandtotal) <= 15 Then
            ' The label starts after 69 spaces, and the value is right-aligned to 15 characters.
            ' Longer values print unpadded.
            Print("" & Space(69) & "TOTAL     " + Space(15 - Len(Grandtotal)) & Grandtotal)
        Else
            Print("" & Space(69) & "TOTAL     " + Grandtotal)
        End If
        ' The weight is printed on the signature line only when Berat is non-empty.
        If Berat <> "" Then
            If Len(Berat) <= 15 Then
                Print(eDblStrk & eNmlText & eLeft & "Penerima        Pengirim        Gudang        Hormat Kami        " + Space(4) + "BERAT     " + Space(15 - Len(Berat)) & Berat)
            Else
                Print(eDblStrk & eNmlText & eLeft & "Penerima        Pengirim        Gudang        Hormat Kami        " + Space(4) + "BERAT     " & Berat)
            End If
        Else
            Print(eDblStrk & eNmlText & eLeft & "Penerima        Pengirim        Gudang        Hormat Kami        ")
        End If
        PrintDashes()
    End Sub
    Public Sub PrintFooter()
        Dim qty As String
        qty = GlobalVariable.Promo
        ' The promo text is split at its line breaks. The loop prints every piece except the last
        ' by cutting qty up to the next vbCrLf, and then drops those two characters. The last
        ' piece prints after the loop.
        Dim arrResults() As String = qty.Split(vbCrLf)
        Dim count As Integer = arrResults.Length
        If count > 0 Then
            For i As Integer = 0 To count - 2
                If Len(qty.Remove(qty.IndexOf(vbCrLf))) < CPL Then
                    ' Lines shorter than CPL are centred. For example, CPL 96 and a 30-character
                    ' line give Int(66 / 2) = 33 leading spaces.
                    Print(eDblStrk & eNmlText & eLeft & Space(Int((CPL - Len(qty.Remove(qty.IndexOf(vbCrLf)))) / 2)) & qty.Remove(qty.IndexOf(vbCrLf)))
                    qty = qty.Remove(0, qty.IndexOf(vbCrLf) + 2)
                Else
                    Print(eDblStrk & eNmlText & eLeft & qty.Remove(qty.IndexOf(vbCrLf)))
                    qty = qty.Remove(0, qty.IndexOf(vbCrLf) + 2)
                End If
            Next
            If Len(qty) < CPL Then
                Print(eDblStrk & eNmlText & eLeft & Space(Int((CPL - Len(qty)) / 2)) & qty)
            Else
                Print(eDblStrk & eNmlText & eLeft & qty)
            End If
        Else
            If Len(qty) < CPL Then
                Print(eDblStrk & eNmlText & eLeft & Space(Int((CPL - Len(qty)) / 2)) & qty)
            Else
                Print(eDblStrk & eNmlText & eLeft & qty)
            End If
        End If

        ' Adds blank lines after the promo text, on top of the line feed that Print appends.
        Print(Chr(13) & Chr(10) & Chr(13) & Chr(10))
    End Sub
    Public Sub Print(ByVal Line As String)
        prn.SendStringToPrinter(My.Settings.Printer_POS, Line & vbLf)
    End Sub
    Public Sub PrintDashes()
        ' PadRight fills the single dash out to exactly CPL characters.
        Print(eDblStrk & eNmlText & eLeft & "-".PadRight(CPL, "-"))
    End Sub
    Public Sub PrintDashesDouble()
        Print(eDblStrk & eNmlText & eLeft & "=".PadRight(CPL, "="))
    End Sub
    Public Sub EndPrint()
        ' The form feed ejects the page before the printer handle is closed.
        Print(FF)
        prn.ClosePrint()
    End Sub

    Private Sub bnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnPrint.Click
        Print_To_Printer()
    End Sub

    Public Sub Print_To_Printer()
        StartPrint()
        ' Nothing beyond StartPrint's setup is sent when the printer failed to open. Once it is
        ' open, the Finally block makes EndPrint close it even if a section throws.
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
