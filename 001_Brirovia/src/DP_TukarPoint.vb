''' <summary>
''' Prints a member's point-redemption receipt on the POS printer as raw text with embedded control
''' sequences. Print_To_Printer opens the printer, writes the header, body and footer in that order,
''' and once the printer is open, closes it in a Finally block. The header and footer read shared
''' data from GlobalVariable and from text boxes on the Sales and Point_Use forms. The body loads
''' the redeemed items for the transaction number held on Point_Use from the database. The point
''' summary prints PointAwal, PointUsed and SisaPoint, which the caller must set before printing.
''' </summary>
Public Class DP_TukarPoint

    Public Const eClear As String = Chr(27) & "@" 'Reset
    Public Const eCentre As String = Chr(27) & "a1" 'Tengah
    Public Const eLeft As String = Chr(27) & "a0" 'Kiri
    Public Const eRight As String = Chr(27) & "a2" 'Kanan
    Public Const eDrawer2 As String = Chr(27) & "@" & Chr(27) & "p" & Chr(0) & "." & "}" 'Cash Drawer  
    Public Const eDrawer As String = Chr(27) & "p" & Chr(0) & "@" 'Cash Drawer + Kasir
    Public Const eCut As String = Chr(27) & "i" & Chr(13) & Chr(10) 'Cutter Kertas
    Public Const eSmlText As String = Chr(27) & "!" & Chr(1) 'Condensed printing (Small Text)
    Public Const eNmlText As String = Chr(27) & "!" & Chr(0) 'Normal
    Public Const eInit As String = eNmlText & Chr(13) & Chr(27) & "c6" & Chr(1) & Chr(27) & "R" & "3" & Chr(13) & Chr(10) 'Inisialisasi

    Public Const eBigCharOn As String = Chr(27) & "!" & Chr(56) 'Char Besar dengan Bold
    Public Const eBigCharOff As String = Chr(27) & "!" & Chr(0) 'Char kecil

    Public Const eNormal As String = Chr(27) & "!" & Chr(0) 'Normal
    Public Const e12cpi As String = Chr(27) & "!" & Chr(0) 'Font Condensed
    Public Const eBold As String = Chr(27) & "E" & Chr(1) 'Huruf Bold Mode
    Public Const eDblStrk As String = Chr(27) & "!" & Chr(16) 'Double Strike
    Public Const eDblWdth As String = Chr(27) & "!" & Chr(32) 'Dobel Lebar
    Public Const eItalic As String = Chr(27) & "!" & Chr(64) 'Font Miring
    Public Const eUnderline As String = Chr(27) & "!" & Chr(28) 'Underline
    Public Const eDraft As String = Chr(27) & "!" & Chr(4) 'Highspeed Draft

    Dim prn As New RawPrinterHelper
    ''' <summary>
    ''' These hold the balance before redemption, the points redeemed and the remaining balance;
    ''' only Print_Point reads them, and this class never computes them.
    ''' </summary>
    Public PointAwal As Double
    Public PointUsed As Double
    Public SisaPoint As Double

