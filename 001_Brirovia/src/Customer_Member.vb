' Member lookup and registration window used from the sales screen. Entering or searching a code
' loads the customer from Customer_Detail and then its loyalty row from Point, offering a renewal
' when the membership has lapsed; an unknown code can be registered through an Enter-key chain
' that ends at Save. OK copies the member into the Sales form and closes this one. Tukar checks
' debt and points, then either opens Point_Use directly or waits for a Telegram reply that
' TimerBlink polls. State is shared with Sales and GlobalVariable: Saldo_Piutang and
' Pointed_Member are set here and read later, and the Telegram flags are cleared after every poll.
Imports System.Data.SqlClient

Public Class Customer_Member

    Dim SQLCustomer As String 'Perintah SQL untuk menampung data
    ''' <summary>
    ''' Holds the last Telegram request text built by Otorisasi_Telegram; it is rebuilt on each
    ''' request.
    ''' </summary>
    Public ReqText As String

    ''' <summary>
    ''' Resets the window to lookup mode: only the code box is usable, and OK, Tukar and Save stay
    ''' off until a lookup or a new entry turns them on.
    ''' </summary>
    Sub FIRST_LOAD()
        txtKode.Enabled = True
        txtKode.Select()
        ' The five price types offered; Standard is preselected for a new member.
        With cboHarga
            .Items.Clear()
            .Items.Add("Standard")
            .Items.Add("Grosir")
            .Items.Add("Grosir Special")
            .Items.Add("Grosir DO")
            .Items.Add("Internal")
            .Text = "Standard"
        End With
        btnOK.Enabled = False
        btnTukar.Enabled = False
        btnSimpan.Enabled = False
        DISABLE_CONTROL()
    End Sub

    'Tempat Deklarasi Subroutine
    Sub CEK_Customer()
        'Membuka Data ADO dan Menampilkan ke Textbox
        Dim cmd As New SqlCommand
        ' Runs on a code from txtKode. A hit fills the form from Customer_Detail and then from
        ' Point. A miss offers registration. The shared Reader is reused for both queries, so each
        ' result must be closed before the next opens.
        With cmd
            .CommandText = "Select * From Customer_Detail WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKode.Text)
        End With
        Try
            Me.Cursor = Cursors.WaitCursor 'tampilkan cursor 'wait'

            Reader = SQL_Safe.ExecuteReaderSafe(cmd)
            If Reader.Read Then
                txtNama.Text = Reader("Nama")
                txtAlamat.Text = Reader.Item("Alamat")
                txtRegion.Text = Reader.Item("Region")
                txtTelp.Text = Reader.Item("Telepon")
                cboHarga.Text = Reader("TipeHarga")
                ' The Grosir column drives chkPoint; an unchecked box is what gives a member a
                ' Point row on save.
                chkPoint.Checked = Reader("Grosir")
                txtNPWP.Text = Reader("NPWP")
                ' For example, a stored limit of 1234.5 shows as 1,234.50, with two decimals
                ' always shown and grouping from the current culture.
                txtLimit.Text = Format(CDec(Reader("Limit")), "###,##0.#0")
                txtSaldo.Text = Format(CDec(Reader("Saldo")), "###,##0.#0")
                ' btnTukar reads this balance later and refuses a point exchange while it is above
                ' zero.
                Sales.Saldo_Piutang = Reader("Saldo")
                ' The check parses the formatted text just written, so a balance of 0.00 shows no
                ' reminder.
                If My.Settings.Remind_Piutang = True And Convert.ToDecimal(txtSaldo.Text) > 0 Then
                    With Dialog_Piutang
                        .lblPiutang.Text = txtSaldo.Text
                        .ShowDialog()
                    End With
                End If
                Try
                    Dim cmd1 As New SqlCommand
                    With cmd1
                        .CommandText = "SELECT * FROM Point WHERE Kode=@Kode"
                        .Parameters.AddWithValue("@Kode", txtKode.Text)
                        ' OK is enabled before the point lookup, so the customer can still be
                        ' taken even if that lookup fails.
                        btnOK.Enabled = True : btnOK.Focus()
                        ' Closing here is required because Reader is reassigned on the next line.
                        Reader.Close()
                        Reader = SQL_Safe.ExecuteReaderSafe(cmd1)
                        If Reader.Read Then
                            Sales.Pointed_Member = True
                            txtPoint.Text = Format(CDec(Reader("Point")), "###,##0")
                            dtJoined.Text = Reader("Joined")
                            dtExpired.Text = Reader("Expired")
                            txtPoint_Conversion.Text = Reader("Conversion")
                            Reader.Close()
                            ' A membership counts as expired on its expiry day itself, not only
                            ' after it.
                            If dtExpired.Value.Date <= Date.Today.Date Then
                                btnTukar.Enabled = False
                                Msg = MsgBox("Member Expired Tanggal " & Format(dtExpired.Value.Date, "dd-MM-yyyy") & ". Perpanjang?", vbCritical + vbYesNo)
                                If Msg = vbYes Then
                                    Dim cmd_set As New SqlCommand
                                    With cmd_set
                                        .CommandText = "SELECT Perpanjang_Member FROM My_Setting"
                                    End With
                                    Dim Readers As SqlDataReader
                                    ' The renewal item code is read from My_Setting and passed to
                                    ' Sales.CEK_BARANG, so a renewal also puts that item into the
                                    ' sale.
                                    Readers = SQL_Safe.ExecuteReaderSafe(cmd_set)
                                    If Readers.Read Then
                                        With Sales
                                            .txtKodeBarang.Text = Readers.GetValue(0)
                                            Readers.Close()
                                            .CEK_BARANG(True)
                                        End With
                                    Else
                                        Readers.Close() : Me.Cursor = Cursors.Default
                                        ' Leaving here skips the expiry update, so the membership
                                        ' stays expired until the setting exists.
                                        MsgBox("Kode Barang Perpanjang Member Belum Ditentukan. Silahkan Atur di Tools-->Setting-->Member Point-->Kode Barang Perpanjang Member", vbCritical) : Exit Sub
                                    End If

                                    Dim cmd_Expired As SqlCommand = New SqlCommand
                                    With cmd_Expired
                                        .CommandText = "UPDATE Point SET Expired=@Expired WHERE Kode=@Kode"
                                        ' The new expiry is one year from today, not one year from
                                        ' the old expiry date.
                                        .Parameters.AddWithValue("@Expired", DateAdd(DateInterval.Year, 1, Date.Today.Date))
                                        .Parameters.AddWithValue("@Kode", txtKode.Text)
                                        SQL_Safe.ExecuteNonQuerySafe(cmd_Expired, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                                    End With
                                    dtExpired.Text = DateAdd(DateInterval.Year, 1, Date.Today.Date)
                                    ' cExpired and cKode are set just before Update_Point_Saldo,
                                    ' which takes no arguments.
                                    cExpired = Format(DateAdd(DateInterval.Year, 1, Date.Today.Date), "yyyy-MM-dd")
                                    cKode = txtKode.Text
                                    Update_Point_Saldo()
                                Else
                                    Me.Cursor = Cursors.Default
                                    ' Declining leaves Tukar off and skips focusing OK, but OK
                                    ' stays enabled from earlier.
                                    btnTukar.Enabled = False : Exit Sub
                                End If

                            Else
                                ' Only a current membership enables Tukar. After a renewal it
                                ' stays off, as FIRST_LOAD left it.
                                btnTukar.Enabled = True
                            End If
                        Else
                            ' No Point row means the customer is not a point member, so points are
                            ' shown as zero and both dates as today.
                            Reader.Close()
                            Sales.Pointed_Member = False
                            txtPoint.Text = 0
                            dtJoined.Text = Date.Today.Date
                            dtExpired.Text = Date.Today.Date
                        End If
                        Me.Cursor = Cursors.Default
                    End With
                Catch ex As Exception
                    ' A failed point lookup falls back to the same non-member state and reports
                    ' the error; the customer can still be confirmed with OK.
                    Me.Cursor = Cursors.Default
                    Sales.Pointed_Member = False
                    txtPoint.Text = 0
                    dtJoined.Text = Date.Today.Date
                    dtExpired.Text = Date.Today.Date
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                btnOK.Enabled = True : btnOK.Focus()
            Else
                Reader.Close() : Me.Cursor = Cursors.Default
                ' An empty code never reaches the registration question.
                If txtKode.Text <> "" Then 'Jika data pembeli tidak ditemukan
                    Msg = MsgBox("Member Tidak Ditemukan. Register Member Baru?", vbQuestion + vbYesNo)
                    If Msg = vbNo Then
                        txtKode.SelectAll() : Exit Sub
                    Else
                        ' Yes keeps the typed code and opens the fields for a new entry, starting
                        ' at the name.
                        ENABLE_CONTROL() : txtNama.Select()
                    End If
                End If
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Does not reset the price type, saldo, conversion or the Grosir box; FIRST_LOAD resets the
    ''' price type.
    ''' </summary>
    Sub CLEAR_TEXT()
        '===JIKA SAAT TER-LOAD FORM MEMBER UNTUK PENAMBAHAN PEMBELI, SEMUA FIELD DIKOSONGKAN===
        txtKode.Text = ""
        txtNama.Text = ""
        txtAlamat.Text = ""
        txtRegion.Text = ""
        txtTelp.Text = ""
        txtNPWP.Text = ""
        txtLimit.Text = 0
        txtPoint.Text = 0
        dtJoined.Text = Date.Today.Date
        dtExpired.Text = Date.Today.Date
    End Sub

    Private Sub ENABLE_CONTROL()
        txtNama.Enabled = True
        txtAlamat.Enabled = True
        txtRegion.Enabled = True
        txtTelp.Enabled = True
        txtLimit.Enabled = True
        txtNPWP.Enabled = True
        cboHarga.Enabled = True
        chkPoint.Enabled = True
        dtJoined.Enabled = True
        dtExpired.Enabled = True
        txtPoint_Conversion.Enabled = True
        ' A new member starts from the global conversion setting, which the cashier can still
        ' change.
        txtPoint_Conversion.Text = My.Settings.Point_Conversion
        ' A new entry can be saved; FIRST_LOAD turns Save off again.
        btnSimpan.Enabled = True
    End Sub

    ''' <summary>
    ''' txtKode is not touched here; FIRST_LOAD keeps it enabled so a new code can be typed.
    ''' </summary>
    Private Sub DISABLE_CONTROL()
        txtNama.Enabled = False
        txtAlamat.Enabled = False
        txtRegion.Enabled = False
        txtTelp.Enabled = False
        txtLimit.Enabled = False
        txtNPWP.Enabled = False
        cboHarga.Enabled = False
        chkPoint.Enabled = False
        dtJoined.Enabled = False
        dtExpired.Enabled = False
        txtPoint_Conversion.Enabled = False
    End Sub

    ''' <summary>
    ''' Sends an approval request to every registered Telegram recipient and starts TimerBlink,
    ''' which polls for the answer.
    ''' </summary>
    Sub Otorisasi_Telegram()
        ReadOtorisasi(txtKode.Text, "TukarPoint")
        TimerBlink.Start()
        ' And binds tighter than Or, so this exits when exactly one of the two flags is set,
        ' meaning a decision already exists.
        If GlobalVariable.Telegram_Autorizhed = True And GlobalVariable.Telegram_UnAutorizhed = False Or GlobalVariable.Telegram_Autorizhed = False And GlobalVariable.Telegram_UnAutorizhed = True Then Exit Sub
        ReqText = "PERMINTAAN TRANSAKSI TUKAR POINT" & Chr(13) & Chr(10) &
        " " & Date.Today.Date & " " & FormatDateTime(Now, DateFormat.LongTime) & " " & Chr(13) & Chr(10) & Chr(13) & Chr(10) &
        " Member     : " & txtNama.Text & Chr(13) & Chr(10) &
        " Point      : " & txtPoint.Text & Chr(13) & Chr(10) &
        " Kasir      : " & GlobalVariable.User_Name & Chr(13) & Chr(10) & ""
        ' With no recipients nobody can answer, so the blinking wait is stopped right away.
        If GlobalVariable.dtTelegram_Registered.Rows.Count <= 0 Then
            TimerBlink.Stop() : lblTelegramAuthorize.Visible = False
            MsgBox("Penerima Telegram Tidak Ada. Silahkan Buka Brirovia Bot, Kemudian Klik Daftar Penerima", vbInformation) : Exit Sub
        Else
            For Each row As DataRow In GlobalVariable.dtTelegram_Registered.Rows
                ' The member code doubles as the transaction key, which TimerBlink_Tick and
                ' DELETE_Inbox use to find the reply.
                SEND_Telegram(row(0), ReqText, "YesNo", txtKode.Text, "TukarPoint")
            Next
        End If
    End Sub

    Private Sub txtKode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKode.KeyDown
        ' F4 opens the search; Enter with a non-empty code runs the lookup.
        If e.KeyCode = Keys.F4 Then btnSearch.PerformClick() : Exit Sub
        If e.KeyCode = Keys.Enter Then
            If txtKode.Text = "" Then
                Exit Sub
            Else
                CEK_Customer()
            End If
        End If
    End Sub

    Private Sub Customer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Caps the height to fit inside the parent. For example, a parent 800 high with a 150
        ' ribbon and a 25 status strip allows 800 - 150 - 25 - 30 = 595.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        StyleManager.ManagerStyle = My.Settings.Style
        ' The back color follows the numeric style setting; a style outside 0 to 9 leaves the
        ' designer color.
        If My.Settings.Style = 0 Then BackColor = Color.FromArgb(194, 217, 247)
        If My.Settings.Style = 1 Then BackColor = Color.FromArgb(202, 205, 214)
        If My.Settings.Style = 2 Then BackColor = Color.FromArgb(125, 125, 125)
        If My.Settings.Style = 3 Then BackColor = Color.FromArgb(238, 243, 250)
        If My.Settings.Style = 4 Then BackColor = Color.WhiteSmoke
        If My.Settings.Style = 5 Then BackColor = Color.FromArgb(207, 221, 238)
        If My.Settings.Style = 6 Then BackColor = Color.FromArgb(211, 211, 211)
        If My.Settings.Style = 7 Then BackColor = Color.WhiteSmoke
        If My.Settings.Style = 8 Then BackColor = Color.FromArgb(208, 215, 226)
        If My.Settings.Style = 9 Then BackColor = Color.White
        ' A theme image replaces the plain color; Green Doted is tiled while the other images are
        ' stretched.
        If My.Settings.Theme = "Silver" Then BackgroundImage = My.Resources.Silver : BackgroundImageLayout = ImageLayout.Stretch
        If My.Settings.Theme = "Light Blue" Then BackgroundImage = My.Resources.Light_Blue : BackgroundImageLayout = ImageLayout.Stretch
        If My.Settings.Theme = "Green Doted" Then BackgroundImage = My.Resources.Green_Doted : BackgroundImageLayout = ImageLayout.Tile
        If My.Settings.Theme = "Pink" Then BackgroundImage = My.Resources.Pink : BackgroundImageLayout = ImageLayout.Stretch
        If My.Settings.Theme = "Yellow" Then BackgroundImage = My.Resources.Yellow : BackgroundImageLayout = ImageLayout.Stretch
        If My.Settings.Theme = "Violet" Then BackgroundImage = My.Resources.Violet : BackgroundImageLayout = ImageLayout.Stretch
        If My.Settings.Theme = "None" Then BackgroundImage = Nothing
        FIRST_LOAD()
    End Sub

    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        ' Cancel returns to an empty lookup state and refreshes the customer list window.
        CLEAR_TEXT()
        FIRST_LOAD()
        Customer_List.btnRefresh.PerformClick()
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
        ' After the window closes, Sales reruns its own customer check.
        Sales.CEK_Customer()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' When customer search is turned off in settings, the button and F4 do nothing.
        If My.Settings.Customer_Search = False Then Exit Sub
        Try
            With Find_Customer
                .Status = "Member"
                .ShowDialog()
            End With
            ' The lookup reruns on whatever code txtKode holds once the modal search closes; any
            ' error here is ignored.
            CEK_Customer()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CariToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CariToolStripMenuItem.Click
        btnSearch.PerformClick()
    End Sub

    Private Sub TukarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TukarToolStripMenuItem.Click
        btnTukar.PerformClick()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With Sales
            ' The chosen member's code, name, address, region, price type and points move to Sales
            ' and GlobalVariable before this window closes.
            .txtKode_C.Text = txtKode.Text : .txtNama_C.Text = txtNama.Text
            GlobalVariable.Alamat_C = txtAlamat.Text : GlobalVariable.Regions = txtRegion.Text
            ' An empty conversion box leaves the previous individual conversion value in place.
            If txtPoint_Conversion.Text <> "" Then GlobalVariable.Point_Conversion_Individual = txtPoint_Conversion.Text
            .cboHarga.Text = cboHarga.Text : .txtPoint.Text = txtPoint.Text
            Me.Close()
            ' Called after Close, so Sales continues with the member values already set.
            .AFTER_SHOW_MEMBER()
        End With
    End Sub

    Private Sub txtNama_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNama.KeyDown
        ' Enter moves on from the name only when a name has been typed.
        If e.KeyCode = Keys.Enter And txtNama.Text <> "" Then txtAlamat.Select()
    End Sub

    Private Sub txtAlamat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAlamat.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Blank address, region and phone are stored as "-" rather than left empty.
            If txtAlamat.Text = "" Then txtAlamat.Text = "-"
            txtRegion.Select()
        End If
    End Sub

    Private Sub txtRegion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRegion.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtRegion.Text = "" Then txtRegion.Text = "-"
            txtTelp.Select()
        End If
    End Sub

    Private Sub txtTelp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTelp.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtTelp.Text = "" Then txtTelp.Text = "-"
            txtLimit.Select()
        End If
    End Sub

    Private Sub txtLimit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLimit.KeyPress
        ' InStr returns 0 when the character is not allowed, so any key other than a digit, the
        ' dot or backspace (code 8) has its character replaced.
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = CChar("")
        End If
    End Sub

    Private Sub txtLimit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLimit.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                ' Unparsable text is left as typed; the save then handles the conversion.
                txtLimit.Text = Format(CDec(txtLimit.Text), "###,##0.#0")
            Catch ex As Exception
            End Try
            ' Pressing Enter here also resets the membership to start today and end one year from
            ' today.
            dtJoined.Value = Date.Today.Date
            dtExpired.Value = DateAdd(DateInterval.Year, 1, Date.Today.Date)
            txtPoint_Conversion.Select()
        End If
    End Sub

    Private Sub txtPoint_Conversion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPoint_Conversion.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtPoint_Conversion.Text = "" Then
                ' A conversion left blank falls back to the global setting before Save is offered.
                txtPoint_Conversion.Text = My.Settings.Point_Conversion
            End If
            btnSimpan.Enabled = True : btnSimpan.Focus()
        End If
    End Sub

    Private Sub txtPoint_Conversion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPoint_Conversion.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = CChar("")
        End If
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' One command is built for both inserts, so every parameter is added once and each INSERT
        ' uses the ones it needs.
        GlobalVariable.cmdCustomer = New SqlCommand
        With GlobalVariable.cmdCustomer
            Try
                .Parameters.Clear()
                .Parameters.AddWithValue("@Kode", txtKode.Text)
                .Parameters.AddWithValue("@Nama", txtNama.Text)
                .Parameters.AddWithValue("@Alamat", txtAlamat.Text)
                .Parameters.AddWithValue("@Region", txtRegion.Text)
                .Parameters.AddWithValue("@Telepon", txtTelp.Text)
                .Parameters.AddWithValue("@Saldo_A", 0)
                ' CheckState is stored, so a checked box saves as 1 and an unchecked one as 0.
                .Parameters.AddWithValue("@Grosir", chkPoint.CheckState)
                .Parameters.AddWithValue("@TipeHarga", cboHarga.Text)
                If txtNPWP.Text = "" Then
                    .Parameters.AddWithValue("@NPWP", "00.000.000.0-000.000")
                Else
                    .Parameters.AddWithValue("@NPWP", txtNPWP.Text)
                End If
                If txtLimit.Text = "" Then
                    .Parameters.AddWithValue("@Limit", "0")
                Else
                    ' The limit is stored as a number; an empty box is sent as the string "0".
                    .Parameters.AddWithValue("@Limit", Convert.ToDecimal(txtLimit.Text))
                End If
                .Parameters.AddWithValue("@Joined", dtJoined.Value.Date)
                .Parameters.AddWithValue("@Expired", dtExpired.Value.Date)
                .Parameters.AddWithValue("@Conversion", Convert.ToDecimal(txtPoint_Conversion.Text))

                ' Only the customer columns go here; the joined, expired and conversion values are
                ' for the Point insert.
                .CommandText = "INSERT INTO Customer (Kode,Nama,Alamat,Region,Telepon,SaldoAwal,Grosir,TipeHarga,NPWP,Limit) VALUES (@Kode,@Nama,@Alamat,@Region,@Telepon,@Saldo_A,@Grosir,@TipeHarga,@NPWP,@Limit)"
                SQL_Safe.ExecuteNonQuerySafe(GlobalVariable.cmdCustomer, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                If chkPoint.Checked = False Then
                    ' The positional insert relies on the Point table's column order; the trailing
                    ' 0 starts the new member with no points.
                    .CommandText = "INSERT INTO Point VALUES (@Kode,@Joined,@Expired,@Conversion,0)"
                    SQL_Safe.ExecuteNonQuerySafe(GlobalVariable.cmdCustomer, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    Uploader_INS("Point", "Kode", txtKode.Text, "Insert", "", "")
                End If
                ' This mirrors the condition above, so Sales treats the customer as a point member
                ' exactly when a Point row was written.
                Sales.Pointed_Member = Not chkPoint.Checked : txtPoint.Text = 0
                ' The online copy is sent only when the online database setting holds an http
                ' address; both amounts start at 0.00.
                If My.Settings.Online_Database.Contains("http://") Then
                    Insert_Customer(txtKode.Text, txtNama.Text, txtAlamat.Text, txtTelp.Text, "0.00", "0.00", dtExpired.Value.Date.ToString)
                End If
                Uploader_INS("Customer", "Kode", txtKode.Text, "Insert", "", "")
                ' After saving, the new member goes straight to Sales as if OK were pressed.
                btnOK.Enabled = True : btnOK.PerformClick()
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    Private Sub btnTukar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTukar.Click
        ' Saldo_Piutang comes from the last CEK_Customer, so debt blocks an exchange before any
        ' points are checked.
        If Sales.Saldo_Piutang > 0 Then
            MsgBox("Member Masih Memiliki Hutang. Penukaran Point Tidak Bisa Diproses", vbCritical) : Exit Sub
        Else
            If CDbl(txtPoint.Text) = 0 Then
                MsgBox("Tidak Ada Point", vbInformation + vbOKOnly) : Exit Sub
            Else
                Try
                    Dim Poin As Double = CDbl(txtPoint.Text)
                    Dim cmd_C As New SqlCommand
                    With cmd_C
                        ' Looks for any reward priced at or below the balance. For example, 150
                        ' points finds a reward costing 100 but not one costing 200.
                        .CommandText = "SELECT * FROM Barang_Point WHERE Harga_Point<=@Poin"
                        .Parameters.AddWithValue("@Poin", Poin)
                        Reader = SQL_Safe.ExecuteReaderSafe(cmd_C)
                        ' A failed query was already reported by ExecuteReaderSafe, which then returns Nothing.
                        If Reader Is Nothing Then Exit Sub
                        If Reader.Read Then
                            ' One affordable reward is enough; the setting decides whether a
                            ' Telegram approval is needed before Point_Use opens.
                            If My.Settings.TelegramAutorizeTukarPoint = True Then
                                Otorisasi_Telegram()
                            Else
                                ProsesTrx()
                            End If
                        Else
                            MsgBox("Tidak Ada Hadiah Tersedia Dengan Jumlah Point Kurang Dari " & txtPoint.Text & "", vbInformation + vbOKOnly) : Exit Sub
                        End If
                    End With
                Catch ex As Exception
                    ' Any failure in the lookup is passed to the global error handler.
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try

            End If
        End If
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        txtKode.Text = GET_NEW_NUM("Kode", "Customer", 8, "", "yy", "", "yy")
        ENABLE_CONTROL()
        txtNama.Select()
    End Sub

    Private Sub BaruToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BaruToolStripMenuItem.Click
        btnNew.PerformClick()
    End Sub

    Private Sub TimerBlink_Tick(sender As Object, e As EventArgs) Handles TimerBlink.Tick
        lblTelegramAuthorize.Text = "Menunggu Konfirmasi Via Telegram"
        ' Each tick flips the label's visibility, so it blinks while waiting.
        If lblTelegramAuthorize.Visible = True Then lblTelegramAuthorize.Visible = False Else lblTelegramAuthorize.Visible = True
        Dim cmd As New SqlCommand
        With cmd
            ' A local Reader is used here, so polling never disturbs the form-level one.
            .CommandText = "SELECT * FROM Telegram_Inbox WHERE NoTrx=@NoTrx AND Tipe='TukarPoint'"
            .Parameters.AddWithValue("@NoTrx", txtKode.Text)
        End With
        Dim Reader As SqlDataReader
        Reader = SQL_Safe.ExecuteReaderSafe(cmd)
        ' Case and surrounding spaces are ignored. YES or Y approves and NO or N rejects; any
        ' other text sets neither flag.
        If Reader.Read Then
            Dim Value As String = Reader.Item("Pesan")
            Dim Jawaban As String = Value.Trim().ToUpper()
            If Jawaban = "YES" Or Jawaban = "Y" Then
                GlobalVariable.Telegram_Autorizhed = True
                GlobalVariable.Telegram_UnAutorizhed = False
            ElseIf Jawaban = "NO" Or Jawaban = "N" Then
                GlobalVariable.Telegram_Autorizhed = False
                GlobalVariable.Telegram_UnAutorizhed = True
            End If
        Else
            ' No reply yet leaves both flags clear, so the timer keeps polling.
            GlobalVariable.Telegram_Autorizhed = False
            GlobalVariable.Telegram_UnAutorizhed = False
        End If
        Reader.Close()
        ' Approval stops polling and opens Point_Use in the same tick.
        If GlobalVariable.Telegram_Autorizhed = True Then TimerBlink.Stop() : lblTelegramAuthorize.Visible = False : ProsesTrx()
        ' On rejection the timer stops and the label ends red with the rejected text.
        If GlobalVariable.Telegram_UnAutorizhed = True Then
            lblTelegramAuthorize.Visible = True
            lblTelegramAuthorize.Text = "Otorisasi DISETUJUI"
            lblTelegramAuthorize.ForeColor = Color.Green
            TimerBlink.Stop()
            lblTelegramAuthorize.Visible = True
            lblTelegramAuthorize.Text = "Otorisasi DITOLAK"
            lblTelegramAuthorize.ForeColor = Color.Red
            MsgBox("Otorisasi Ditolak. Silahkan Ulangi Atau Batalkan Transaksi", vbCritical)
        End If
        ' Inbox rows for this code are removed on every tick, so a reply is acted on once.
        DELETE_Inbox(txtKode.Text, "TukarPoint")
        ' Clearing the flags here lets the next request start without an earlier decision.
        GlobalVariable.Telegram_Autorizhed = False : GlobalVariable.Telegram_UnAutorizhed = False
    End Sub

    Private Sub ProsesTrx()
        ' Hands the member's code, name and point balance to Point_Use, which is shown without
        ' blocking this window.
        With Point_Use
            .txtKode.Text = txtKode.Text
            .txtNama_C.Text = txtNama.Text
            .Point = CDbl(txtPoint.Text)
            .Jenis_Penggunaan_BB = "New"
            .Show()
            .Focus()
        End With
    End Sub
End Class
