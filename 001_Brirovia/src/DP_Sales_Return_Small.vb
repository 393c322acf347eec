' Builds a sales-return receipt and sends it line by line as raw text to the printer named in
' My.Settings.Printer_POS through RawPrinterHelper. Print_To_Printer opens that printer and, only
' when it reports open, runs PrintHeader, PrintBody and PrintFooter in that order, closing it in a
' Finally block. The body lists rows from GlobalVariable.dtReturJual and takes its total from the
' Sales_Return form, while the footer reads the invoice number from the Sales form. The Width
' setting decides whether some header lines use eSmlText or eNmlText. OpenDrawer does its own
' open, send and close.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Public Class DP_Sales_Return_Small
    ''' <summary>
    ''' Printer control strings built from character codes and joined with text in each Print call;
    ''' eNormal, e12cpi and eBigCharOff hold the same characters.
    ''' </summary>
    Public Const eClear As String = Chr(27) & "@"
    Public Const eCentre As String = Chr(27) & Chr(97) & "1"
    Public Const eLeft As String = Chr(27) & Chr(97) & "0"
    Public Const eRight As String = Chr(27) & Chr(97) & "2"
    Public Const eDrawer2 As String = Chr(27) & Chr(64) & Chr(27) & Chr(112) & Chr(0) & Chr(46) & Chr(125)
    Public Const eDrawer As String = Chr(27) & Chr(112) & Chr(0) & Chr(64)
    Public Const eCut As String = Chr(27) & Chr(105) & Chr(13) & Chr(10)
    Public Const eSmlText As String = Chr(27) & Chr(33) & Chr(1)
    Public Const eNmlText As String = Chr(27) & Chr(33) & Chr(0)
    Public Const eInit As String = Chr(&H1B) & Chr(&H21) & Chr(0) & Chr(13) & Chr(&H1B) & Chr(&H63) & Chr(&H36) & Chr(&H1) & Chr(&H1B) & Chr(&H52) & Chr(&H33) & Chr(13) & Chr(10)
    Public Const eBigCharOn As String = Chr(&H1B) & Chr(&H21) & Chr(&H38)
    Public Const eBigCharOff As String = Chr(&H1B) & Chr(&H21) & Chr(&H0)

    Public Const eNormal As String = Chr(&H1B) & Chr(&H21) & Chr(&H0)
    Public Const e12cpi As String = Chr(&H1B) & Chr(&H21) & Chr(&H0)
    Public Const eBold As String = Chr(&H1B) & Chr(&H21) & Chr(&H8)
    Public Const eDblStrk As String = Chr(&H1B) & Chr(&H21) & Chr(&H10)
    Public Const eDblWdth As String = Chr(&H1B) & Chr(&H21) & Chr(&H20)
    Public Const eItalic As String = Chr(&H1B) & Chr(&H21) & Chr(&H40)
    Public Const eUnderline As String = Chr(&H1B) & Chr(&H21) & Chr(&H1C)
    Public Const eDraft As String = Chr(&H1B) & Chr(&H21) & Chr(&H4)

    ''' <summary>
    ''' One helper instance is shared by every method, so StartPrint or OpenDrawer must open it
    ''' before its PrinterIsOpen is checked.
    ''' </summary>
    Private prn As New RawPrinterHelper
    Public Sub StartPrint()
        prn.OpenPrint(My.Settings.Printer_POS)
    End Sub
    'Printing Format
    Public Sub PrintHeader()
        ' Every receipt sends eDrawer first, so printing also sends the same string OpenDrawer
        ' sends.
        Print(eDrawer)
        Print(eDblStrk & eCentre & eNmlText & GlobalVariable.Naper)

        ' The Width setting must match "58" or "58 Other" exactly to get eSmlText; any other value
        ' falls to eNmlText.
        If My.Settings.Width = "58" Or My.Settings.Width = "58 Other" Then
            Print(eDblStrk & eSmlText & GlobalVariable.Alamat)
        Else
            Print(eDblStrk & eNmlText & GlobalVariable.Alamat)
        End If

        If My.Settings.Width = "58" Or My.Settings.Width = "58 Other" Then
            Print(eDblStrk & eSmlText & GlobalVariable.Telpon)
        Else
            Print(eDblStrk & eNmlText & GlobalVariable.Telpon)
        End If

        ' The NPWP line is printed only when the PPN setting is on.
        If My.Settings.PPN = True Then


            If My.Settings.Width = "58" Or My.Settings.Width = "58 Other" Then
                Print(eDblStrk & eSmlText & "NPWP : " & GlobalVariable.NPWP)
            Else
                Print(eDblStrk & eNmlText & "NPWP : " & GlobalVariable.NPWP)
            End If

        End If

        PrintDashesDouble()
        Print(eDblStrk & eSmlText & eCentre & "BUKTI RETUR JUAL")
        PrintDashes()
    End Sub
    Public Sub PrintBody()
        For Each dr As DataRow In GlobalVariable.dtReturJual.Rows

            Dim Harga As String = Format(dr(5), "###,###.##")
            Dim Qty As String = Format(dr(6), "###,###")
            Dim Nominal As String = Format(dr(7), "###,###")
            Dim Lokasi As String = dr("Lokasi").ToString

            Dim HargaL As Integer = Len(Harga)
            Dim QtyL As Integer = Len(Qty)
            Dim NominalL As Integer = Len(Nominal)
            Dim LokasiL As Integer = Len(Lokasi)


            ' Prices of up to 5 characters are right-aligned in a 5-wide field; longer ones print
            ' as they are.
            If Not HargaL > 5 Then
                Harga = Space(5 - HargaL) & Harga
            End If


            ' Qty is padded to 9 and prefixed with "X", so a formatted "3" becomes eight spaces
            ' and "X3"; past 9 characters it only gets the "X".
            If Not QtyL > 9 Then
                Qty = Space(9 - QtyL) & "X" & Qty
            Else
                Qty = "X" & Qty
            End If

            ' Nominal is right-aligned to 10 characters, so "15,000" gets four leading spaces.
            If Not NominalL > 10 Then
                Nominal = Space(10 - NominalL) & Nominal
            End If

            ' Lokasi is forced to exactly 5 characters, padded on the right or cut, so "GUDANG1"
            ' becomes "GUDAN".
            If Not LokasiL > 5 Then
                Lokasi = Lokasi & Space(5 - LokasiL)
            Else
                Lokasi = Lokasi.Remove(5, LokasiL - 5)
            End If

            ' Names longer than CPL_M_Small are cut to that many characters; with a value of 20 a
            ' 25-character name keeps its first 20.
            If Not Len(dr(4).ToString) > My.Settings.CPL_M_Small Then
                Print(eDblStrk + eSmlText + eLeft + dr(4))
                Print(eDblStrk & eSmlText & eRight & Harga & " X " & Qty & " =" & Nominal)
            Else
                Print(eDblStrk & eSmlText & eLeft & dr(4).ToString.Remove(My.Settings.CPL_M_Small, Len(dr(4).ToString) - My.Settings.CPL_M_Small))
                Print(eDblStrk & eSmlText & eRight & Harga & " X " & Qty & " =" & Nominal)
            End If


        Next
        PrintDashes()
        If My.Settings.Width = "58" Or My.Settings.Width = "58 Other" Then
            Print(eDblStrk & eLeft & eSmlText & Format(GlobalVariable.dtReturJual.Rows.Count, "###,###.##") & " Items")
        Else
            Print(eDblStrk & eLeft & eNmlText & Format(GlobalVariable.dtReturJual.Rows.Count, "###,###.##") & " Items")
        End If

        ' Convert.ToDecimal throws on text that is not a number, which stops the receipt after the
        ' item lines; Print_To_Printer still closes the printer.
        Dim total As String = Format(Convert.ToDecimal(Sales_Return.txtNominal.Text), "###,###.##")

        ' "TOTAL" plus five spaces is followed by the amount right-aligned in 15 characters, so
        ' the figure ends in the same column whenever it fits.
        If Not Len(total) > 15 Then
            Print(eDblStrk & eSmlText & eRight & "TOTAL     " & Space(15 - Len(total)) & total)
        Else
            Print(eDblStrk & eSmlText & eRight & "TOTAL     " & total)
        End If

        PrintDashes()

    End Sub
    Public Sub PrintFooter()
        ' The invoice number comes from the Sales form even though the total came from
        ' Sales_Return.
        Print(eDblStrk & eSmlText & eCentre & Sales.txtNoFak.Text & "," & Format(Date.Today.Date, "dd-MM-yy") & " " & Format(Now, "HH:mmtt") & "," & GlobalVariable.User_Name)
        PrintDashes()
        Print(eDblStrk & eSmlText & eLeft & GlobalVariable.Promo)
        ' These feeds push the last text past the tear point; the cut string is sent only when
        ' Autocut is on.
        Print(Chr(10) & Chr(10) & Chr(10) & Chr(10))
        If My.Settings.Autocut Then Print(Chr(10) & Chr(10) & eCut)
    End Sub
    Public Sub Print(ByVal Line As String)
        ' Chr(10) is appended to every call, so each Print ends one line and a call made of line
        ' feeds adds blank lines.
        prn.SendStringToPrinter(My.Settings.Printer_POS, Line & Chr(10))
    End Sub
    Public Sub PrintDashes()
        ' PadRight fills the single dash out to CPL_Small characters, so a value of 32 prints 32
        ' dashes.
        Print(eDblStrk & eLeft & eNmlText & "-".PadRight(My.Settings.CPL_Small, "-"c))
    End Sub
    Public Sub PrintDashesDouble()
        Print(eDblStrk & eLeft & eNmlText & "=".PadRight(My.Settings.CPL_Small, "="c))
    End Sub
    Public Sub EndPrint()
        prn.ClosePrint()
    End Sub
    Public Sub OpenDrawer()
        prn.OpenPrint(My.Settings.Printer_POS)
        ' Nothing is sent if the printer could not be opened.
        If prn.PrinterIsOpen Then
            '' Write the drawer open Char to the device
            Print(eDrawer)
            EndPrint()
        End If
    End Sub
    Private Sub bnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnPrint.Click
        Print_To_Printer()
    End Sub
    Public Sub Print_To_Printer()
        StartPrint()
        If prn.PrinterIsOpen Then
            Try
                '' Print the receipt to the device
                PrintHeader()
                PrintBody()

                PrintFooter()
            Finally
                ' The Finally block closes the printer even when a section throws, so the helper
                ' is not left open.
                EndPrint()
            End Try

        End If
    End Sub

End Class