#Region "Printer"
    Public Sub StartPrint()
        prn.OpenPrint(My.Settings.Printer_POS)
    End Sub

    ''' <summary>
    ''' The drawer sequence is sent first, so every receipt printed here also opens the cash drawer.
    ''' </summary>
    Public Sub PrintHeader()
        'Cash Drawer + Kasir
        Print(eDrawer)

        'pengusaha
        Print(eDblStrk & eCentre & eNormal & eBold & GlobalVariable.Naper)
        If My.Settings.Width = "80" Then
            Print(eDblStrk & eBigCharOff & GlobalVariable.Alamat)
        Else
            Print(eDblStrk & eSmlText & GlobalVariable.Alamat)
        End If
        'telpon
        If My.Settings.Width = "80" Then
            Print(eDblStrk & eBigCharOff & GlobalVariable.Telpon)
        Else
            Print(eDblStrk & eSmlText & GlobalVariable.Telpon)
        End If
        'NPWP
        If My.Settings.PPN = True Then
            ' The NPWP line appears only when the PPN setting is on.
            If My.Settings.Width = "80" Then
                Print(eDblStrk & eBigCharOff & "NPWP : " & GlobalVariable.NPWP)
            Else
                Print(eDblStrk & eSmlText & "NPWP : " & GlobalVariable.NPWP)
            End If
        End If

        PrintDashes()
        If My.Settings.Width = "80" Then
            Print(eDblStrk & eBigCharOff & "BUKTI PENUKARAN POINT")
        Else
            Print(eDblStrk & eSmlText & "BUKTI PENUKARAN POINT")
        End If
        PrintDashesDouble()

        If My.Settings.Width = "80" Then
            ' The member name is read from the Sales form's txtNama_C text box at print time, so
            ' that form must still hold the current member.
            Print(eDblStrk & eBigCharOff & "MEMBER : " & Sales.txtNama_C.Text)
        Else
            Print(eDblStrk & eSmlText & "MEMBER : " & Sales.txtNama_C.Text)
        End If

        PrintDashes()
    End Sub

    Public Sub PrintBody()
        Dim dr As DataRow
        Dim panjang As Integer
        Dim panjang2 As Integer
        Dim panjang3 As Integer
        Dim panjang4 As Integer
        Dim strQty As String
        Dim strPoint As String
        Dim strTotal As String
        Dim strSatuan As String
        Dim NmBrg As String
        Dim tukartambah As Boolean = False

        Dim DTPointUsed As New DataTable
        ' Loads the items of the transaction in Point_Use.txtNoTrx, joined with Barang to get each
        ' unit. Single quotes in the number are doubled so the SQL string literal stays well
        ' formed.
        Fungsi.DTCreate("SELECT PStockDetailTemp.*, Barang.Satuan FROM PStockDetailTemp INNER JOIN Barang ON PStockDetailTemp.KodeBarang = Barang.Kode WHERE (PStockDetailTemp.NoTrx = '" & Replace(Point_Use.txtNoTrx.Text, "'", "''") & "')", DTPointUsed)
        For Each dr In DTPointUsed.Rows
            NmBrg = dr("NamaBarang").ToString
            strQty = Format(dr("Qty"), "###,###.##")
            ' The per-unit point is derived from the line total: Point_Used 300 with Qty 2 prints
            ' "150".
            strPoint = Format(dr("Point_Used") / dr("Qty"), "###,###")
            strTotal = Format(dr("Point_Used"), "###,###")
            strSatuan = dr("Satuan").ToString

            panjang = Len(strQty)
            panjang2 = Len(strPoint)
            panjang3 = Len(strTotal)
            panjang4 = Len(strSatuan)

            ' Fixed columns: quantity is right-aligned to 4 and the unit is left-aligned to 5. A
            ' unit longer than 5 keeps only its first 5 characters.
            If panjang <= 4 Then
                strQty = Space(4 - panjang) & strQty
            End If
            If panjang4 <= 5 Then
                strSatuan = strSatuan & Space(5 - panjang4)
            Else
                strSatuan = strSatuan.Remove(5, panjang4 - 5)
            End If

            ' The per-unit value gets an "X" marker. When the value has at most 9 characters, the
            ' marker and value are right-aligned into 10 characters, so "150" becomes six spaces
            ' followed by "X150".
            If panjang2 <= 9 Then
                strPoint = Space(9 - panjang2) & "X" & strPoint
            Else
                strPoint = "X" & strPoint
            End If

            ' The total is right-aligned to 10 characters, so a detail line whose values all fit
            ' is 4+1+5+10+2+10 = 32 characters.
            If panjang3 <= 10 Then
                strTotal = Space(10 - panjang3) & strTotal
            End If

            ' The item name prints on its own line above the detail line, cut to CPL_M_Small
            ' characters when it is longer.
            If Len(NmBrg) <= My.Settings.CPL_M_Small Then
                If My.Settings.Width = "80" Then
                    Print(eDblStrk & eNormal & eLeft & NmBrg)
                Else
                    Print(eDblStrk & eSmlText & eLeft & NmBrg)
                End If
            Else
                If My.Settings.Width = "80" Then
                    Print(eDblStrk & eNormal & eLeft & NmBrg.ToString.Remove(My.Settings.CPL_M_Small, Len(NmBrg.ToString) - My.Settings.CPL_M_Small))
                Else
                    Print(eDblStrk & eSmlText & eLeft & NmBrg.ToString.Remove(My.Settings.CPL_M_Small, Len(NmBrg.ToString) - My.Settings.CPL_M_Small))
                End If
            End If

            ' The detail line is right-aligned, unlike the name line above it.
            If My.Settings.Width = "80" Then
                Print(eDblStrk & eRight & eNormal & strQty & " " & strSatuan & strPoint & " =" & strTotal)
            Else
                Print(eDblStrk & eRight & eSmlText & eRight & strQty & " " & strSatuan & strPoint & " =" & strTotal)
            End If
        Next

        ' Print_Point begins with its own dash line, so two rules print in a row before the point
        ' summary.
        PrintDashes()
        Print_Point()
        PrintDashes()
    End Sub

    Public Sub Print_Point()
        PrintDashes()
        If My.Settings.Width = "80" Then
            ' The "###,##0" format prints 0 rather than a blank for a zero balance.
            Print(eDblStrk & eNormal & "POINT LALU  : " & Format(PointAwal, "###,##0"))
            Print(eDblStrk & eNormal & "POINT-      : " & Format(PointUsed, "###,##0"))
            Print(eDblStrk & eNormal & "SISA  POINT : " & Format(SisaPoint, "###,##0"))
        Else
            Print(eDblStrk & eSmlText & "POINT LALU  : " & Format(PointAwal, "###,##0"))
            Print(eDblStrk & eSmlText & "POINT-      : " & Format(PointUsed, "###,##0"))
            Print(eDblStrk & eSmlText & "SISA  POINT : " & Format(SisaPoint, "###,##0"))
        End If
    End Sub

    Public Sub PrintFooter()
        If My.Settings.Width = "80" Then
            ' Remove(2, 6) keeps the first two characters of the transaction number and everything
            ' from the ninth character on, so "PT12345678" prints "PT78"; the number must be at
            ' least 8 characters long. "HH:mmtt" gives 24-hour time followed by the AM/PM
            ' designator.
            Print(eDblStrk & eNormal & eCentre & Point_Use.txtNoTrx.Text.Remove(2, 6) & "," & Format(Date.Today.Date, "dd-MM-yy") & " " & Format(Now, "HH:mmtt") & "," & GlobalVariable.User_Name)
        Else
            Print(eDblStrk & eSmlText & eCentre & Point_Use.txtNoTrx.Text.Remove(2, 6) & "," & Format(Date.Today.Date, "dd-MM-yy") & " " & Format(Now, "HH:mmtt") & "," & GlobalVariable.User_Name)
        End If

        ' Four blank lines end the receipt, and two more come before the cut sequence when Autocut
        ' is on.
        Print(Chr(10) & Chr(10) & Chr(10) & Chr(10))

        If My.Settings.Autocut = True Then
            'Cut
            Print(Chr(10) & Chr(10) & eCut)
        End If
    End Sub

    Public Sub Print(ByVal Line As String)
        ' Each call sends one line, the text plus a line feed, and does not check that the printer
        ' is open.
        prn.SendStringToPrinter(My.Settings.Printer_POS, Line + Chr(10))
    End Sub

    Public Sub PrintDashes()
        ' The rule length comes from CPL_Small in both widths.
        Print(eDblStrk & eLeft & eNormal & "-".PadRight(My.Settings.CPL_Small, "-"))
    End Sub

    Public Sub PrintDashesDouble()
        Print(eDblStrk & eLeft & eNormal & "=".PadRight(My.Settings.CPL_Small, "="))
    End Sub

    Public Sub EndPrint()
        prn.ClosePrint()
    End Sub

    ''' <summary>
    ''' Opens and closes its own session apart from Print_To_Printer; nothing is sent if the printer
    ''' does not report open.
    ''' </summary>
    Public Sub OpenDrawer()
        prn.OpenPrint(My.Settings.Printer_POS)
        If prn.PrinterIsOpen Then
            Print(eDrawer)
            EndPrint()
        End If
    End Sub
#End Region

    Private Sub bnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnPrint.Click
        Print_To_Printer()
    End Sub

    ''' <summary>
    ''' Nothing is printed unless the printer reports open. After that, the Finally closes it even
    ''' when the header, body or footer throws.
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
