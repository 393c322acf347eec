Imports System.IO.Ports
Imports tik4net

Public Class Payment_CashBack
    Dim uppercase As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
    Dim number As String = "1234567890"
    Dim lowercase As String = "abcdefghijklmnopqrstuvwxyz"
    Public txtUser As String
    Public txtPassword As String
    Public Voucher_Reprint As Boolean = False
    Private CPL As Integer

    ''' <summary>
    ''' Creates a hotspot login for the current sale and prints it as a voucher. The user name is
    ''' the sale's invoice number and the password is random digits. Voucher_Reprint ends False only
    ''' when the router call and printing both return normally; any exception sets it True.
    ''' </summary>
    Sub Proses_Voucher()
        Dim s As String = ""
        Dim r As String = ""
        
        r = number
        s = number

        ' Both guards return before anything is changed, so txtUser, txtPassword and
        ' Voucher_Reprint keep whatever values they had from an earlier call.
        If CStr(My.Settings.Voucher_Lenght) = "" Then
            Return
        End If

        If My.Settings.Hotspot_DefaultProfile = "" Then
            Return
        End If


        Try

            Me.txtUser = ""
            Me.txtPassword = ""
            ' One digit is appended per pass, so the password length equals Voucher_Lenght; for
            ' example, a length of 6 yields a six-digit password such as 402917. The index is
            ' drawn over r's length, which matches s because both hold the same digit string.
            Using rng As New System.Security.Cryptography.RNGCryptoServiceProvider
                For index = 0 To My.Settings.Voucher_Lenght - 1
                    Dim index1 As String = NextRandom(rng, r.Length)
                    Dim index2 As String = NextRandom(rng, s.Length)
                    txtUser = Sales.txtNoFak.Text
                    txtPassword &= s(index1)
                Next
            End Using


            Try
                ' The connection uses the hotspot host and credentials from settings and is
                ' disposed by Using. The four branches differ only in the optional limits:
                ' limit-uptime is sent as one hour when Voucher_Uptime is set, and
                ' limit-bytes-total is sent when Voucher_DataLimited is set. Each user gets the
                ' comment "SNR " plus today's date.
                Using connection = ConnectionFactory.CreateConnection(TikConnectionType.Api)
                    connection.Open(My.Settings.Hotspot_Host, My.Settings.Hotspot_UserName, My.Settings.Hotspot_Password)
                    If My.Settings.Voucher_Uptime = True And My.Settings.Voucher_DataLimited = True Then
                        Console.WriteLine(connection.CreateCommandAndParameters("/ip/hotspot/user/add", _
                                                                           "comment", "SNR " & Date.Today.Date & "", _
                                                                           "name", txtUser, _
                                                                           "password", txtPassword, _
                                                                           "profile", My.Settings.Hotspot_DefaultProfile, _
                                                                           "limit-uptime", "00d01h00m", _
                                                                           "limit-bytes-total", My.Settings.Voucher_Data_Limit).ExecuteScalar)
                    ElseIf My.Settings.Voucher_Uptime = False And My.Settings.Voucher_DataLimited = True Then
                        Console.WriteLine(connection.CreateCommandAndParameters("/ip/hotspot/user/add", _
                                                                           "comment", "SNR " & Date.Today.Date & "", _
                                                                           "name", txtUser, _
                                                                           "password", txtPassword, _
                                                                           "profile", My.Settings.Hotspot_DefaultProfile, _
                                                                           "limit-bytes-total", My.Settings.Voucher_Data_Limit).ExecuteScalar)
                    ElseIf My.Settings.Voucher_Uptime = True And My.Settings.Voucher_DataLimited = False Then
                        Console.WriteLine(connection.CreateCommandAndParameters("/ip/hotspot/user/add", _
                                                                           "comment", "SNR " & Date.Today.Date & "", _
                                                                           "name", txtUser, _
                                                                           "password", txtPassword, _
                                                                           "profile", My.Settings.Hotspot_DefaultProfile, _
                                                                           "limit-uptime", "00d01h00m").ExecuteScalar)
                    Else
                        Console.WriteLine(connection.CreateCommandAndParameters("/ip/hotspot/user/add", _
                                                                           "comment", "SNR " & Date.Today.Date & "", _
                                                                           "name", txtUser, _
                                                                           "password", txtPassword, _
                                                                           "profile", My.Settings.Hotspot_DefaultProfile).ExecuteScalar)
                    End If

                End Using
                ' Printing starts only after the user add has succeeded, so a voucher is never
                ' printed for a login the router refused. If printing throws, the catch below
                ' still marks the voucher for reprint.
                Me.Print_To_Printer()
                Me.Voucher_Reprint = False
            Catch ex As Exception
                Me.Voucher_Reprint = True
            End Try

        Catch ex As Exception
            ' This outer catch covers failures before the router call, such as reading the invoice
            ' number from the Sales form.
            Me.Voucher_Reprint = True
        End Try

    End Sub

    ''' <summary>
    ''' Four random bytes are read as an unsigned 32-bit value and reduced modulo maxValue, which
    ''' gives a result from 0 to maxValue-1; with maxValue 10, a raw value of 4000000007 gives 7. A
    ''' maxValue of zero would throw on the division.
    ''' </summary>
    Private Function NextRandom(ByVal rng As System.Security.Cryptography.RandomNumberGenerator, ByVal maxValue As Integer) As Integer
        Dim bytes(3) As Byte
        rng.GetBytes(bytes)
        Return CInt(BitConverter.ToUInt32(bytes, 0) Mod CUInt(maxValue))
    End Function

    ''' <summary>
    ''' The form is closed before the customer display is updated. The Sales.BARU call at the end
    ''' runs whether or not the display write worked. Display errors are appended to SP_Log.txt in
    ''' the startup folder, and Finally always releases the serial port.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
        If My.Settings.PD = True Then
            Try

                Dim remainder As Integer
                Dim dibagi As Integer

                Dim a As Integer = GlobalVariable.Naper.Length

                'Kodingan Buat Menentukan Spasi di kiri dan kanan,

                If GlobalVariable.Naper.Length < 20 Then
                    ' These values centre the name on a 20-character display line. For a name of 9
                    ' characters, the left pad is (20-9)\2 = 5 and the right pad is 11-5 = 6,
                    ' which makes 20 in total. Names of 20 or more characters are written without
                    ' padding.
                    dibagi = (20 - GlobalVariable.Naper.Length) \ 2
                    remainder = (20 - GlobalVariable.Naper.Length) - dibagi
                Else
                    dibagi = 0
                    remainder = 0
                End If


                With (SP)
                    .PortName = My.Settings.Port_Name
                    If Not .IsOpen Then .Open()
                    .Write(Chr(12)) 'Clear Customer Display
                    .WriteLine(Space(3) & "SELAMAT DATANG" & Space(3) & vbCr)
                    .WriteLine(Space(dibagi) & GlobalVariable.Naper & Space(remainder) & "")
                End With

            Catch ex As Exception
                Dim logFile As String = Application.StartupPath & "\SP_Log.txt"
                System.IO.File.AppendAllText(logFile, Now & " : " & ex.Message.ToString & Environment.NewLine)
                If ex.InnerException IsNot Nothing Then
                    System.IO.File.AppendAllText(logFile, Now & " : " & ex.InnerException.ToString & Environment.NewLine)
                End If
            Finally
                If SP.IsOpen Then SP.Close()
            End Try

        End If
        Sales.BARU()

    End Sub

    Private Sub Payment_CashBack_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Settings.Point_Enabled = False Then
            Me.lblPoint.Visible = False
        End If

        ' The change owed and the point text are shown on the customer display. Any exception
        ' here, including a closed or missing port, is swallowed, and loading continues.
        If My.Settings.PD = True Then
            Try
                With (SP)
                    .PortName = My.Settings.Port_Name
                    If Not .IsOpen Then .Open()
                    .Write(Chr(12)) 'Clear Customer Display

                    ' The change is formatted with thousands separators and no decimals, then
                    ' right-aligned so that "KEMBALI :" (9 characters) plus 11 fills 20. For
                    ' example, "50,000" is 6 characters and gets 5 spaces. A value longer than 11
                    ' characters gives Space a negative count, which throws and is silently
                    ' caught.
                    Dim LineKembali As String = Format(CDec(lblKembali.Text), "###,##0")
                    Dim remainder As Integer
                    Dim hitung_string As Integer
                    hitung_string = LineKembali.Length

                    remainder = 11 - hitung_string
                    .WriteLine("KEMBALI :" & Space(remainder) & LineKembali & vbCr)
                    remainder = 20 - Len(Me.lblPoint.Text)
                    .WriteLine(Me.lblPoint.Text)
                End With

            Catch ex As Exception

            Finally
                If SP.IsOpen Then SP.Close()
            End Try
        End If

        ' The voucher is offered only when the grand total reaches Voucher_MinimumSales and
        ' printing on sales is enabled. With confirmation on, the button waits for the cashier;
        ' otherwise the voucher is created immediately during load. Non-numeric grand total text
        ' makes Convert.ToDecimal throw here.
        If Convert.ToDecimal(Sales.txtGrandTotal.Text) >= My.Settings.Voucher_MinimumSales Then

            If My.Settings.Voucher_PrintOnSales = True Then

                If My.Settings.Voucher_PrintConfirm = True Then

                    Me.lblCetakVoucher.Visible = True
                    Me.btnPrintHotspot.Visible = True
                Else
                    Proses_Voucher()
                End If

            Else
                Me.lblCetakVoucher.Visible = False
                Me.btnPrintHotspot.Visible = False
            End If

        Else
            Me.lblCetakVoucher.Visible = False
            Me.btnPrintHotspot.Visible = False
        End If

    End Sub

    Private Sub OK_Button_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles OK_Button.KeyDown
        ' The Left and Right arrow keys move focus between the OK and voucher buttons.
        If e.KeyCode = Keys.Left Then
           Me.btnPrintHotspot.Focus()
        End If

    End Sub

    Private Sub btnPrintHotspot_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnPrintHotspot.KeyDown
        If e.KeyCode = Keys.Right Then
            Me.OK_Button.Focus()
        End If
    End Sub



