Imports System.IO

''' <summary>
''' Sends raw (ESC/POS) text to a printer by name. The printer is a device this build has no spooler
''' for: a print job appends its bytes, one byte per character, to "&lt;printer name&gt;.prn" in the
''' folder My.Settings.Printer_Spool_Folder names. An empty name or "No Printer" cannot be opened.
''' </summary>
Public Class RawPrinterHelper
    Private job As FileStream

    Public ReadOnly Property PrinterIsOpen As Boolean
        Get
            Return job IsNot Nothing
        End Get
    End Property

    Public Sub OpenPrint(ByVal printerName As String)
        ClosePrint()
        If String.IsNullOrEmpty(printerName) OrElse printerName = "No Printer" Then Exit Sub
        Try
            Dim folder As String = Path.Combine(Application.StartupPath, My.Settings.Printer_Spool_Folder)
            Directory.CreateDirectory(folder)
            For Each c As Char In Path.GetInvalidFileNameChars()
                printerName = printerName.Replace(c, "_"c)
            Next
            job = New FileStream(Path.Combine(folder, printerName & ".prn"), FileMode.Append, FileAccess.Write)
        Catch ex As IOException
            job = Nothing
        End Try
    End Sub

    ''' <summary>Writes into the open job; without one, the text goes to the printer as a job of its own.</summary>
    Public Function SendStringToPrinter(ByVal printerName As String, ByVal text As String) As Boolean
        Dim ownJob As Boolean = Not PrinterIsOpen
        If ownJob Then OpenPrint(printerName)
        If Not PrinterIsOpen Then Return False
        Dim bytes As Byte() = System.Text.Encoding.GetEncoding(28591).GetBytes(text)
        job.Write(bytes, 0, bytes.Length)
        If ownJob Then ClosePrint()
        Return True
    End Function

    Public Sub ClosePrint()
        If job IsNot Nothing Then job.Dispose()
        job = Nothing
    End Sub
End Class
