''' <summary>
''' Prints a dead or slow-moving stock list on the POS receipt printer by sending raw text with
''' embedded control sequences through a RawPrinterHelper. Print_To_Printer runs from the bnPrint
''' click. It opens the printer named in My.Settings.Printer_POS, writes the header and then one
''' line per row of dtPrintDead, and closes the printer in a Finally block. The caller must fill
''' dtPrintDead first. The Width setting picks normal or small text, and the Autocut setting adds
''' the cut sequence at the end.
''' </summary>
Public Class DP_Dead_Stock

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

    ''' <summary>
    ''' Every method here shares this helper: StartPrint or OpenDrawer opens it, Print writes to it,
    ''' and EndPrint closes it.
    ''' </summary>
    Dim prn As New RawPrinterHelper
    Public TotalNonBKP As String
    ''' <summary>
    ''' PrintBody reads the columns Kode, Nama, Stock and Satuan from this table, in row order, so
    ''' it must be filled before printing.
    ''' </summary>
    Public dtPrintDead As DataTable

#Region "Printer"
    Public Sub StartPrint()
        prn.OpenPrint(My.Settings.Printer_POS)
    End Sub

    Public Sub PrintHeader()
        Print(eDblStrk & eCentre & eNormal & eBold & GlobalVariable.Naper)

        If My.Settings.Width = "80" Then
            Print(eDblStrk & eNormal & "DEAD/SLOW MOVING STOK")
        Else
            Print(eDblStrk & eSmlText & "DEAD/SLOW MOVING STOK")
        End If
        PrintDashes()
        Print(eDblStrk & eSmlText & "KODE     NAMA                   STOK")
        PrintDashes()
    End Sub

    Public Sub PrintBody()
        Dim dr As DataRow
        Dim panjang As Integer
        Dim panjang2 As Integer
        Dim panjang3 As Integer
        Dim panjang4 As Integer
        Dim strKode As String
        Dim strNama As String
        Dim strStok As String
        Dim strSatuan As String

        For Each dr In dtPrintDead.Rows
            strKode = dr("Kode").ToString
            strNama = dr("Nama").ToString
            strStok = Format(dr("Stock"), "###,###")
            strSatuan = dr("Satuan")

            panjang = Len(strKode)
            panjang2 = Len(strNama)
            panjang3 = Len(strStok)
            panjang4 = Len(strSatuan)

            ' Fixed-width columns: a code of "AB12" pads to 8 characters, a 25-character name
            ' keeps its first 18, and a unit of "BOTOL" becomes "BOT". With the separators, each
            ' line is 36 characters plus control codes when the stock fits.
            If panjang <= 8 Then
                strKode = strKode & Space(8 - panjang)
            Else
                strKode = strKode.Remove(8, panjang - 8)
            End If
            If panjang2 <= 18 Then
                strNama = strNama & Space(18 - panjang2)
            Else
                strNama = strNama.Remove(18, panjang2 - 18)
            End If
            ' Stock is right-aligned to 4 characters only when it fits; "1,500" prints whole and
            ' shifts the unit column. A zero stock formats as an empty string under "###,###",
            ' which this padding turns into four spaces.
            If panjang3 <= 4 Then
                strStok = Space(4 - panjang3) & strStok
            End If
            If panjang4 <= 3 Then
                strSatuan = strSatuan & Space(3 - panjang4)
            Else
                strSatuan = strSatuan.Remove(3, panjang4 - 3)
            End If
            ' Width is compared with the string "80"; any other value prints the row in small
            ' text.
            If My.Settings.Width = "80" Then
                Print(eDblStrk & eLeft & eNormal & strKode & " " & strNama & " " & strStok & " " & strSatuan)
            Else
                Print(eDblStrk & eLeft & eSmlText & strKode & " " & strNama & " " & strStok & " " & strSatuan)
            End If
        Next

        ' Six blank lines follow the last row, and four more come before the cut sequence when
        ' Autocut is on.
        Print(Chr(10) & Chr(10) & Chr(10) & Chr(10) & Chr(10) & Chr(10))

        If My.Settings.Autocut = True Then
            'Cut
            Print(Chr(10) & Chr(10) & Chr(10) & Chr(10) & eCut)
        End If

    End Sub

    ''' <summary>
    ''' Each call sends one line: the text plus a line feed, sent to the configured printer. Print
    ''' does not check that the printer is open.
    ''' </summary>
    Public Sub Print(ByVal Line As String)
        prn.SendStringToPrinter(My.Settings.Printer_POS, Line + Chr(10))
    End Sub

    Public Sub PrintDashes()
        Print(eDblStrk & eLeft & eNormal & "-".PadRight(My.Settings.CPL_Small, "-"))
    End Sub

    Public Sub PrintDashesDouble()
        Print(eDblStrk & eLeft & eNormal & "=".PadRight(My.Settings.CPL_Small, "="))
    End Sub

    Public Sub EndPrint()
        prn.ClosePrint()
    End Sub

    ''' <summary>
    ''' Opens and closes its own session, so it does not need StartPrint; if the printer does not
    ''' report open, nothing is sent.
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
    ''' If the printer does not report open, nothing is printed. Once it is open, the Finally runs
    ''' ClosePrint even when the header or body throws.
    ''' </summary>
    Public Sub Print_To_Printer()
        StartPrint()
        If prn.PrinterIsOpen Then
            Try
                PrintHeader()
                PrintBody()
            Finally
                EndPrint()
            End Try
        End If
    End Sub

End Class
