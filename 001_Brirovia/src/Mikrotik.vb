' Windows form that creates MikroTik hotspot users as vouchers over the RouterOS API through
' tik4net, and can print each voucher as raw control-code text on a receipt printer. Load copies
' router, voucher and printing settings from My.Settings into the controls and fills the day, hour
' and minute lists; Save writes the controls back. Connect opens an API session with the saved
' settings, puts the router identity into lblStatus and fills the profile list. Generate needs
' that status, then builds a numeric code per voucher and adds one hotspot user for it on a fresh
' connection. In print mode each added voucher is printed through StartPrint, PrintHeader,
' Print_Body and EndPrint, which share prn and txtUser.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Data.OleDb
Imports Excel = ExcelLibrary.SpreadSheet
Imports DevComponents.DotNetBar
Imports System.Text
Imports System.Convert
Imports tik4net
Imports System.Windows.Forms
Public Class Mikrotik
    ''' <summary>
    ''' Raw printer handle that StartPrint opens and EndPrint closes; PrintHeader, Print_Body and
    ''' PrintDashes write through it between those two calls.
    ''' </summary>
    Private prn As New RawPrinterHelper
    ''' <summary>
    ''' Characters-per-line value that StartPrint sets from the selected receipt size, minus 9.
    ''' </summary>
    Private CPL As Integer

    ' Printer control codes
    Public Const eClear = ChrW(27) & "" & ChrW(64)
    ''' <summary>
    ''' ESC a n sets line alignment; the final character '0', '1' or '2' selects left, centre or
    ''' right, as eLeft, eCentre and eRight use it.
    ''' </summary>
    Public Const eCentre = ChrW(27) & "a" & ChrW(49)
    Public Const eLeft = ChrW(27) & "a" & ChrW(48)
    Public Const eRight = ChrW(27) & "a" & ChrW(50)
    Public Const eDrawer2 = ChrW(27) & "" & ChrW(64) & ChrW(27) & ChrW(112) & ChrW(0) & ".}"
    Public Const eDrawer = ChrW(27) & "" & ChrW(112) & ChrW(0) & "" & ChrW(64)
    Public Const eCut = ChrW(27) & "i" & vbCr & vbLf
    'Font Types
    Public Const eSmlText = ChrW(27) + "!" + ChrW(1) ' small text
    Public Const eNmlText = ChrW(27) + "!" + ChrW(0) ' normal text
    Public Const eBigText = ChrW(27) + "P" ' large text
    Public Const eInit = ChrW(27) + "!" + ChrW(0) + ChrW(13) + ChrW(27) + "c6" + ChrW(1) + ChrW(27) + "R3" + ChrW(13) + ChrW(10)
    'Font Sizes
    Public Const eBigCharOn = ChrW(27) & "!" & ChrW(56)
    Public Const eBigCharOff = ChrW(27) & "!" & ChrW(0)
    'Font Styles
    Public Const eNormal = ChrW(27) & "!" & ChrW(0)
    ''' <summary>
    ''' Each of these sends ESC ! with a single mode byte, and the printer takes that byte as the
    ''' whole print mode, so sending two in a row keeps just the later one.
    ''' </summary>
    Public Const e12cpi = ChrW(27) & "!" & ChrW(0)
    Public Const eBold = ChrW(27) & "!" & ChrW(8)
    Public Const eDblStrk = ChrW(27) & "!" & ChrW(16)
    Public Const eDblWdth = ChrW(27) & "! "
    Public Const eItalic = ChrW(27) & "!" & ChrW(64)
    Public Const eUnderline = ChrW(27) & "!" & ChrW(28)
    Public Const eDraft = ChrW(27) & "!" & ChrW(4)

    Private uppercase As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
    ''' <summary>
    ''' Proses and Proses_Print draw every voucher character from this string, so codes are digits
    ''' only, with ten choices per position.
    ''' </summary>
    Private number As String = "1234567890"
    Private lowercase As String = "abcdefghijklmnopqrstuvwxyz"
    ''' <summary>
    ''' Code of the voucher being generated; the generation loop fills it and Print_Body reads it,
    ''' so printing must follow generation within the same iteration.
    ''' </summary>
    Private txtUser As String
    Private txtPassword As String

    Private Sub Main_Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Caps the form height at the MDI parent's height minus ribbon, status strip and a 30 px
        ' margin; for example 800 - 150 - 22 - 30 gives at most 598.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        StyleManager.ManagerStyle = My.Settings.Style

        ' Style indexes 0 to 9 each pick a background colour; any other value leaves the designer
        ' colour.
        If My.Settings.Style = 0 Then Me.BackColor = Color.FromArgb(194, 217, 247)
        If My.Settings.Style = 1 Then Me.BackColor = Color.FromArgb(202, 205, 214)
        If My.Settings.Style = 2 Then Me.BackColor = Color.FromArgb(125, 125, 125)
        If My.Settings.Style = 3 Then Me.BackColor = Color.FromArgb(238, 243, 250)
        If My.Settings.Style = 4 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 5 Then Me.BackColor = Color.FromArgb(207, 221, 238)
        If My.Settings.Style = 6 Then Me.BackColor = Color.FromArgb(211, 211, 211)
        If My.Settings.Style = 7 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 8 Then Me.BackColor = Color.FromArgb(208, 215, 226)
        If My.Settings.Style = 9 Then Me.BackColor = Color.White

        ' Connect and the generation loops read host, user and password from My.Settings, not from
        ' these boxes, so edits take effect after Save.
        txtHostIP.Text = My.Settings.Hotspot_Host
        txtHostUser.Text = My.Settings.Hotspot_UserName
        txtHostPassword.Text = My.Settings.Hotspot_Password
        txtPanjangVoucher.Text = My.Settings.Voucher_Lenght

        txtDataLimit.Text = My.Settings.Voucher_Data_Limit

        uptimeCB.Checked = My.Settings.Voucher_Uptime

        chkPrintOnSales.Checked = My.Settings.Voucher_PrintOnSales
        chkPrintConfirm.Checked = My.Settings.Voucher_PrintConfirm
        txtVoucherMinimumSales.Text = My.Settings.Voucher_MinimumSales

        chkDataLimit.Checked = My.Settings.Voucher_DataLimited
        MenitCOmboBox()
        jamComboBox()

        HariComboBox()
    End Sub

    Private Sub HariComboBox()
        ' The initial text "00" is not one of the 01 to 31 items; together with the hour and
        ' minute lists it builds limit-uptime such as "00d01h00m".
        cboHari.Text = "00"
        cboHari.Items.Add("01")
        cboHari.Items.Add("02")
        cboHari.Items.Add("03")
        cboHari.Items.Add("04")
        cboHari.Items.Add("05")
        cboHari.Items.Add("06")
        cboHari.Items.Add("07")
        cboHari.Items.Add("08")
        cboHari.Items.Add("09")
        cboHari.Items.Add("10")
        cboHari.Items.Add("11")
        cboHari.Items.Add("12")
        cboHari.Items.Add("13")
        cboHari.Items.Add("14")
        cboHari.Items.Add("15")
        cboHari.Items.Add("16")
        cboHari.Items.Add("17")
        cboHari.Items.Add("18")
        cboHari.Items.Add("19")
        cboHari.Items.Add("20")
        cboHari.Items.Add("21")
        cboHari.Items.Add("22")
        cboHari.Items.Add("23")
        cboHari.Items.Add("24")
        cboHari.Items.Add("25")
        cboHari.Items.Add("26")
        cboHari.Items.Add("27")
        cboHari.Items.Add("28")
        cboHari.Items.Add("29")
        cboHari.Items.Add("30")
        cboHari.Items.Add("31")
    End Sub
    Private Sub jamComboBox()
        ' The text is set to "00" and then to "01" at the end, so the default uptime is one hour.
        cboJam.Text = "00"
        cboJam.Items.Add("01")
        cboJam.Items.Add("02")
        cboJam.Items.Add("03")
        cboJam.Items.Add("04")
        cboJam.Items.Add("05")
        cboJam.Items.Add("06")
        cboJam.Items.Add("07")
        cboJam.Items.Add("08")
        cboJam.Items.Add("09")
        cboJam.Items.Add("10")
        cboJam.Items.Add("11")
        cboJam.Items.Add("12")
        cboJam.Items.Add("13")
        cboJam.Items.Add("14")
        cboJam.Items.Add("15")
        cboJam.Items.Add("16")
        cboJam.Items.Add("17")
        cboJam.Items.Add("18")
        cboJam.Items.Add("19")
        cboJam.Items.Add("20")
        cboJam.Items.Add("21")
        cboJam.Items.Add("22")
        cboJam.Items.Add("23")
        cboJam.Items.Add("24")
        cboJam.Text = "01"
    End Sub
    Private Sub MenitCOmboBox()
        ' Minutes run 01 to 60 after the initial "00"; the chosen text goes unchanged into the "m"
        ' part of limit-uptime.
        cboMenit.Text = "00"
        cboMenit.Items.Add("01")
        cboMenit.Items.Add("02")
        cboMenit.Items.Add("03")
        cboMenit.Items.Add("04")
        cboMenit.Items.Add("05")
        cboMenit.Items.Add("06")
        cboMenit.Items.Add("07")
        cboMenit.Items.Add("08")
        cboMenit.Items.Add("09")
        cboMenit.Items.Add("10")
        cboMenit.Items.Add("11")
        cboMenit.Items.Add("12")
        cboMenit.Items.Add("13")
        cboMenit.Items.Add("14")
        cboMenit.Items.Add("15")
        cboMenit.Items.Add("16")
        cboMenit.Items.Add("17")
        cboMenit.Items.Add("18")
        cboMenit.Items.Add("19")
        cboMenit.Items.Add("20")
        cboMenit.Items.Add("21")
        cboMenit.Items.Add("22")
        cboMenit.Items.Add("23")
        cboMenit.Items.Add("24")
        cboMenit.Items.Add("25")
        cboMenit.Items.Add("26")
        cboMenit.Items.Add("27")
        cboMenit.Items.Add("28")
        cboMenit.Items.Add("29")
        cboMenit.Items.Add("30")
        cboMenit.Items.Add("31")
        cboMenit.Items.Add("32")
        cboMenit.Items.Add("33")
        cboMenit.Items.Add("34")
        cboMenit.Items.Add("35")
        cboMenit.Items.Add("36")
        cboMenit.Items.Add("37")
        cboMenit.Items.Add("38")
        cboMenit.Items.Add("39")
        cboMenit.Items.Add("40")
        cboMenit.Items.Add("41")
        cboMenit.Items.Add("42")
        cboMenit.Items.Add("43")
        cboMenit.Items.Add("44")
        cboMenit.Items.Add("45")
        cboMenit.Items.Add("46")
        cboMenit.Items.Add("47")
        cboMenit.Items.Add("48")
        cboMenit.Items.Add("49")
        cboMenit.Items.Add("50")
        cboMenit.Items.Add("51")
        cboMenit.Items.Add("52")
        cboMenit.Items.Add("53")
        cboMenit.Items.Add("54")
        cboMenit.Items.Add("55")
        cboMenit.Items.Add("56")
        cboMenit.Items.Add("57")
        cboMenit.Items.Add("58")
        cboMenit.Items.Add("59")
        cboMenit.Items.Add("60")

    End Sub

    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerate.Click
        ' Generation is refused while the label holds the OFF text; btnConnect_Click replaces it
        ' after a successful identity query, which is where this class changes it.
        If lblStatus.Text = "Status Koneksi : OFF" Then
            MsgBox("Please Connect First", MsgBoxStyle.Critical)
        Else
            GlobalVariable.Msg = MsgBox("Print Voucher?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            ' 6 is MsgBoxResult.Yes; any other answer generates vouchers without printing.
            If GlobalVariable.Msg = 6 Then
                Proses_Print()
            Else
                Proses()
            End If
        End If
    End Sub

    Private Sub uptimeCB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uptimeCB.CheckedChanged
        If uptimeCB.Checked = True Then
            cboHari.Enabled = True
            cboJam.Enabled = True
            cboMenit.Enabled = True
        Else
            cboHari.Enabled = False
            cboJam.Enabled = False
            cboMenit.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Reads four random bytes as an unsigned 32-bit value and reduces it modulo maxValue, giving 0
    ''' to maxValue - 1; with maxValue 10 a value of 1234567 gives 7. maxValue must be positive:
    ''' zero makes Mod divide by zero and a negative one fails in CUInt.
    ''' </summary>
    Private Shared Function SecureNext(ByVal rng As System.Security.Cryptography.RandomNumberGenerator, ByVal maxValue As Integer) As Integer
        Dim bytes(3) As Byte
        rng.GetBytes(bytes)
        Return CInt(BitConverter.ToUInt32(bytes, 0) Mod CUInt(maxValue))
    End Function

    Private Sub Proses()
        If txtJumlahVoucher.Text = "" Then
            MsgBox("number of voucher empty")
            Exit Sub
        End If
        ' The count is fixed here, so the decrement at the end of each pass changes only the
        ' displayed number, not how many passes run.
        Dim LColumn As Integer = CInt(txtJumlahVoucher.Text)
        Dim ChrLetter As Char
        Dim ChrNumber As Char
        For i As Integer = 1 To LColumn
            Dim chUpperCase As String = ""
            Dim chrLowerCase As String = ""
            chrLowerCase = number
            chUpperCase = number
            ' These checks repeat on every pass; Exit For abandons all remaining vouchers, not
            ' just the current one.
            If txtPanjangVoucher.Text = "" Then
                MsgBox("user and Password lenght empty")
                Exit For
            End If
            If txtJumlahVoucher.Text = "" Then
                MsgBox("number of voucher empty")
                Exit For
            End If
            If txtJumlahVoucher.Text = "0" Then
                Exit Sub
            End If
            If cboProfileHotspot.Text = "" Then
                MsgBox("Choose Hotspot Profile")
                Exit For
            End If
            ChrLetter = ""
            ChrNumber = ""
            Try
                txtUser = ""
                txtPassword = ""
                Dim cl As Integer = 0
                Dim RandomClass As New System.Security.Cryptography.RNGCryptoServiceProvider()
                ' The length text is converted to a number on each test; a length of 6 runs cl
                ' from 0 to 5 and appends six characters.
                While cl <= txtPanjangVoucher.Text - 1
                    Dim p As String = CStr(SecureNext(RandomClass, chrLowerCase.Length))
                    Dim joincode As String = CStr(SecureNext(RandomClass, chUpperCase.Length))
                    ' Username and password take the character at the same index p, so the
                    ' password always equals the username; this is why the printout shows a single
                    ' value for both.
                    txtUser += chrLowerCase.Chars(CInt(p))
                    txtPassword += chUpperCase.Chars(CInt(p))
                    cl = cl + 1
                End While
                Try
                    ' Each voucher opens and disposes its own API connection.
                    Using connection As ITikConnection = tik4net.ConnectionFactory.CreateConnection(TikConnectionType.Api)
                        connection.Open(My.Settings.Hotspot_Host, My.Settings.Hotspot_UserName, My.Settings.Hotspot_Password)
                        If uptimeCB.Checked = True And chkDataLimit.Checked = True Then
                            ' The four branches cover the two checkboxes' combinations.
                            ' limit-uptime joins the lists as days, hours and minutes, e.g.
                            ' "02d05h30m", and limit-bytes-total passes the data-limit text
                            ' unchanged. The comment carries "SNR " plus today's date in the
                            ' current culture's format.
                            connection.CreateCommandAndParameters("/ip/hotspot/user/add", "comment", "SNR " & Date.Today.Date & "", "name", txtUser, "password", txtPassword, "profile", cboProfileHotspot.Text, "limit-uptime", "" & cboHari.Text & "d" & cboJam.Text & "h" & cboMenit.Text & "m", "limit-bytes-total", txtDataLimit.Text).ExecuteScalar()
                        ElseIf uptimeCB.Checked = False And chkDataLimit.Checked = True Then
                            connection.CreateCommandAndParameters("/ip/hotspot/user/add", "comment", "SNR " & Date.Today.Date & "", "name", txtUser, "password", txtPassword, "profile", cboProfileHotspot.Text, "limit-bytes-total", txtDataLimit.Text).ExecuteScalar()
                        ElseIf uptimeCB.Checked = True And chkDataLimit.Checked = False Then
                            connection.CreateCommandAndParameters("/ip/hotspot/user/add", "comment", "SNR " & Date.Today.Date & "", "name", txtUser, "password", txtPassword, "profile", cboProfileHotspot.Text, "limit-uptime", "" & cboHari.Text & "d" & cboJam.Text & "h" & cboMenit.Text & "m").ExecuteScalar()
                        Else
                            connection.CreateCommandAndParameters("/ip/hotspot/user/add", "comment", "SNR " & Date.Today.Date & "", "name", txtUser, "password", txtPassword, "profile", cboProfileHotspot.Text).ExecuteScalar()
                        End If
                    End Using
                Catch ex As Exception
                    ' Router failures are reported here and the loop moves on to the next voucher,
                    ' so one rejected user does not stop the batch.
                    Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            ' The count decreases even when adding the user failed, so starting from 5 the box
            ' reads 0 after five passes whatever their outcome.
            txtJumlahVoucher.Text = txtJumlahVoucher.Text - 1
        Next
    End Sub

    ''' <summary>
    ''' Same steps as Proses, except the comment uses Now(), which includes the time, the router's
    ''' reply is written to the console, and each added voucher is printed.
    ''' </summary>
    Private Sub Proses_Print()
        If txtJumlahVoucher.Text = "" Then
            MsgBox("number of voucher empty")
            Exit Sub
        End If
        Dim LColumn As Integer = CInt(txtJumlahVoucher.Text)
        Dim ChrLetter As Char
        Dim ChrNumber As Char
        For i As Integer = 1 To LColumn
            Dim chUpperCase As String = ""
            Dim chrLowerCase As String = ""
            chrLowerCase = number
            chUpperCase = number
            If txtPanjangVoucher.Text = "" Then
                MsgBox("user and Password lenght empty")
                Exit For
            End If
            If txtJumlahVoucher.Text = "" Then
                MsgBox("number of voucher empty")
                Exit For
            End If
            If txtJumlahVoucher.Text = "0" Then
                Exit Sub
            End If
            If cboProfileHotspot.Text = "" Then
                MsgBox("Choose Hotspot Profile")
                Exit For
            End If
            ChrLetter = ""
            ChrNumber = ""
            Try
                txtUser = ""
                txtPassword = ""
                Dim cl As Integer = 0
                Dim RandomClass As New System.Security.Cryptography.RNGCryptoServiceProvider()
                While cl <= txtPanjangVoucher.Text - 1
                    Dim p As String = CStr(SecureNext(RandomClass, chrLowerCase.Length))
                    Dim joincode As String = CStr(SecureNext(RandomClass, chUpperCase.Length))
                    txtUser += chrLowerCase.Chars(CInt(p))
                    txtPassword += chUpperCase.Chars(CInt(p))
                    cl = cl + 1
                End While
                Try
                    Using connection As ITikConnection = tik4net.ConnectionFactory.CreateConnection(TikConnectionType.Api)
                        connection.Open(My.Settings.Hotspot_Host, My.Settings.Hotspot_UserName, My.Settings.Hotspot_Password)
                        If uptimeCB.Checked = True And chkDataLimit.Checked = True Then
                            Console.WriteLine(connection.CreateCommandAndParameters("/ip/hotspot/user/add", "comment", "SNR " & Now() & "", "name", txtUser, "password", txtPassword, "profile", cboProfileHotspot.Text, "limit-uptime", "" & cboHari.Text & "d" & cboJam.Text & "h" & cboMenit.Text & "m", "limit-bytes-total", txtDataLimit.Text).ExecuteScalar())
                        ElseIf uptimeCB.Checked = False And chkDataLimit.Checked = True Then
                            Console.WriteLine(connection.CreateCommandAndParameters("/ip/hotspot/user/add", "comment", "SNR " & Now() & "", "name", txtUser, "password", txtPassword, "profile", cboProfileHotspot.Text, "limit-bytes-total", txtDataLimit.Text).ExecuteScalar())
                        ElseIf uptimeCB.Checked = True And chkDataLimit.Checked = False Then
                            Console.WriteLine(connection.CreateCommandAndParameters("/ip/hotspot/user/add", "comment", "SNR " & Now() & "", "name", txtUser, "password", txtPassword, "profile", cboProfileHotspot.Text, "limit-uptime", "" & cboHari.Text & "d" & cboJam.Text & "h" & cboMenit.Text & "m").ExecuteScalar())
                        Else
                            Console.WriteLine(connection.CreateCommandAndParameters("/ip/hotspot/user/add", "comment", "SNR " & Now() & "", "name", txtUser, "password", txtPassword, "profile", cboProfileHotspot.Text).ExecuteScalar())
                        End If
                    End Using
                    ' Printing runs only after the router call above succeeded. It prints this
                    ' iteration's txtUser.
                    Print_To_Printer()
                Catch ex As Exception
                    Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            ' Decremented whether the add and the print succeeded or not.
            txtJumlahVoucher.Text = txtJumlahVoucher.Text - 1
        Next
    End Sub

    ''' <summary>
    ''' Opening the connection is the step covered by the outer Catch; failures in the identity or
    ''' profile queries go to HandleError instead of this message.
    ''' </summary>
    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        Using connection As ITikConnection = tik4net.ConnectionFactory.CreateConnection(TikConnectionType.Api)
            Try
                connection.Open(My.Settings.Hotspot_Host, My.Settings.Hotspot_UserName, My.Settings.Hotspot_Password)
                Try
                    Dim hostCommand As ITikCommand = connection.CreateCommand("/system/identity/print")
                    Console.WriteLine(hostCommand.ExecuteScalar())
                    ' ExecuteScalar runs again here, so the identity is queried twice; on success
                    ' lblStatus becomes user@host(identity), which unlocks Generate.
                    lblStatus.Text = My.Settings.Hotspot_UserName & "@" & My.Settings.Hotspot_Host & "(" & hostCommand.ExecuteScalar().ToString & ")"
                Catch ex As Exception
                    Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                Try
                    Dim result = connection.CreateCommandAndParameters("/ip/hotspot/user/profile/print").ExecuteList()

                    cboProfileHotspot.Items.Clear()
                    For Each sentence In result
                        ' The list is cleared first, so each successful Connect replaces the
                        ' whole list.
                        cboProfileHotspot.Items.Add(sentence.GetResponseField("name"))
                    Next
                    ' The saved default profile is set as text even if the router returned no
                    ' profile with that name.
                    cboProfileHotspot.Text = My.Settings.Hotspot_DefaultProfile
                Catch ex As Exception
                    Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
            Catch ex As Exception
                MsgBox("Wrong IP/API Service not active/Wrong User or Password", MsgBoxStyle.Critical)
            End Try
        End Using
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        My.Settings.Hotspot_Host = txtHostIP.Text
        My.Settings.Hotspot_UserName = txtHostUser.Text
        My.Settings.Hotspot_Password = txtHostPassword.Text
        ' CInt and CDbl below throw on empty or non-numeric text, and in that case Save is not
        ' reached, so nothing is persisted.
        My.Settings.Voucher_Lenght = CInt(txtPanjangVoucher.Text)
        My.Settings.Voucher_Data_Limit = txtDataLimit.Text

        My.Settings.Voucher_PrintOnSales = chkPrintOnSales.CheckState
        My.Settings.Voucher_PrintConfirm = chkPrintConfirm.CheckState
        My.Settings.Voucher_MinimumSales = CDbl(txtVoucherMinimumSales.Text)

        My.Settings.Hotspot_DefaultProfile = cboProfileHotspot.Text
        My.Settings.Voucher_DataLimited = chkDataLimit.CheckState


        ' Until Save runs the new values live only in memory, so Connect and generation already
        ' see them, but they are lost when the application exits.
        My.Settings.Save()
    End Sub

    Private Sub txtJumlahVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJumlahVoucher.KeyPress
        ' InStr returns 0 for a key outside the digit string; unless it is backspace (code 8) the
        ' key is replaced with Chr(0), so the box ignores it.
        If InStr("0123456789", e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then e.KeyChar = Chr(0)
    End Sub

    Private Sub txtPanjangVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPanjangVoucher.KeyPress
        If InStr("0123456789", e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then e.KeyChar = Chr(0)
    End Sub

    Private Sub cboDataLimit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If InStr("0123456789", e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then e.KeyChar = Chr(0)
    End Sub

    Private Sub txtVoucherMinimumSales_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVoucherMinimumSales.KeyPress
        If InStr("0123456789", e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' The Finally block closes the printer even if the header or body throws, for example when
    ''' Print_Body converts an empty data limit.
    ''' </summary>
    Public Sub Print_To_Printer()
        StartPrint()
        If prn.PrinterIsOpen Then
            Try
                PrintHeader()
                Print_Body()
            Finally
                EndPrint()
            End Try
        Else
            MsgBox("Printer " & My.Settings.Printer_POS & " Tidak dapat diakses", MsgBoxStyle.Critical)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Small takes its width from My.Settings, while Medium and Medium Small read a number from a
    ''' text file under the startup folder; a file holding 48 gives CPL 39. Any other size leaves
    ''' CPL as it was.
    ''' </summary>
    Public Sub StartPrint()
        If My.Settings.Ukuran_Nota = "Small" Then
            CPL = My.Settings.CPL_M_Small
            CPL = CPL - 9
        ElseIf My.Settings.Ukuran_Nota = "Medium" Then
            Dim Str As String
            Str = System.IO.File.ReadAllText((Application.StartupPath) & "\Printer Setting\CPL Medium.txt")
            CPL = CInt(Str)
            CPL = CPL - 9
        ElseIf My.Settings.Ukuran_Nota = "Medium Small" Then
            Dim Str As String
            Str = System.IO.File.ReadAllText((Application.StartupPath) & "\Printer Setting\CPL Medium Small.txt")
            CPL = CInt(Str)
            CPL = CPL - 9
        End If
        ' The printer is opened by the name in My.Settings, and Print_To_Printer checks
        ' PrinterIsOpen after this call.
        prn.OpenPrint(My.Settings.Printer_POS)
    End Sub
    Public Sub PrintHeader()
        ' The leading ESC ! 16 is replaced by the later eNmlText and then eBold, so the title
        ' prints centred and bold, followed by Naper.
        Print(ChrW(27) + "!" + ChrW(16) + eCentre + eNmlText + eBold + "VOUCHER HOTSPOT " & Naper & "")
    End Sub
    Public Sub Print_Body()
        ' The SSID line is fixed text and does not come from the router.
        Print(eNmlText + "SSID : " + "Toko Contoh")
        Print(eNmlText + "UserName & Password : " & txtUser & "")
        ' The quota is txtDataLimit divided by 1,000,000, so 500000000 prints 500 Mb. Each value
        ' is printed only when its checkbox is checked, otherwise "-". An empty field makes
        ' ToDecimal throw.
        Print(eSmlText + "Waktu: " & If(uptimeCB.Checked, cboHari.Text & " Hari " & cboJam.Text & " Jam " & cboMenit.Text & " Menit", "-") & ", Kuota: " & If(chkDataLimit.Checked, (Convert.ToDecimal(txtDataLimit.Text) / 1000000D) & " Mb", "-"))
        PrintDashes()
        Print(vbCrLf)
    End Sub
    ''' <summary>
    ''' Appends a line feed, so each call prints one line; every call names the printer from
    ''' My.Settings.
    ''' </summary>
    Sub Print(ByVal Line As String)
        prn.SendStringToPrinter(My.Settings.Printer_POS, Line + ChrW(10))
    End Sub
    Public Sub PrintDashes()
        ' Padding "-" to CPL_Small gives exactly CPL_Small dashes (32 gives 32); the width comes
        ' from My.Settings, not from the CPL field.
        Print(ChrW(27) + "!" + ChrW(16) + eLeft + eNmlText + "-".PadRight(My.Settings.CPL_Small, "-"c))
    End Sub
    Public Sub PrintDashesDouble()
        Print(ChrW(27) + "!" + ChrW(16) + eLeft + eNmlText + "=".PadRight(My.Settings.CPL_Small, "="c))
    End Sub
    ''' <summary>
    ''' Closes the handle opened by StartPrint; Print_To_Printer always calls it once the printer
    ''' has opened.
    ''' </summary>
    Public Sub EndPrint()
        prn.ClosePrint()
    End Sub

End Class
