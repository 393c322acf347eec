''' <summary>
''' Prints the PLN prepaid token slip (meter number, name, tariff, kWh and token) on the POS printer,
''' like the other DP_* print forms. The POS forms fill IDPEL, NAMA, TARIF, KWH and TOKEN first.
''' </summary>
Public Class DP_Listrik
    Inherits System.Windows.Forms.Form

    Public IDPEL, NAMA, TARIF, KWH, TOKEN As String
    Dim prn As New RawPrinterHelper

    Public Sub Print(ByVal Line As String)
        prn.SendStringToPrinter(My.Settings.Printer_POS, Line + Chr(10))
    End Sub

    Public Sub Print_To_Printer()
        prn.OpenPrint(My.Settings.Printer_POS)
        If Not prn.PrinterIsOpen Then Exit Sub
        Dim dashes As String = Chr(27) & "a0" & "-".PadRight(My.Settings.CPL_Small, "-")
        Print(Chr(27) & "@" & Chr(27) & "a1" & Chr(27) & "E" & Chr(1) & GlobalVariable.Naper)
        Print("STRUK PEMBELIAN LISTRIK PRABAYAR")
        Print(dashes)
        For Each f In {"IDPEL : " & IDPEL, "NAMA  : " & NAMA, "TARIF : " & TARIF, "KWH   : " & KWH}
            Print(Chr(27) & "a0" & f.Trim())
        Next
        Print(dashes)
        Print(Chr(27) & "a1" & "TOKEN")
        Print(Chr(27) & "!" & Chr(56) & Trim(TOKEN) & Chr(27) & "!" & Chr(0))
        Print(dashes)
        Print(Format(Now, "dd/MM/yyyy HH:mm:ss") & Chr(10) & Chr(10) & Chr(10))
        If My.Settings.Autocut Then Print(Chr(10) & Chr(10) & Chr(27) & "i" & Chr(13) & Chr(10))
        prn.ClosePrint()
    End Sub
End Class