#Region "Declare Text Style Thermal"
    ''' <summary>
    ''' These escape-prefixed control sequences are concatenated in front of the text passed to
    ''' Print to switch printer alignment and text style.
    ''' </summary>
    Public Const eClear = ChrW(27) & ChrW(64)
    Public Const eCentre = ChrW(27) & ChrW(97) & "1"
    Public Const eLeft = ChrW(27) & ChrW(97) & "0"
    Public Const eRight = ChrW(27) & ChrW(97) & "2"
    Public Const eDrawer2 = ChrW(27) & ChrW(64) & ChrW(27) & ChrW(112) & Chr(0) & Chr(46) & Chr(125)
    Public Const eDrawer = ChrW(27) & ChrW(112) & Chr(0) & ChrW(64)
    Public Const eCut = Chr(27) & "i" & Chr(13) & Chr(10)

    Public Const eSmlText = ChrW(27) & ChrW(33) & "" & Chr(1)
    Public Const eNmlText = ChrW(27) & ChrW(33) & "" & Chr(0)
    Public Const eBigText = ChrW(27) & ChrW(80)

    Public Const eInit = Chr(27) & "!" & Chr(0) & Chr(13) & Chr(27) & "c6" & Chr(1) & Chr(27) & "R3" & Chr(13) & Chr(10)
    Public Const eBigCharOn = Chr(27) & "!" & Chr(56)
    Public Const eBigCharOff = Chr(27) & "!" & Chr(0)

    Public Const eNormal = Chr(27) & "!" & Chr(0)
    Public Const e12cpi = Chr(27) & "!" & Chr(0)
    Public Const eBold = Chr(27) & "!" & Chr(8)
    Public Const eDblStrk = Chr(27) & "!" & Chr(16)
    Public Const eDblWdth = Chr(27) & "!" & Chr(32)
    Public Const eItalic = Chr(27) & "!" & Chr(64)
    Public Const eUnderline = Chr(27) & "!" & Chr(28)
    Public Const eDraft = Chr(27) & "!" & Chr(4)
