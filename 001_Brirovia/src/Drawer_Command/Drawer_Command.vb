' Opens the cash drawer attached to the receipt printer named in My.Settings.Printer_POS, through
' the printer driver's status API. Every call returns 0 on success, and each step runs only after
' the previous one returns 0. Any exception is swallowed, so a missing printer leaves the drawer
' shut without any message.
Imports MessagingToolkit.QRCode.Codec

Namespace Drawer_Command
Public Class Drawer_Command
#Region "Drawer"
    Dim m_objAPI As com.epson.pos.driver.StatusAPI = New com.epson.pos.driver.StatusAPI()
    Private WithEvents pdPrint As System.Drawing.Printing.PrintDocument
    Public Sub CommandDrawer()
        Try
            ' The monitor must be open before the drawer is sent its command, which is why
            ' OpenDrawer runs only inside this branch.
            If m_objAPI.OpenMonPrinter(CType(2, com.epson.pos.driver.OpenType), My.Settings.Printer_POS) = 0 Then
                Dim iRet As Int32 = m_objAPI.SetStatusBack()
                If iRet = 0 Then

                    pdPrint = New System.Drawing.Printing.PrintDocument()
                    pdPrint.PrinterSettings.PrinterName = My.Settings.Printer_POS
                    OpenDrawer()
                Else

                End If
                ' The monitor is closed on every path where it was opened, whether or not the
                ' drawer command was sent.
                Dim iRetTemp As Int32 = m_objAPI.CloseMonPrinter()
                If iRetTemp <> 0 Then

                End If
            Else

            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Sub OpenDrawer()
        Try
            Dim iRet As Int32 = m_objAPI.OpenDrawer(CType(1, com.epson.pos.driver.Drawer), CType(1, com.epson.pos.driver.Pulse))
            If iRet <> 0 Then

            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region
End Class
End Namespace
