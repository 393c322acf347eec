' Event handlers for the sales form's strip buttons and side controls. One group sends a balance
' query over the chat connection, echoes it to the log box and log file, and re-reads a selected
' electricity token reply into fields for reprinting. Another opens other forms after setting
' their Source or Status, and fills cboTipe either from a fixed list or from
' MopulPricelistPostpaid rows. The expiry check links lblExp_TextChanged, BW_Expired and its
' completion handler: the worker writes My.Settings.Mopul_Expired and MopulExpError, and the
' completion handler reads them back onto lblExp.
Imports System.Text.RegularExpressions
Imports System.ComponentModel
Imports System.Data.SqlClient
Partial Public Class Sales_Multi
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub btnSaldo_Click(sender As Object, e As EventArgs) Handles btnSaldo.Click
        ' Works only while the connection label reads exactly "Connected"; any other text shows
        ' the reconnect warning instead.
        If lblConected.Text = "Connected" Then
            outMessage = "SALDO." & My.Settings.JID_PIN
            SEND_Message()
            ' After sending, the same text is echoed in bold lime green, appended to the log file
            ' FileName, and the box scrolls to its end so the newest line stays visible.
            RTB.SelectionColor = Color.LimeGreen
            RTB.SelectionFont = New Font("Lucida Console", 10, FontStyle.Bold)
            RTB.AppendText(outMessage & Environment.NewLine)
            System.IO.File.AppendAllText(FileName, outMessage & Environment.NewLine)
            RTB.Focus()
            RTB.Select(RTB.TextLength, 0)
            RTB.ScrollToCaret()
            txtMsgL1.Select()
            TimerIncoming.Start()
            txtMsgL1.Select()
        Else
            MsgBox("Koneksi Terputus. Mohon Klik Connect Terlebih Dahulu.", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub btnReprint_Click(sender As Object, e As EventArgs) Handles btnReprint.Click
        ' Needs a reply selected in RTB. Example: "ke 5123 SN: 1111/KWH: 20/TARIF: R1/NAMA: ABC
        ' Sisa 50" becomes "5123/1111/20/R1/ABC " and then splits into the five fields.
        If RTB.SelectedText.Length <= 0 Then Exit Sub
        Try
            Dim outMessage As String = RTB.SelectedText
            Dim pattern = "ke"
            ' The \b boundaries match "ke" only as a whole word, not inside longer words. The loop
            ' keeps the last match, and +3 skips "ke" plus the following space.
            Dim matches = Regex.Matches(outMessage, "\b" + pattern + "\b")
            Dim index As Integer
            Dim indexSN As Integer
            Dim indexSisa As Integer
            If matches.Count > 0 Then
                For Each match In matches
                    index = match.Index + 3
                Next
            End If
            ' With no "ke" match, index stays 0 and nothing is removed.
            outMessage = outMessage.Remove(0, index)
            Dim pattern2 = "SN"
            Dim matches2 = Regex.Matches(outMessage, "\b" + pattern2 + "\b")
            If matches2.Count > 0 Then
                For Each match In matches2
                    indexSN = match.Index
                Next
            End If
            ' Turning " SN: " into "/" makes the customer id and the token the first two
            ' slash-separated parts.
            outMessage = outMessage.Replace(" SN: ", "/")
            Dim pattern3 = "Sisa"
            Dim matches3 = Regex.Matches(outMessage, "\b" + pattern3 + "\b")
            If matches3.Count > 0 Then
                For Each match In matches3
                    indexSisa = match.Index
                Next
            End If
            ' Cuts everything from the last "Sisa" onward. With no "Sisa", indexSisa is 0 and the
            ' whole string is emptied, so the array below has one element and splitData(1) raises
            ' an error that the Catch shows.
            outMessage = outMessage.Remove(indexSisa)
            outMessage = outMessage.Replace("KWH: ", "").Replace("TARIF: ", "").Replace("NAMA: ", "")
            ' Expects at least five parts in the order IDPEL, TOKEN, KWH, TARIF, NAMA. Extra parts
            ' are ignored, and a slash inside any value shifts the later fields.
            Dim splitData() As String = outMessage.Split("/"c)
            DP_Listrik.IDPEL = splitData(0)
            DP_Listrik.TOKEN = splitData(1)
            DP_Listrik.KWH = splitData(2)
            DP_Listrik.TARIF = splitData(3)
            DP_Listrik.NAMA = splitData(4)
            DP_Listrik.Print_To_Printer()

        Catch ex As Exception
            MsgBox("ERROR " & ex.Message)
        End Try
    End Sub

    Private Sub txtQty_LostFocus(sender As Object, e As EventArgs) Handles txtQty.LostFocus
        If Qty_Lost_Focus = False Then
            Exit Sub
        End If
    End Sub

    Private Sub StripRetur_Click(sender As Object, e As EventArgs) Handles StripRetur.Click
        ' Each strip handler sets the target form's properties before Show, so the values are
        ' already in place when the form appears.
        With Sales_Return
            .Source = "Sales"
            .Status_Transaksi = "New"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub StripKasKeluar_Click(sender As Object, e As EventArgs) Handles StripKasKeluar.Click
        With Transaksi_Jurnal_Kasir
            .Source = "Sales"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub StripPiutang_Click(sender As Object, e As EventArgs) Handles StripPiutang.Click
        With Piutang_Faktur
            .Source = "Sales"
            .Status = "New"
            .btnSimpan.Text = "Simpan"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub StripSalesAndStock_Click(sender As Object, e As EventArgs) Handles StripSalesAndStock.Click
        With R_Sales_Supplier2
            ' Fits the report inside the MDI parent's client area. Example: a 1366x768 parent with
            ' a 150 ribbon and a 22 status strip gives 1346x556.
            .Size = New Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)
            .Source = "Sales"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub stripHitungKas_Click(sender As Object, e As EventArgs) Handles stripHitungKas.Click
        With Hitung_Kas
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub stripLKPenjualan_Click(sender As Object, e As EventArgs) Handles stripLKPenjualan.Click
        ' Runs the report form's actions in order without user input: refresh, set and check the
        ' user, print the summaries, then close. Every PerformClick must finish before Close.
        With R_Sales_User
            .Show()
            .btnRefresh.PerformClick()
            .txtKodeUser.Text = User_ID
            .CEK_USER()
            .btnPrintSumaries.PerformClick()
            ' The "HH" hour string is converted to Integer. 22 and 23 qualify for the all-users
            ' summary, while 21 (up to 21:59) does not.
            Dim JamSkrg As Integer = DateTime.Now.ToString("HH")
            If JamSkrg > 21 Then
                .btnPrintSumariesAll.PerformClick()
            End If
            .Close()
        End With
    End Sub

    Private Sub chkAutostart2_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutostart2.CheckedChanged
        ' Stores the checkbox state and saves the settings immediately, so the choice survives a
        ' restart even if the form is not closed normally.
        My.Settings.XMPP_Auto_Start = chkAutostart2.CheckState
        My.Settings.Save()
    End Sub

    Private Sub btnPrabayar_Click(sender As Object, e As EventArgs) Handles btnPrabayar.Click
        ' The pairs are added as key then display text. The combo binds Value for display and Key
        ' as the selected value.
        cboTypeSource.Clear()
        cboTypeSource.Add("PulsaData", "Pulsa/Data")
        cboTypeSource.Add("PLN", "PLN Prepaid")
        cboTypeSource.Add("E-Toll", "Mandiri E-Toll")
        cboTypeSource.Add("dana", "DANA")
        cboTypeSource.Add("ovo", "OVO")
        cboTypeSource.Add("go", "GoPay")
        cboTypeSource.Add("godv", "GoPay Khusus Driver")
        cboTypeSource.Add("shopeepay", "Shopee Pay")
        With cboTipe
            ' Setting DataSource to Nothing first forces the combo to rebind to the refilled
            ' source. SelectedIndex 0 needs no guard here because this list is never empty.
            .DataSource = Nothing
            .DataSource = New BindingSource(cboTypeSource, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With
    End Sub

    Private Sub btnPascaBayar_Click(sender As Object, e As EventArgs) Handles btnPascaBayar.Click
        cboTypeSource.Clear()
        Dim Mydt As New DataTable
        ' DTCreate fills Mydt from the query. Each row's Code becomes the key and its Nama the
        ' displayed text, sorted by name.
        DTCreate("SELECT Code,Nama FROM MopulPricelistPostpaid WHERE Type='pascabayar' Order By Nama ASC", Mydt)
        For Each r As DataRow In Mydt.Rows
            cboTypeSource.Add(r("Code"), r("Nama"))
        Next
        With cboTipe
            .DataSource = Nothing
            .DataSource = New BindingSource(cboTypeSource, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            ' The query can return no rows, so the first item is selected only when one exists.
            If .Items.Count > 0 Then .SelectedIndex = 0
        End With
    End Sub

    Private Sub btnInternetTV_Click(sender As Object, e As EventArgs) Handles btnInternetTV.Click
        cboTypeSource.Clear()
        Dim Mydt As New DataTable
        ' Same fill as the postpaid list, but internet and tv rows are merged into one list.
        DTCreate("SELECT Code,Nama FROM MopulPricelistPostpaid WHERE Type='internet' OR Type='tv' Order By Nama ASC", Mydt)
        For Each r As DataRow In Mydt.Rows
            cboTypeSource.Add(r("Code"), r("Nama"))
        Next
        With cboTipe
            .DataSource = Nothing
            .DataSource = New BindingSource(cboTypeSource, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            If .Items.Count > 0 Then .SelectedIndex = 0
        End With
    End Sub

    Private Sub btnFinance_Click(sender As Object, e As EventArgs) Handles btnFinance.Click
        cboTypeSource.Clear()
        Dim Mydt As New DataTable
        ' Finance rows only. The binding and empty-list guard follow the same pattern as above.
        DTCreate("SELECT Code,Nama FROM MopulPricelistPostpaid WHERE Type='finance' Order By Nama ASC", Mydt)
        For Each r As DataRow In Mydt.Rows
            cboTypeSource.Add(r("Code"), r("Nama"))
        Next
        With cboTipe
            .DataSource = Nothing
            .DataSource = New BindingSource(cboTypeSource, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            If .Items.Count > 0 Then .SelectedIndex = 0
        End With
    End Sub

    Private Sub btnPDAM_Click(sender As Object, e As EventArgs) Handles btnPDAM.Click
        cboTypeSource.Clear()
        Dim Mydt As New DataTable
        ' PDAM rows only, filled the same way.
        DTCreate("SELECT Code,Nama FROM MopulPricelistPostpaid WHERE Type='pdam' Order By Nama ASC", Mydt)
        For Each r As DataRow In Mydt.Rows
            cboTypeSource.Add(r("Code"), r("Nama"))
        Next
        With cboTipe
            .DataSource = Nothing
            .DataSource = New BindingSource(cboTypeSource, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            If .Items.Count > 0 Then .SelectedIndex = 0
        End With
    End Sub

    Private Sub btnPBB_Click(sender As Object, e As EventArgs) Handles btnPBB.Click
        cboTypeSource.Clear()
        Dim Mydt As New DataTable
        ' PBB rows only, filled the same way.
        DTCreate("SELECT Code,Nama FROM MopulPricelistPostpaid WHERE Type='pbb' Order By Nama ASC", Mydt)
        For Each r As DataRow In Mydt.Rows
            cboTypeSource.Add(r("Code"), r("Nama"))
        Next
        With cboTipe
            .DataSource = Nothing
            .DataSource = New BindingSource(cboTypeSource, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            If .Items.Count > 0 Then .SelectedIndex = 0
        End With
    End Sub

    Private Sub grpPulsa_VisibleChanged(sender As Object, e As EventArgs) Handles grpPulsa.VisibleChanged
        ' Shows the saved expiry as yyyy-MM-dd while grpMoPul is visible. Otherwise the label is
        ' blanked, which lblExp_TextChanged skips.
        If grpMoPul.Visible = True Then
            lblExp.Text = Format(My.Settings.Mopul_Expired, "yyyy-MM-dd")
        Else
            lblExp.Text = ""
        End If
    End Sub

    Private Sub lblExp_Click(sender As Object, e As EventArgs) Handles lblExp.Click
        BW_Expired.RunWorkerAsync()
    End Sub

    Private Sub lblExp_TextChanged(sender As Object, e As EventArgs) Handles lblExp.TextChanged
        If My.Settings.ProviderPPOB <> "Mobile Pulsa" Then
            Exit Sub
        End If
        If Me.lblExp.Text = "" Then
            Exit Sub
        End If
        ' The label text is parsed back into a date, so only the yyyy-MM-dd text written by this
        ' form is expected here.
        Dim CurDate As Date = Convert.ToDateTime(Me.lblExp.Text)
        ' A past expiry turns the label red and asks the server for a fresh date. Today or later
        ' stays white.
        If CurDate < Date.Today.Date Then
            Me.lblExp.ForeColor = Color.Red
            Me.BW_Expired.RunWorkerAsync()
        Else
            Me.lblExp.ForeColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread, so any error is stored in MopulExpError instead of being shown;
    ''' the completion handler reports it on the UI thread.
    ''' </summary>
    Private Sub BW_Expired_DoWork(sender As Object, e As DoWorkEventArgs) Handles BW_Expired.DoWork
        Dim cmd As New SqlCommand
        With cmd
            .Connection = New Online_DB.Online_Connection().Online()
            .CommandText = "SELECT Expired FROM SPLite Where IMEI=@IMEI"
            ' The key is Naper followed by "_Mopul". The Company column on insert uses Naper
            ' alone.
            .Parameters.AddWithValue("@IMEI", Naper & "_Mopul")
            .CommandTimeout = 60
            Try
                Dim myReader As SqlDataReader = .ExecuteReader
                If myReader.Read Then
                    My.Settings.Mopul_Expired = myReader("Expired")
                    My.Settings.Save()
                Else
                    ' The reader is closed before the same command and connection run the INSERT,
                    ' because an open reader blocks another command on that connection.
                    myReader.Close()
                    ' With no row on the server, a default expiry one month from today is saved
                    ' locally and inserted as a new row.
                    My.Settings.Mopul_Expired = DateAdd(DateInterval.Month, 1, Date.Today.Date)
                    My.Settings.Save()
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Expired", My.Settings.Mopul_Expired)
                    .Parameters.AddWithValue("@IMEI", Naper & "_Mopul")
                    .Parameters.AddWithValue("@Company", Naper & "")
                    .CommandText = "INSERT INTO SPLite (IMEI,Company,Expired) VALUES (@IMEI,@Company,@Expired)"
                    .ExecuteNonQuery()
                End If
                ' Cleared only after the whole success path, so a stale message from an earlier
                ' run cannot be shown.
                MopulExpError = ""
            Catch ex As Exception
                MopulExpError = ex.Message
            End Try
        End With
    End Sub

    Private Sub BW_Expired_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BW_Expired.RunWorkerCompleted
        If MopulExpError = "" Then
            ' Rewriting lblExp raises lblExp_TextChanged again whenever the text changes, which
            ' repeats the expiry colour check on the new date.
            lblExp.Text = Format(My.Settings.Mopul_Expired, "yyyy-MM-dd")
        Else
            MsgBox(MopulExpError, MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub RefreshDatabaseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RefreshDatabaseToolStripMenuItem.Click
        ' Refresh_Barang runs synchronously on the UI thread, so the wait cursor stays until it
        ' returns.
        Cursor = Cursors.WaitCursor
        Refresh_Barang()
        Cursor = Cursors.Default
    End Sub

    Private Sub btnFindDokter_Click(sender As Object, e As EventArgs) Handles btnFindDokter.Click
        With Find_Dokter
            .Status = "Sales"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub stripHutang_Click(sender As Object, e As EventArgs) Handles stripHutang.Click
        With Hutang_Faktur
            .Status = "New"
            .btnSimpan.Text = "Simpan"
            ' FromKasir marks that the debt form was opened from the cashier screen, alongside the
            ' "New" status and the Simpan caption.
            .FromKasir = True
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub cboSalesman_KeyDown(sender As Object, e As KeyEventArgs) Handles cboSalesman.KeyDown
        ' Enter moves focus from the salesman box to the item code box.
        If e.KeyCode = Keys.Enter Then
            txtKodeBarang.Select()
        End If
    End Sub

    Private Sub stripSalesman_Click(sender As Object, e As EventArgs) Handles stripSalesman.Click
        With Sales_Salesman
            ' The current salesman text is handed over first, and ShowDialog blocks this form
            ' until the dialog closes.
            .PreText = cboSalesman.Text
            .ShowDialog()
        End With
    End Sub
End Class
