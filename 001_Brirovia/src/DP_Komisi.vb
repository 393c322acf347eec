' Prints a commission receipt on a raw POS printer by sending escape-code strings, one line at a
' time, to the printer named in settings. The caller fills the public fields first: NoTrx,
' dtPrint, the formatted totals and the per-role percentages and amounts. It then calls
' Print_To_Printer, which opens the printer and runs PrintHeader, PrintBody and PrintFooter in
' that order before closing. Every layout step picks normal or small text by whether the Width
' setting equals "80". PrintBody prints the item rows and the grand total, then the goods and
' other-commission sections, each shown only when its total is not "0", and ends with the
' commission totals.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Public Class DP_Komisi
    ''' <summary>
    ''' Each constant is an ESC-prefixed control string placed in front of the text on a line.
    ''' eNmlText, eBigCharOff, eNormal and e12cpi hold the same value.
    ''' </summary>
    Public Const eClear As String = vbEsc & "@"
    Public Const eCentre As String = vbEsc & "a1"
    Public Const eLeft As String = vbEsc & "a0"
    Public Const eRight As String = vbEsc & "a2"
    Public Const eDrawer2 As String = vbEsc & "@" & vbEsc & "p" & Chr(0) & ".}" 'buka cash drawer
    Public Const eDrawer As String = vbEsc & "p" & Chr(0) & "@" 'buka cash drawer
    Public Const eCut As String = vbEsc & "i" & vbCrLf 'cut
    Public Const eSmlText As String = vbEsc & "!" & Chr(1) '9 cpl untuk ukuran kecil
    Public Const eNmlText As String = vbEsc & "!" & Chr(0) '12 cpl untuk ukuran normal
    Public Const eInit As String = vbEsc & "!" & Chr(0) & Chr(13) & vbEsc & "c6" & Chr(1) & vbEsc & "R3" & vbCrLf 'kembalikan printer ke kondisi normal
    Public Const eBigCharOn As String = vbEsc & "!" & "8" 'membesarkan karakter
    Public Const eBigCharOff As String = vbEsc & "!" & Chr(0) 'mengembalikan ke normal
    Public Const eNormal As String = vbEsc & "!" & Chr(0) 'perintah initialize printer
    Public Const e12cpi As String = vbEsc & "!" & Chr(0) 'perintah setting ke huruf 12 cpi
    Public Const eBold As String = vbEsc & "E" & Chr(1) 'perintah untuk huruf tebal    
    Public Const eDblStrk As String = vbEsc & "!" & Chr(16)
    Public Const eDblWdth As String = vbEsc & "!" & Chr(32)
    Public Const eItalic As String = vbEsc & "!" & Chr(64) 'perintah untuk huruf miring
    Public Const eUnderline As String = vbEsc & "!" & Chr(28)
    Public Const eDraft As String = vbEsc & "!" & Chr(4)

    ''' <summary>
    ''' One shared helper holds the open printer. OpenPrint must come before any Print, and
    ''' ClosePrint after the last one.
    ''' </summary>
    Dim prn As New RawPrinterHelper
    Public NoTrx As String
    Public dtPrint As DataTable
    ''' <summary>
    ''' Amounts are kept as already formatted strings. They are tested against the literal "0" and
    ''' right-aligned by padding with 15 minus their length.
    ''' </summary>
    Public TotalBarang, TotalJasa, Disc_Akhir, GrandTotal, DiscPercent As String

    ''' <summary>
    ''' The "1" fields give the percentage and amount for each role in the goods section, and the
    ''' "2" fields do the same for the other section. Driver, Guide, TL and TotalKomisi are the
    ''' per-role and overall commission totals.
    ''' </summary>
    Public D1, D1Rp, G1, G1Rp, TL1, TL1Rp As String
    Public D2, D2Rp, G2, G2Rp, TL2, TL2Rp As String
    Public Driver, Guide, TL, TotalKomisi As String

    Public Sub StartPrint()
        prn.OpenPrint(My.Settings.Printer_POS)
    End Sub

    Public Sub PrintHeader()
        Dim x As String
        ' The drawer-open code is sent at the start of every receipt, before any text.
        Print(eDrawer)

        'Print header (nama outlet)
        x = eDblStrk & eCentre & eNormal & eBold + GlobalVariable.Naper
        Print(x)
        ' A Width of exactly "80" selects normal text, and any other value selects small text. The
        ' same test is repeated for nearly every line below.
        If My.Settings.Width = "80" Then
            Print(eDblStrk & eNormal + GlobalVariable.Alamat)
        Else
            Print(eDblStrk & eSmlText + GlobalVariable.Alamat)
        End If
        If My.Settings.Width = "80" Then
            Print(eDblStrk & eNormal + GlobalVariable.Telpon)
        Else
            Print(eDblStrk & eSmlText + GlobalVariable.Telpon)
        End If

        'Print Dashes
        PrintDashesDouble()
        
        If My.Settings.Width = "80" Then
            ' The member name is read straight from the Komisi form's txtNama box, so that box
            ' must hold the name when printing starts.
            Print(eDblStrk & eNormal & "MEMBER : " & Komisi.txtNama.Text)
        Else
            Print(eDblStrk & eSmlText & "MEMBER : " & Komisi.txtNama.Text)
        End If
       
        PrintDashes()

    End Sub

    Public Sub PrintBody()
        Dim dr As DataRow
        Dim nama As String
        Dim Qty As String
        Dim Harga As String
        Dim Total As String
        Dim Satuan As String

        Dim Qty_To_Space As Integer
        Dim Harga_To_Space As Integer
        Dim Total_To_Space As Integer
        Dim Sat_To_Space As Integer
        Dim Jenis_Harga As Integer
        Dim Nama_Jasa As String

        'Print Detail Barang
        For Each dr In dtPrint.Rows

            ' The Jenis column is converted to Integer, and rows whose Jenis is 1000 get a "**"
            ' prefix on their name.
            Jenis_Harga = dr("Jenis")
            If Jenis_Harga = 1000 Then
                Nama_Jasa = "**" & dr("Nama").ToString
            Else
                Nama_Jasa = dr("Nama").ToString
            End If

            Qty = Format(dr("Qty"), "###,###.##")
            Harga = Format(dr("Harga"), "###,###")
            Total = Format(dr("SubTotal"), "###,###")
            Satuan = dr("Satuan").ToString

            Qty_To_Space = Len(Qty)
            Harga_To_Space = Len(Harga)
            Total_To_Space = Len(Total)
            Sat_To_Space = Len(Satuan)

            ' Quantity is right-aligned in 4 characters, and longer values are left as they are.
            ' For example, 2 becomes "   2".
            If Qty_To_Space <= 4 Then
                Qty = Space(4 - Qty_To_Space) & Qty
            End If

            ' The unit is left-aligned and padded on the right to 5 characters.
            If Sat_To_Space <= 5 Then
                Satuan = Satuan & Space(5 - Sat_To_Space)
            Else
                ' Unit names longer than five characters are cut to their first five, so "PIECES"
                ' prints as "PIECE".
                Satuan = Satuan.Remove(5, Sat_To_Space - 5)
                
            End If

            ' Price is right-aligned in 9 characters, and the "X" goes after the padding so it
            ' sits directly before the digits. For example, 15000 formats as "15,000" (6
            ' characters), which becomes 3 spaces plus "X15,000".
            If Harga_To_Space <= 9 Then
                Harga = Space(9 - Harga_To_Space) & "X" & Harga
            Else
                Harga = "X" & Harga
            End If

            ' Total is right-aligned in 10 characters. For example, 30000 becomes "    30,000".
            If Total_To_Space <= 10 Then
                Total = Space(10 - Total_To_Space) & Total
            End If

            'conditional wrap perbayakan penghematan kertas
            If Len(Nama_Jasa) <= My.Settings.CPL_M_Small Then
                ' The name takes its own line. Names longer than CPL_M_Small are cut to their
                ' first CPL_M_Small characters, so with CPL_M_Small at 20, a 25-character name
                ' loses its last 5 characters.
                If My.Settings.Width = "80" Then
                    Print(eDblStrk & eNormal & eLeft & Nama_Jasa)
                Else
                    Print(eDblStrk & eSmlText & eLeft & Nama_Jasa)
                End If

            Else
                If My.Settings.Width = "80" Then
                    Print(eDblStrk & eNormal & eLeft & Nama_Jasa.ToString.Remove(My.Settings.CPL_M_Small, Len(Nama_Jasa.ToString) - My.Settings.CPL_M_Small))
                Else
                    Print(eDblStrk & eSmlText & eLeft & Nama_Jasa.ToString.Remove(My.Settings.CPL_M_Small, Len(Nama_Jasa.ToString) - My.Settings.CPL_M_Small))
                End If


            End If

            If My.Settings.Width = "80" Then
                ' The second line of each item carries quantity, unit, price and total. With
                ' quantity 2, unit "PCS", price 15000 and total 30000, it reads "   2 PCS
                ' X15,000 =    30,000", right-aligned.
                Print(eDblStrk & eRight & eNormal & Qty & " " & Satuan & Harga & " =" & Total)                
            Else
                Print(eDblStrk & eRight & eSmlText & eRight & Qty & " " & Satuan & Harga & " =" & Total) 
            End If
        Next

        'Print Total Qty & Item
        PrintDashes()
        If My.Settings.Width = "80" Then
            ' The count is the number of rows, not the sum of their quantities.
            Print(eDblStrk & eLeft & eNormal & Format(dtPrint.Rows.Count, "###,###.##") & " Items")
        Else
            Print(eDblStrk & eLeft & eSmlText & Format(dtPrint.Rows.Count, "###,###.##") & " Items")
        End If


        ' The discount line is skipped only when Disc_Akhir is exactly "0", so "0.00" or an empty
        ' string would still print it.
        If Disc_Akhir <> "0" Then
            If My.Settings.Width = "80" Then
                Print(eDblStrk & eNormal & eRight & "DISC " & DiscPercent & "%   " & Space(15 - Len(Disc_Akhir)) & Disc_Akhir)
            Else
                Print(eDblStrk & eSmlText & eRight & "DISC " & DiscPercent & "%   " & Space(15 - Len(Disc_Akhir)) & Disc_Akhir)
            End If

            
        End If

        If My.Settings.Width = "80" Then
            ' Only the 80 width adds bold to the TOTAL line.
            Print(eDblStrk & eNormal & eBold & eRight & "TOTAL     " & Space(15 - Len(GrandTotal)) & GrandTotal) 'bold           
        Else
            Print(eDblStrk & eSmlText & eRight & "TOTAL     " & Space(15 - Len(GrandTotal)) & GrandTotal)
        End If

        PrintDashes()

        If My.Settings.Width = "80" Then
            Print(eDblStrk & eNormal & eBold & "KOMISI :")
        Else
            Print(eDblStrk & eSmlText & eBold & "KOMISI :")
        End If

        ' Each commission section prints only when its total string differs from "0". The
        ' commission totals and the closing dashes always print.
        If TotalBarang <> "0" Then
            PrintBarang()
        End If

        If TotalJasa <> "0" Then
            PrintJasa()
        End If

        PrintTotalKomisi()
        
        PrintDashes()
    End Sub

    ''' <summary>
    ''' Prints the goods commission section: a dashed rule, the bold goods total, then the
    ''' percentage and amount for each role. The small-width T.Leader label has one more space than
    ''' the 80 one.
    ''' </summary>
    Private Sub PrintBarang()
        PrintDashes()
        If My.Settings.Width = "80" Then
            Print(eDblStrk & eNormal & eBold & eRight & "BARANG " & Space(15 - Len(TotalBarang)) & TotalBarang)
        Else
            Print(eDblStrk & eSmlText & eBold & eRight & "BARANG " & Space(15 - Len(TotalBarang)) & TotalBarang)
        End If

        If My.Settings.Width = "80" Then
            Print(eDblStrk & eNormal & eRight & "Driver   " & D1 & "%" & Space(15 - Len(D1Rp)) & D1Rp)
        Else
            Print(eDblStrk & eSmlText & eRight & "Driver   " & D1 & "%" & Space(15 - Len(D1Rp)) & D1Rp)
        End If

        If My.Settings.Width = "80" Then
            Print(eDblStrk & eNormal & eRight & "Guide   " & G1 & "%" & Space(15 - Len(G1Rp)) & G1Rp)
        Else
            Print(eDblStrk & eSmlText & eRight & "Guide   " & G1 & "%" & Space(15 - Len(G1Rp)) & G1Rp)
        End If

        If My.Settings.Width = "80" Then
            Print(eDblStrk & eNormal & eRight & "T.Leader " & TL1 & "%" & Space(15 - Len(TL1Rp)) & TL1Rp)
        Else
            Print(eDblStrk & eSmlText & eRight & "T.Leader  " & TL1 & "%" & Space(15 - Len(TL1Rp)) & TL1Rp)
        End If

       
    End Sub

    ''' <summary>
    ''' Same layout as PrintBarang, but it uses TotalJasa and the D2, G2 and TL2 fields under the
    ''' heading "LAIN-LAIN".
    ''' </summary>
    Private Sub PrintJasa()
        PrintDashes()
        If My.Settings.Width = "80" Then
            Print(eDblStrk & eNormal & eBold & eRight & "LAIN-LAIN " & Space(15 - Len(TotalJasa)) & TotalJasa)
        Else
            Print(eDblStrk & eSmlText & eBold & eRight & "LAIN-LAIN " & Space(15 - Len(TotalJasa)) & TotalJasa)
        End If

        If My.Settings.Width = "80" Then
            Print(eDblStrk & eNormal & eRight & "Driver   " & D2 & "%" & Space(15 - Len(D2Rp)) & D2Rp)
        Else
            Print(eDblStrk & eSmlText & eRight & "Driver   " & D2 & "%" & Space(15 - Len(D2Rp)) & D2Rp)
        End If

        If My.Settings.Width = "80" Then
            Print(eDblStrk & eNormal & eRight & "Guide   " & G2 & "%" & Space(15 - Len(G2Rp)) & G2Rp)
        Else
            Print(eDblStrk & eSmlText & eRight & "Guide   " & G2 & "%" & Space(15 - Len(G2Rp)) & G2Rp)
        End If

        If My.Settings.Width = "80" Then
            Print(eDblStrk & eNormal & eRight & "T.Leader " & TL2 & "%" & Space(15 - Len(TL2Rp)) & TL2Rp)
        Else
            Print(eDblStrk & eSmlText & eRight & "T.Leader  " & TL2 & "%" & Space(15 - Len(TL2Rp)) & TL2Rp)
        End If


    End Sub

    ''' <summary>
    ''' Prints the per-role commission totals and the bold overall total, each padded into a
    ''' 15-character field.
    ''' </summary>
    Private Sub PrintTotalKomisi()
        PrintDashes()
        If My.Settings.Width = "80" Then
            Print(eDblStrk & eNormal & eBold & "TOTAL KOMISI :")
        Else
            Print(eDblStrk & eSmlText & eBold & "TOTAL KOMISI :")
        End If

        If My.Settings.Width = "80" Then
            Print(eDblStrk & eNormal & eRight & "Driver   " & Space(15 - Len(Driver)) & Driver)
        Else
            Print(eDblStrk & eSmlText & eRight & "Driver   " & Space(15 - Len(Driver)) & Driver)
        End If

        If My.Settings.Width = "80" Then
            Print(eDblStrk & eNormal & eRight & "Guide   " & Space(15 - Len(Guide)) & Guide)
        Else
            Print(eDblStrk & eSmlText & eRight & "Guide   " & Space(15 - Len(Guide)) & Guide)
        End If

        If My.Settings.Width = "80" Then
            Print(eDblStrk & eNormal & eRight & "T.Leader " & Space(15 - Len(TL)) & TL)
        Else
            Print(eDblStrk & eSmlText & eRight & "T.Leader  " & Space(15 - Len(TL)) & TL)
        End If

        If My.Settings.Width = "80" Then
            Print(eDblStrk & eNormal & eBold & eRight & "Total    " & Space(15 - Len(TotalKomisi)) & TotalKomisi)
        Else
            Print(eDblStrk & eSmlText & eBold & eRight & "Total    " & Space(15 - Len(TotalKomisi)) & TotalKomisi)
        End If

       


    End Sub

    Public Sub PrintFooter()
        If My.Settings.Width = "80" Then
            ' NoTrx.Remove(2, 6) drops the characters at indexes 2 through 7, so NoTrx needs at
            ' least 8 characters; "AB123456789" prints as "AB789". The date, time and user name
            ' follow, separated by commas.
            Print(eDblStrk & eNormal & eCentre & NoTrx.Remove(2, 6) & "," & Format(Date.Today.Date, "dd-MM-yy") & " " & Format(Now, "HH:mmtt") & "," & GlobalVariable.User_Name)
        Else
            Print(eDblStrk & eSmlText & eCentre & NoTrx.Remove(2, 6) & "," & Format(Date.Today.Date, "dd-MM-yy") & " " & Format(Now, "HH:mmtt") & "," & GlobalVariable.User_Name)
        End If
        PrintDashes()

        ' Four blank lines feed the paper past the printed text. When Autocut is on, two more
        ' feeds are followed by the cut code.
        Print(Chr(10) & Chr(10) & Chr(10) & Chr(10))
        If My.Settings.Autocut Then
            Print(Chr(10) & Chr(10) & eCut)
        End If
    End Sub

    ''' <summary>
    ''' Every call sends one string with a line feed appended, so callers pass a single line without
    ''' its own newline.
    ''' </summary>
    Public Sub Print(ByVal Line As String)
        prn.SendStringToPrinter(My.Settings.Printer_POS, Line & Chr(10))
    End Sub

    Public Sub PrintDashes()
        ' The rule length comes from CPL_Small for both widths, and its text mode is always
        ' eNormal.
        Print(eDblStrk & eLeft & eNormal & "-".PadRight(My.Settings.CPL_Small, "-"))
    End Sub

    Public Sub PrintDashesDouble()
        Print(eDblStrk & eLeft & eNormal & "=".PadRight(My.Settings.CPL_Small, "="))
    End Sub

    Public Sub EndPrint()
        prn.ClosePrint()
    End Sub

    ''' <summary>
    ''' Opens the printer only to send the drawer code, then closes it. Nothing is sent if the
    ''' printer failed to open.
    ''' </summary>
    Public Sub OpenDrawer()
        prn.OpenPrint(My.Settings.Printer_POS)
        If prn.PrinterIsOpen Then
            Print(eDrawer)
            EndPrint()
        End If
    End Sub

    ''' <summary>
    ''' The print button runs the same routine that other code can call directly.
    ''' </summary>
    Private Sub bnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnPrint.Click
        Print_To_Printer()
    End Sub

    Public Sub Print_To_Printer()
        StartPrint()

        ' If the printer did not open, nothing is printed. The Finally block closes the printer
        ' even when the header, body or footer throws.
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