#End Region

    ''' <summary>
    ''' This single helper instance is shared by StartPrint, Print and EndPrint. OpenPrint must run
    ''' before any SendStringToPrinter call, and ClosePrint must run after the last one.
    ''' </summary>
    Dim prn As New RawPrinterHelper

    ''' <summary>
    ''' If the printer cannot be opened, only a message box appears and the method returns normally,
    ''' so Proses_Voucher still sets Voucher_Reprint to False. An exception while printing closes
    ''' the printer and is rethrown to the caller's catch.
    ''' </summary>
    Sub Print_To_Printer()

        StartPrint()

        If prn.PrinterIsOpen = True Then
            Try
                Me.PrintHeader()
                Me.Print_Body()
                Me.Print_Footer()
            Catch
                prn.ClosePrint()
                Throw
            End Try
            Me.EndPrint()
        Else
            MsgBox("Printer " & My.Settings.Printer_POS & " Tidak dapat diakses", MsgBoxStyle.Critical)
        End If

    End Sub

    ''' <summary>
    ''' CPL comes from a setting for "Small" and from text files under "Printer Setting" for the two
    ''' Medium sizes. File text is converted implicitly to Integer, so non-numeric content throws.
    ''' Any other size leaves CPL at its previous value. In every handled case 9 is subtracted; for
    ''' example, 42 becomes 33.
    ''' </summary>
    Sub StartPrint()
        If My.Settings.Ukuran_Nota = "Small" Then
            CPL = My.Settings.CPL_M_Small
            CPL = CPL - 9
        ElseIf My.Settings.Ukuran_Nota = "Medium" Then
            CPL = System.IO.File.ReadAllText(Application.StartupPath & "\Printer Setting\CPL Medium.txt")
            CPL = CPL - 9
        ElseIf My.Settings.Ukuran_Nota = "Medium Small" Then
            CPL = System.IO.File.ReadAllText(Application.StartupPath & "\Printer Setting\CPL Medium Small.txt")
            CPL = CPL - 9
        End If
        prn.OpenPrint(My.Settings.Printer_POS)

    End Sub

    Sub PrintHeader()
        Print(eDblStrk & eCentre & eBold & "VOUCHER HOTSPOT")
    End Sub
    Sub Print_Body()
        Print(eNmlText & "SSID : Toko Sentosa")
        Print(eNmlText & "UserName : " & Me.txtUser & "")
        Print(eNmlText & "Password : " & Me.txtPassword & "")
        Dim info As String = ""
        If My.Settings.Voucher_Uptime = True Then info = "Waktu: 1 Jam"
        ' The byte limit is shown in megabytes of 1,000,000 bytes. With uptime on and a limit of
        ' 500000000, info becomes "Waktu: 1 Jam, Kuota: 500 Mb". The line is printed only when at
        ' least one limit is set.
        If My.Settings.Voucher_DataLimited = True Then info &= If(info = "", "", ", ") & "Kuota: " & CDec(My.Settings.Voucher_Data_Limit) / 1000000 & " Mb"
        If info <> "" Then Print(eSmlText & info)
    End Sub
    Sub Print_Footer()

        ' Five blank lines advance the paper past the tear bar. With Autocut enabled, two more
        ' line feeds and the same sequence as eCut follow.
        Print(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf)
        If My.Settings.Autocut = True Then
            Print(vbLf & vbLf & Chr(27) & "i" & Chr(13) & Chr(10))

        End If

    End Sub

    Sub Print(ByVal Line As String)
        ' Every call sends exactly one line, addressed to the configured POS printer by name, with
        ' a line feed appended.
        prn.SendStringToPrinter(My.Settings.Printer_POS, Line & vbLf)

    End Sub
    Sub EndPrint()
        prn.ClosePrint()
        ' Clicking OK programmatically runs OK_Button_Click, so a printed voucher also closes this
        ' form, updates the customer display and starts a new sale.
        Me.OK_Button.PerformClick()
    End Sub

    Private Sub btnPrintHotspot_Click(sender As Object, e As System.EventArgs) Handles btnPrintHotspot.Click
        ' This is the manual path used when Voucher_PrintConfirm is on, and it is also how a
        ' failed voucher can be tried again.
        Proses_Voucher()
    End Sub
   
End Class
