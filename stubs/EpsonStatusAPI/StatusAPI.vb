' Stand-in for the EPSON Advanced Printer Driver Status API (com.epson.pos.driver.StatusAPI), a
' Windows driver for a receipt printer with a cash drawer. There is no device: OpenMonPrinter opens
' monitoring of the named printer (0 = success, an empty name or "No Printer" fails), and OpenDrawer
' counts the drawer kicks sent while a printer is open.
Namespace Global.com.epson.pos.driver

    Public Enum OpenType
        TYPE_PORT = 1
        TYPE_PRINTER = 2
    End Enum

    Public Enum Drawer
        EPS_BI_DRAWER_1 = 1
        EPS_BI_DRAWER_2 = 2
    End Enum

    Public Enum Pulse
        EPS_BI_PULSE_100 = 1
        EPS_BI_PULSE_200 = 2
    End Enum

    Public Class StatusAPI
        Public Const SUCCESS As Integer = 0
        Public Const ERR_OPENED As Integer = -10
        Public Const ERR_NOT_OPEN As Integer = -20

        Public ReadOnly Property PrinterName As String
        Public ReadOnly Property DrawerKicks As Integer

        Public Function OpenMonPrinter(type As OpenType, name As String) As Integer
            If String.IsNullOrEmpty(name) OrElse name = "No Printer" OrElse PrinterName IsNot Nothing Then Return ERR_OPENED
            _PrinterName = name
            Return SUCCESS
        End Function

        Public Function SetStatusBack() As Integer
            Return If(PrinterName Is Nothing, ERR_NOT_OPEN, SUCCESS)
        End Function

        Public Function OpenDrawer(drawer As Drawer, pulse As Pulse) As Integer
            If PrinterName Is Nothing Then Return ERR_NOT_OPEN
            _DrawerKicks += 1
            Return SUCCESS
        End Function

        Public Function CloseMonPrinter() As Integer
            If PrinterName Is Nothing Then Return ERR_NOT_OPEN
            _PrinterName = Nothing
            Return SUCCESS
        End Function
    End Class

End Namespace
