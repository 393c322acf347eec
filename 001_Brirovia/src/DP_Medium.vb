' Lays out a fixed-width sales note and sends it, line by line, as raw text to a printer.
' Print_To_Printer drives everything: StartPrint opens the printer and loads the column widths
' from settings, then PrintHeader, PrintBody and PrintFooter write their sections, and EndPrint
' ejects the page and closes the printer. The caller must fill the public fields and dtPrintTemp
' before printing. CPL, IPP and lenNama stay zero until StartPrint has run, so the other print
' methods depend on that call coming first. Source chooses the printer, both when it is opened and
' for every line sent.
Imports System.Drawing.Printing

Public Class DP_Medium

    Public Const eNmlText = Chr(27) & Chr(33) & Chr(1)
    Public Const e12cpi = Chr(27) & Chr(33) & Chr(0)
    Public Const eBold = Chr(27) & Chr(69) & Chr(1)
    Public Const eDblStrk = Chr(27) & Chr(33) & Chr(16)
    Public Const eDblWdth = Chr(27) & Chr(33) & Chr(32)
    Public Const eItalic = Chr(27) & Chr(33) & Chr(64)
    Public Const eUnderline = Chr(27) & Chr(33) & Chr(28)
    Public Const eDraft = Chr(27) & Chr(33) & Chr(4)
    Public Const eLeft = Chr(27) & Chr(97) & Chr(48)
    Public Const eCentre = Chr(27) & Chr(97) & Chr(49)
    Public Const eRight = Chr(27) & Chr(97) & Chr(50)
    Public Const LineSpacing = Chr(27) & Chr(48)
    Public Const FF = Chr(12)
    ''' <summary>
    ''' CPL is the line width in characters and is used for dashes, header alignment and footer
    ''' centring. IPP is the number of item rows a note always takes, and lenNama is the width of
    ''' the item-name column.
    ''' </summary>
    Dim CPL As Integer
    Dim IPP As Integer
    Dim lenNama As Integer
    Dim PageLenght As Integer
    Public NonBKP As String
    Public Grandtotal As String
    Public Bayar As String
    Public Kembali As Double
    Public Berat As String
    Public JT As Date
    Public No_Fak As String
    Public Nama_C As String
    Public dtPrintTemp As DataTable
    Public Reprint As String
    Public Source As String
    Public KTP_C As String
    Public NPWP_C As String

    ''' <summary>
    ''' Opened in StartPrint and closed in EndPrint; every Print call between them goes through this
    ''' same helper.
    ''' </summary>
    Dim prn As New RawPrinterHelper

    ''' <summary>
    ''' When Source is "Faktur" the faktur printer is used, and any other value, including Nothing,
    ''' falls to the POS printer. Print applies the same rule, so the same printer gets every line.
    ''' </summary>
    Sub StartPrint()


        If Source = "Faktur" Then
            prn.OpenPrint(My.Settings.Printer_Faktur)
        Else
            prn.OpenPrint(My.Settings.Printer_POS)
        End If
        CPL = My.Settings.CPL_Medium
        IPP = My.Settings.IPP_Medium
        lenNama = My.Settings.lenNama_Medium
        PageLenght = My.Settings.PageLenght
        ' The page length is sent as a single character built from the setting value, not as
        ' digits.
        Dim NumPage = Chr(27) & "C" & Chr(PageLenght)

        Print(LineSpacing)
        Print(NumPage)

    End Sub
    Sub PrintHeader()

        ' The right-hand label starts 35 columns before CPL. With CPL 96 and a 20-character name,
        ' 41 spaces are added. Math.Max stops a long left text from making a negative count, so
        ' that text just pushes the label to the right.
        Print(GlobalVariable.Naper & Space(Math.Max(0, CPL - Len(GlobalVariable.Naper) - 35)) & " NOTA PENJUALAN : " & No_Fak)
        Print(eDblStrk & eNmlText & eLeft & GlobalVariable.Alamat & Space(Math.Max(0, CPL - Len(GlobalVariable.Alamat) - 35)) & " KPD. YTH       : " & Nama_C)
        ' The customer address is cut to its first 39 characters so it fits the right-hand block.
        If Len(GlobalVariable.Alamat_C) <= 39 Then
            Print(eDblStrk & eNmlText & eLeft & GlobalVariable.Telpon & Space(Math.Max(0, CPL - Len(GlobalVariable.Telpon) - 35)) & " " & GlobalVariable.Alamat_C)
        Else
            Print(eDblStrk & eNmlText & eLeft & GlobalVariable.Telpon & Space(Math.Max(0, CPL - Len(GlobalVariable.Telpon) - 35)) & " " & GlobalVariable.Alamat_C.Remove(39, Len(GlobalVariable.Alamat_C.ToString) - 39))
        End If

        If My.Settings.PPN = True Then
            ' The +7 covers the "NPWP : " prefix, which takes up part of the left column.
            Print(eDblStrk & eNmlText & eLeft & "NPWP : " & GlobalVariable.NPWP & Space(Math.Max(0, CPL - (Len(GlobalVariable.NPWP) + 7) - 35)) & " " & GlobalVariable.Regions & " - " & GlobalVariable.Telepon_C)
        Else
            Print(eDblStrk & eNmlText & eLeft & Space(CPL - 35) & " " & GlobalVariable.Regions & " - " & GlobalVariable.Telepon_C)
        End If

        ' This line is printed only when the Print_KTP setting is on. KTP_C has already been set
        ' to "-" by Print_To_Printer if it was Nothing.
        If My.Settings.Print_KTP = True Then
            Print(eDblStrk & eNmlText & eLeft & Space(CPL - 35) & " " & "No.KTP/NPWP : " & KTP_C & "/" & NPWP_C)
        End If

        PrintDashes()
        Print(eDblStrk & eNmlText & eLeft _
                    & "TGL CETAK : " & Format(Date.Now, "dd-MM-yyy HH:mm tt") _
                    & " JATUH TEMPO : " & Format(JT, "dd-MM-yyy") _
                    & " Dicetak Oleh : " & GlobalVariable.User_Name _
                    & Reprint)
        PrintDashes()
        ' The name heading is padded by lenNama - 16, so lenNama must be at least 16 for Space to
        ' accept the count.
        Print(eDblStrk & eNmlText & eLeft & "NO. NAMA BARANG" & Space(CInt(lenNama) - 16) & "         QTY    KET/LOKASI         HARGA           TOTAL")
        PrintDashesDouble()

    End Sub
    ''' <summary>
    ''' Writes one line per row of dtPrintTemp, numbered from 1. When the flag in column 16 is
    ''' false, the name gets a "**" prefix. Quantity is divided by Konversi and unit price
    ''' multiplied by it, so both show in Satuan2 units. For example, Qty 24 with Konversi 12 prints
    ''' as 2, and Harga 5000 less Discount 500 prints as 54,000.
    ''' </summary>
    Sub PrintBody()
        Dim Nox As Integer = 1
        For Each dr As DataRow In dtPrintTemp.Rows
            Dim CheckPrice As Boolean = dr.Item(16)
            Dim NamaBr As String
            If CheckPrice = True Then
                NamaBr = dr.Item(5).ToString
            Else
                NamaBr = "**" & dr.Item(5).ToString
            End If
            Dim Konversi As Double = dr("Konversi")
            Dim Q As String = Format(dr("Qty") / Konversi, "###,###.##")
            Dim H As String = Format((dr("Harga") - dr("Discount")) * Konversi, "###,###")
            Dim D As String = Format(dr("SubTotal") - dr("SubDiscount"), "###,###")
            Dim L As String = dr("Lokasi").ToString
            Dim S As String = dr("Satuan2").ToString
            Dim sQ As Integer = Len(Q)
            Dim sH As Integer = Len(H)
            Dim sD As Integer = Len(D)
            Dim sL As Integer = Len(L)
            Dim sS As Integer = Len(S)
            Dim no As String = Nox.ToString
            Dim sno As Integer = Len(no)
            no = no & Space(4 - sno)
            ' Quantity, price and line total are right-aligned in widths of 6, 12 and 15. A value
            ' that is already longer is left whole and pushes the later columns right.
            If sQ <= 6 Then
                Q = Space(6 - sQ) & Q
            End If
            ' The unit is always made exactly 4 characters, padded on the right or cut.
            If sS <= 4 Then
                S = S & Space(4 - sS)
            Else
                S = S.Remove(4, sS - 4)
            End If
            If sH <= 12 Then
                H = Space(12 - sH) & H
            End If
            If sD <= 15 Then
                D = Space(15 - sD) & D
            End If
            ' The location always ends up 12 wide. Up to 8 characters are right-aligned with 4
            ' trailing spaces, 9 to 11 are padded on the right, and 12 or more are reduced to 12
            ' characters by the Remove.
            If sL <= 8 Then
                L = Space(8 - sL) & L & Space(4)
            ElseIf sL < 12 Then
                L = L & Space(12 - sL)
            Else
                L = L.Remove(11, sL - 12)
            End If
            ' The name is padded or cut to lenNama, so every column after it starts in the same
            ' place.
            If Len(NamaBr) <= lenNama Then
                Print(eDblStrk & eNmlText & eLeft & no & NamaBr & Space(CInt(lenNama) - Len(NamaBr)) & Q & " " & S & " " & L & H & D)
            Else
                Print(eDblStrk & eNmlText & eLeft & no & NamaBr.ToString.Remove(lenNama, Len(NamaBr.ToString) - lenNama) & Q & " " & S & " " & L & H & D)
            End If

            Nox = Nox + 1
        Next
        ' Short notes get blank lines up to IPP rows, so the totals always land at the same
        ' height. Notes with IPP rows or more get no padding.
        If dtPrintTemp.Rows.Count < IPP Then
            For n As Integer = dtPrintTemp.Rows.Count To IPP - 1
                Print("")
            Next
        Else
        End If
        PrintDashes()
        ' The totals labels start at column 69 and the amounts are right-aligned in 15 characters.
        ' For example, a discount of 12,500 (6 characters) gets 9 leading spaces. Longer amounts
        ' print without padding.
        If Payment.DiscIDR > 0 Then
            If Len(Format(Payment.DiscIDR, "###,###.##")) <= 15 Then
                Print(eDblStrk & eLeft & eNmlText _
                  & Format(dtPrintTemp.Rows.Count, "###,###.##") & " Items" _
                  & Space(69 - Len(Format(dtPrintTemp.Rows.Count, "###,###.##") & " Items")) _
                   & "DISCOUNT+ " _
                  & Space(15 - Len(Format(Payment.DiscIDR, "###,###.##"))) _
                  & Format(Payment.DiscIDR, "###,###.##"))
            Else
                Print(eDblStrk & eLeft & eNmlText _
                  & Format(dtPrintTemp.Rows.Count, "###,###.##") & " Items" _
                  & Space(69 - Len(Format(dtPrintTemp.Rows.Count, "###,###.##") & " Items")) _
                   & "DISCOUNT+ " _
                  & Format(Payment.DiscIDR, "###,###.##"))
            End If
        Else
            Print(eDblStrk & eLeft & eNmlText _
                  & Format(dtPrintTemp.Rows.Count, "###,###.##") & " Items")
        End If

        ' The NonBKP line appears only when the PPN setting is on, matching the NPWP header line.
        If My.Settings.PPN = True Then
            If Len(NonBKP) <= 15 Then
                Print(eDblStrk & eNmlText & eLeft _
                     & Space(69) _
                     & "**NonBKP  " _
                     & Space(15 - Len(NonBKP)) _
                     & NonBKP)
            Else
                Print(eDblStrk & eNmlText & eLeft _
                     & Space(69) _
                     & "**NonBKP  " _
                     & NonBKP)
            End If

        End If

        If Len(Grandtotal) <= 15 Then
            Print(Space(69) _
                  & "TOTAL     " _
                  & Space(15 - Len(Grandtotal)) _
                  & Grandtotal)
        Else
            Print(Space(69) _
                  & "TOTAL     " _
                  & Grandtotal)
        End If
        If Len(Bayar) <= 15 Then
            Print(eDblStrk & eNmlText & eLeft _
                  & Space(69) _
                  & "BAYAR     " _
                  & Space(15 - Len(Bayar)) _
                  & Bayar)
        Else
            Print(eDblStrk & eNmlText & eLeft _
                  & Space(69) _
                  & "BAYAR     " _
                  & Bayar)
        End If

        ' When Berat is empty, only the signature captions are printed. Otherwise the weight
        ' shares their line.
        If Berat <> "" Then
            If Len(Berat) <= 15 Then
                Print(eDblStrk & eNmlText & eLeft _
                      & "Penerima        Pengirim        Gudang        Hormat Kami        " _
                      & Space(4) _
                      & "BERAT     " _
                      & Space(15 - Len(Berat)) _
                      & Berat)
            Else
                Print(eDblStrk & eNmlText & eLeft _
                      & "Penerima        Pengirim        Gudang        Hormat Kami        " _
                      & Space(4) _
                      & "BERAT      " _
                      & Berat)
            End If
        Else
            Print(eDblStrk & eNmlText & eLeft _
                  & "Penerima        Pengirim        Gudang        Hormat Kami")
        End If

        PrintDashes()

    End Sub
    ''' <summary>
    ''' The promo text is split at CR+LF, and each line is centred in CPL. Each pass prints the text
    ''' before the first CR+LF and then removes it along with the two break characters, and the text
    ''' left at the end is printed last. For example, with CPL 80 a 20-character line gets Int(60 /
    ''' 2) = 30 leading spaces.
    ''' </summary>
    Sub PrintFooter()

        Dim Prom As String = GlobalVariable.Promo
        Dim jmlprom As Integer = Prom.Split(vbCr).Length
        If jmlprom > 0 Then
            For n = 0 To jmlprom - 2
                If Len(Prom.Remove(Prom.IndexOf(vbCrLf))) < CPL Then
                    Print(eDblStrk & eNmlText & eLeft & Space(Int((CPL - Len(Prom.Remove(Prom.IndexOf(vbCrLf)))) / 2)) & Prom.Remove(Prom.IndexOf(vbCrLf)))
                    Prom = Prom.Remove(0, (Prom.IndexOf(vbCrLf)) + 2)
                Else
                    Print(eDblStrk & eNmlText & eLeft & Prom.Remove(Prom.IndexOf(vbCrLf)))
                    Prom = Prom.Remove(0, (Prom.IndexOf(vbCrLf)) + 2)
                End If
            Next
            If Len(Prom) < CPL Then
                Print(eDblStrk & eNmlText & eLeft & Space(Int((CPL - Len(Prom)) / 2)) & Prom)
            Else
                Print(eDblStrk & eNmlText & eLeft & Prom)
            End If
        Else
            If Len(Prom) < CPL Then
                Print(eDblStrk & eNmlText & eLeft & Space(Int((CPL - Len(Prom)) / 2)) & Prom)
            Else
                Print(eDblStrk & eNmlText & eLeft & Prom)
            End If
        End If
        ' After two blank lines the loop runs LF + 1 times, since 0 To LF is inclusive. Each call
        ' also adds the line feed that Print appends.
        Print(vbCrLf & vbCrLf)
        Dim LF As Integer = My.Settings.LF_MediumSmall
        For l As Integer = 0 To LF
            Print(vbCrLf)
        Next
    End Sub
    ''' <summary>
    ''' Every line is sent to the printer as its own string with a trailing line feed. The printer
    ''' is chosen by Source, just as in StartPrint.
    ''' </summary>
    Sub Print(ByVal Line As String)

        If Source = "Faktur" Then
            prn.SendStringToPrinter(My.Settings.Printer_Faktur, Line & vbLf)
        Else
            prn.SendStringToPrinter(My.Settings.Printer_POS, Line & vbLf)
        End If

    End Sub
    ''' <summary>
    ''' The rule is exactly CPL characters, so it matches the note width set in StartPrint.
    ''' </summary>
    Sub PrintDashes()
        Print(eDblStrk & eNmlText & eLeft & "-".PadRight(CPL, "-"c))
    End Sub
    Sub PrintDashesDouble()
        Print(eDblStrk & eNmlText & eLeft & "=".PadRight(CPL, "="c))
    End Sub
    ''' <summary>
    ''' The form feed is sent before closing so the page is ejected while the printer is still open.
    ''' </summary>
    Sub EndPrint()
        Print(FF)
        prn.ClosePrint()
    End Sub
    Private Sub bnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnPrint.Click
        Print_To_Printer()
    End Sub

    ''' <summary>
    ''' KTP_C falls back to "-" so the KTP/NPWP line still has text. Nothing is printed unless the
    ''' printer opened. The Finally block makes sure EndPrint runs even if a section throws, so the
    ''' printer is always closed once it has been opened.
    ''' </summary>
    Sub Print_To_Printer()

        If IsNothing(KTP_C) Then
            KTP_C = "-"
        End If
        Call StartPrint()
        If prn.PrinterIsOpen Then
            Try
                Call PrintHeader()
                Call PrintBody()


                Call PrintFooter()

            Finally
                Call EndPrint()
            End Try
        End If
    End Sub

End Class
