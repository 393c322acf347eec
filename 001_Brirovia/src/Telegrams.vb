<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("BriroviaBOT")>
Module Telegrams

    ''' <summary>
    ''' Module-level state shared by the polling thread and the report routines. r holds the last
    ''' raw JSON reply, which is usually from getUpdates but is also written by SendMsg. txturl is
    ''' the URL of the next getUpdates call. uid and msg are the sender id and text parsed out of r.
    ''' cm is reused for the queue delete, and its parameters are cleared before each use.
    ''' </summary>
    Dim url, txturl, r, uid, msg As String, cm As New SqlClient.SqlCommand
    ''' <summary>
    ''' Polling thread. Load_Telegram starts it once and Close_Telegram aborts it.
    ''' </summary>
    Dim CekMsg As New System.Threading.Thread(AddressOf AutoCekMsg)
    ''' <summary>
    ''' Gate between AutoCekMsg and Message. Message clears it on entry and sets it again on its
    ''' last line, so a new pass only starts after the previous one has finished.
    ''' </summary>
    Dim ReadMsg As Boolean = True
    Dim TxtBotName As String
    Dim TxtToken As String
    Dim Nominal As Double
    Dim Sumaries As String
    Dim OmzetHarian As String
    Dim OmzetBulanan As String
    Public Source As String

    ''' <summary>
    ''' When set, the next text from any chat registers that chat in Telegram_Registered, using the
    ''' text as its name. Message then resets the flag.
    ''' </summary>
    Public RegisterNew As Boolean = False
    ''' <summary>
    ''' Armed by a DEPOSIT command. The next text from a registered chat is then read as the deposit
    ''' amount.
    ''' </summary>
    Dim Jurnaling As Boolean = False
    ''' <summary>
    ''' True while a YES/NO question taken from the queue waits for its reply. The reply sets
    ''' exactly one of Otorizhed and UnOtorizhed to True.
    ''' </summary>
    Public Otorisasi As Boolean = False
    Public Otorizhed As Boolean = False
    Public UnOtorizhed As Boolean = False
    ''' <summary>
    ''' Same YES/Y rule as Otorisasi, but this flag is set outside this module, and its reply is not
    ''' written to Telegram_Inbox.
    ''' </summary>
    Public OtorisasiPiutang As Boolean = False
    Public OtorizhedPiutang As Boolean = False
    Public UnOtorizhedPiutang As Boolean = False
    ' NoTrx and Tipe of the last YES/NO question sent: its reply goes to Telegram_Inbox under them.
    Dim OtorisasiNoTrx, OtorisasiTipe As String
    ''' <summary>
    ''' Percent-encoded reply keyboard that SendMsg pastes unchanged into the sendMessage query
    ''' string as reply_markup. Load_Telegram overwrites it depending on GlobalVariable.Naper.
    ''' </summary>
    Dim RKM_Default As String = "%7B%22keyboard%22%3A%20%5B%5B%22SUMARIES%22%5D%2C%5B%22OMZET%20HARIAN%22%5D%2C%5B%22OMZET%20BULANAN%22%5D%2C%5B%22DEPOSIT%22%5D%5D%7D"
    ''' <summary>
    ''' Keyboard attached to queue rows whose RKM column is "YesNo".
    ''' </summary>
    Dim RKM_YesNo As String = "%7B%22keyboard%22%3A+%5B%5B%22YES%22%5D%2C%5B%22NO%22%5D%5D%7D"

    ''' <summary>
    ''' Formats a date as text for the Tanggal column of Telegram_Inbox, as year/month/day with a
    ''' 24-hour time.
    ''' </summary>
    Private Function FormatInsertTanggal(Value)
        Return Format(Value, "yyyy/MM/dd HH:mm:ss")
    End Function
    ''' <summary>
    ''' Stops the polling thread, so the queue is no longer sent and replies are no longer read.
    ''' </summary>
    Public Sub Close_Telegram()
        CekMsg.Abort()
    End Sub

    ''' <summary>
    ''' Must run once before any polling. It reads the bot name and token, makes a first getUpdates
    ''' call to seed r, then starts CekMsg. A second call would throw ThreadStateException, because
    ''' a Thread object can only be started once.
    ''' </summary>
    Public Sub Load_Telegram()
        ' Disables the WinForms cross-thread check, so code that runs on the polling thread and
        ' touches controls does not raise InvalidOperationException.
        Control.CheckForIllegalCrossThreadCalls = False

        ' Chooses the default reply keyboard by GlobalVariable.Naper.
        If GlobalVariable.Naper = "RenneDor" Then
            RKM_Default = "%7B%22keyboard%22%3A%20%5B%5B%22SUMARIES%22%5D%2C%5B%22OMZET%20HARIAN%22%5D%2C%5B%22OMZET%20BULANAN%22%5D%2C%5B%22DEPOSIT%22%5D%5D%7D"
        Else
            RKM_Default = "%7B%22keyboard%22%3A%20%5B%5B%22SUMARIES%22%5D%2C%5B%22OMZET%20HARIAN%22%5D%2C%5B%22OMZET%20BULANAN%22%5D%5D%7D"
        End If


        TxtBotName = My.Settings.TelegramUserName
        TxtToken = My.Settings.TelegramToken

        Dim sReader As System.IO.StreamReader
        Dim wReq As System.Net.WebRequest
        Dim wResp As System.Net.WebResponse = Nothing

        ' The URL is Telegram_API, then the token, then the method name. Message and SendMsg build
        ' their URLs in the same way.
        url = My.Settings.Telegram_API & TxtToken & "/getUpdates"
        wReq = System.Net.WebRequest.Create(url)
        Try
            wResp = wReq.GetResponse
        Catch ex As Exception
            ' Telegram answers getUpdates with an HTTP 409 conflict when another poller or a
            ' webhook is active. That case is ignored here, and every other failure is passed to
            ' HandleError.
            If ex.Message.ToString.ToLower.Contains("conflict") Then
                'Do nothing..
            Else
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End If
        End Try
        If wResp IsNot Nothing Then
            sReader = New System.IO.StreamReader(wResp.GetResponseStream)
            r = sReader.ReadToEnd()
            sReader.Close()
            wResp.Close()
        Else
            ' No answer (conflict, network): read as no update waiting, so the polling starts all the same.
            r = "{""ok"":true,""result"":[]}"
        End If

        ' Only an empty result sets txturl here. Any other reply leaves it for Message to build
        ' from the update_id found in r.
        If r = "{""ok"":true,""result"":[]}" Then
            txturl = url
        End If
        With CekMsg
            ' A background thread does not keep the process alive after the last foreground thread
            ' ends.
            .IsBackground = True
            .Start()
        End With
    End Sub
    ''' <summary>
    ''' Runs for the life of the process. Message is called only while ReadMsg is True, so the
    ''' passes never overlap.
    ''' </summary>
    Private Sub AutoCekMsg()
        While True
            If ReadMsg Then Message()
        End While
    End Sub

    ''' <summary>
    ''' One polling pass. It parses the update held in r, acts on it, sends at most one queued
    ''' message, then fetches the next getUpdates reply into r for the following pass.
    ''' </summary>
    Private Sub Message()
        ReadMsg = False
        ' No update is waiting. Poll the plain URL again with no offset, and clear uid and msg so
        ' nothing below acts on stale values.
        If r = "{""ok"":true,""result"":[]}" Then
            txturl = url
            uid = Nothing
            msg = Nothing
        Else
            If r.Contains("update_id") Then
                ' Plain string splitting, with no JSON parser. DP(1) starts right after the first
                ' "update_id":, so its leading number plus one becomes the offset. For example,
                ' "update_id":5000,... gives b = 5001, and getUpdates?offset=5001 confirms that
                ' update so it is not returned again.
                Dim DP() As String = Split(r, "update_id"":")
                Dim b As String = Val(Left(DP(1), DP(1).IndexOf(","))) + 1
                txturl = My.Settings.Telegram_API & TxtToken & "/getUpdates?offset=" & b

                ' Each piece after the first begins with a sender id. Pieces that contain
                ' TxtBotName are skipped, so the bot's own messages are ignored. The loop keeps
                ' the last match it finds.
                Dim DP1() As String = Split(r, "from"":{""id"":")

                uid = Nothing
                msg = Nothing

                For I As Integer = 0 To UBound(DP1)
                    If Not DP1(I).Contains(TxtBotName) Then
                        If DP1(I).Contains("chat") Then
                            ' uid is the digits up to the first comma, which is the from.id value.
                            ' In a private chat this equals the chat id, which is why SendMsg can
                            ' use it as chat_id.
                            uid = Left(DP1(I), DP1(I).IndexOf(","))
                        End If
                        If DP1(I).Contains("text"":") Then
                            ' Cuts from "text": onward, drops all double quotes and the "text:"
                            ' label, then stops at the first "}". For example, "text":"OMZET
                            ' HARIAN"}} becomes OMZET HARIAN. Text that itself contains quotes or
                            ' "}" comes out changed or shortened.
                            msg = DP1(I).Remove(0, DP1(I).IndexOf("text"":"))
                            msg = msg.Replace("""", "").Replace("text:", "")
                            msg = Left(msg, msg.IndexOf("}"))
                        End If
                    End If
                Next
                ' An update needs both a sender and a text to be handled. Updates without text,
                ' such as photos, fall through to the queue step.
                If uid <> Nothing And msg <> Nothing Then
                    ' Registration runs before the registered-chat check below. A chat registered
                    ' here is therefore answered in the same pass.
                    If RegisterNew Then

                        Try
                            Dim c As New SqlClient.SqlCommand
                            With c
                                .CommandText = "Select * From Telegram_Registered WHERE Chat_ID=@Chat_ID"
                                .Parameters.AddWithValue("@Chat_ID", uid)
                            End With
                            Dim Rdr As SqlClient.SqlDataReader = SQL_Safe.ExecuteReaderSafe(c)
                            If Rdr.Read Then
                                ' MsgBox runs on the polling thread and blocks this pass,
                                ' including the queue and the next poll, until the operator closes
                                ' it.
                                MsgBox("User ID Sudah Terdaftar", MsgBoxStyle.Information)
                            Else
                                Dim cmdInsert As New SqlClient.SqlCommand
                                With cmdInsert
                                    .CommandText = "INSERT INTO Telegram_Registered VALUES(@Chat_ID,@Nama)"
                                    .Parameters.AddWithValue("@Chat_ID", uid)
                                    .Parameters.AddWithValue("@Nama", msg)
                                    SQL_Safe.ExecuteNonQuerySafe(cmdInsert, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                                End With
                                MsgBox("User ID Brhasil Didaftarkan", MsgBoxStyle.Information)
                            End If
                            Rdr.Close()
                        Catch Ex As Exception
                            HandleError(Ex, "N/A (Handled by Global)", "", True)
                        End Try

                        ' Cleared on every path, including after an error, so each request
                        ' registers at most one chat.
                        RegisterNew = False
                    End If

                    ' Only a registered chat (Telegram_Registered, as RegisterNew fills it) is answered.
                    Dim cmdChat As New SqlClient.SqlCommand("SELECT COUNT(*) FROM Telegram_Registered WHERE Chat_ID=@Chat_ID")
                    cmdChat.Parameters.AddWithValue("@Chat_ID", uid)
                    ' An unregistered chat gets no reply and changes no flag, but the queue step
                    ' and the next poll below still run.
                    If CInt(SQL_Safe.ExecuteScalarSafe(cmdChat)) > 0 Then
                    ' Checked before the command matching below. The DEPOSIT text itself arms
                    ' Jurnaling only afterwards, so it is never read as an amount.
                    If Jurnaling Then
                        Try
                            Nominal = Convert.ToDouble(msg)
                            AutomatedJurnal()
                            Jurnaling = False
                        Catch ex As Exception
                            SEND_Telegram(uid, "Nominal Salah :" & ex.Message & "(" & msg & ")", "", "", "")
                            ' The flag is cleared on failure too, so a wrong amount needs a new
                            ' DEPOSIT command.
                            Jurnaling = False
                        End Try
                    End If

                    ' Any text counts as the answer. "YES" or "Y", trimmed and in any case,
                    ' approves. Anything else refuses, including a menu command, and that command
                    ' is also run by the checks below.
                    If Otorisasi Then
                        ' The form that asked (Verification, Customer_Member, Point_Use_List, Penggunaan_Stock) polls
                        ' Telegram_Inbox for the reply.
                        Dim cmdInbox As New SqlClient.SqlCommand("INSERT INTO Telegram_Inbox (NoTrx,Tipe,Pesan,Tanggal) VALUES(@NoTrx,@Tipe,@Pesan,@Tanggal)")
                        cmdInbox.Parameters.AddWithValue("@NoTrx", OtorisasiNoTrx)
                        cmdInbox.Parameters.AddWithValue("@Tipe", OtorisasiTipe)
                        cmdInbox.Parameters.AddWithValue("@Pesan", msg)
                        cmdInbox.Parameters.AddWithValue("@Tanggal", FormatInsertTanggal(Now))
                        SQL_Safe.ExecuteNonQuerySafe(cmdInbox, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                        If msg.Trim.ToUpper = "YES" Or msg.Trim.ToUpper = "Y" Then
                            Otorizhed = True
                            UnOtorizhed = False
                        Else
                            Otorizhed = False
                            UnOtorizhed = True
                        End If
                        Otorisasi = False
                    End If

                    ' Same reply rule as Otorisasi, applied to the separate Piutang flags.
                    If OtorisasiPiutang Then
                        If msg.Trim.ToUpper = "YES" Or msg.Trim.ToUpper = "Y" Then
                            OtorizhedPiutang = True
                            UnOtorizhedPiutang = False
                        Else
                            OtorizhedPiutang = False
                            UnOtorizhedPiutang = True
                        End If
                        OtorisasiPiutang = False
                    End If

                    ' Matching uses Contains rather than equality, and the first branch that
                    ' matches wins. For example, "cek omzet harian" hits "CEK" and gets the
                    ' summary, not the daily table.
                    If msg.ToUpper.Contains("SUMARIES") Or msg.ToUpper.Contains("CEK") Then
                        GET_Summaries()
                        SEND_Telegram(uid, Sumaries, "Default", "", "")
                    ElseIf msg.ToUpper.Contains("OMZET HARIAN") Then
                        GET_OMZETHARIAN()
                        SEND_Telegram(uid, OmzetHarian, "Default", "", "")
                    ElseIf msg.ToUpper.Contains("OMZET BULANAN") Then
                        GET_OMZETBULANAN()
                        SEND_Telegram(uid, OmzetBulanan, "Default", "", "")
                    ElseIf msg.ToUpper.Contains("DEPOSIT") Then
                        ' Only sends a prompt and arms Jurnaling. The amount arrives in a later
                        ' pass.
                        SEND_Telegram(uid, "Input Nominal", "", "", "")
                        Jurnaling = True
                    End If
                    End If
                End If
            End If
        End If

        ' Selects queue rows whose waktu falls on today's date, so rows dated on other days are
        ' never picked. With no ORDER BY, Rows(0) is whichever row the server returns first, and
        ' only that one row is sent in each pass.
        Dim dtQueue As New DataTable, daQueue As New SqlClient.SqlDataAdapter("select*from Telegram_queue where day(waktu)='" & Now.Day & "' and month(waktu)='" & Now.Month & "' and year(waktu)='" & Now.Year & "'", CONN.Open)
        daQueue.Fill(dtQueue)
        If dtQueue.Rows.Count > 0 Then
            Dim RKM As String = dtQueue.Rows(0).Item("RKM").ToString

            ' A YesNo row attaches the YES/NO keyboard and records its NoTrx and Tipe, so the next
            ' reply is filed under them. A second YesNo row sent before a reply arrives replaces
            ' both values.
            If RKM = "YesNo" Then
                ' The text is wrapped in triple backticks, which Markdown parse mode shows as a
                ' preformatted block. This keeps space-padded columns aligned.
                SendMsg(dtQueue.Rows(0).Item("tujuan").ToString, "``` " & dtQueue.Rows(0).Item("pesan").ToString & "```", RKM_YesNo)
                Otorisasi = True
                OtorisasiNoTrx = dtQueue.Rows(0).Item("NoTrx").ToString
                OtorisasiTipe = dtQueue.Rows(0).Item("Tipe").ToString
            Else
                SendMsg(dtQueue.Rows(0).Item("tujuan").ToString, "``` " & dtQueue.Rows(0).Item("pesan").ToString & "```", RKM_Default)
            End If

            ' The row is deleted after sending whatever the outcome, because SendMsg catches its
            ' own errors. A failed send is therefore not retried.
            With cm
                .CommandText = "delete FROM Telegram_queue where id=@id"
                .Parameters.Clear()
                .Parameters.AddWithValue("@id", dtQueue.Rows(0).Item("id").ToString)
                SQL_Safe.ExecuteNonQuerySafe(cm, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
        End If
        ' txturl is still Nothing when r held neither an empty result nor an update_id.
        If txturl = Nothing Then
            MsgBox("URL Empty : Periksa kembali token Anda")
        End If
        'Membuat respon
        Dim respReader As System.IO.StreamReader
        Dim respReq As System.Net.WebRequest
        Dim respResp As System.Net.WebResponse

        ' Fetches the next updates into r. If this call fails, execution jumps to down, r keeps
        ' its current content, and the next pass parses that content again.
        respReq = System.Net.WebRequest.Create(txturl)

        Try
            respResp = respReq.GetResponse
        Catch ex As Exception
            GoTo down
        End Try
        'Mendapatkan respon dari telegram (Bentuknya json, sesuaikan dengan kebutuhan anda)
        respReader = New System.IO.StreamReader(respResp.GetResponseStream)
        r = respReader.ReadToEnd()
down:
        ' Reached on every path, including the jump from the failed request, so AutoCekMsg always
        ' gets its next pass.
        ReadMsg = True
    End Sub

    ''' <summary>
    ''' Sends by an HTTP GET. ChatID, MsgText and RKM are placed into the query string as given. RKM
    ''' is already percent-encoded, but MsgText is not encoded here.
    ''' </summary>
    Private Sub SendMsg(ByVal ChatID As String, ByVal MsgText As String, ByVal RKM As String)
        Dim respReader As System.IO.StreamReader
        Dim respReq As System.Net.WebRequest = System.Net.WebRequest.Create(My.Settings.Telegram_API & TxtToken & "/sendMessage?chat_id=" & ChatID & "&text=" & MsgText & "&parse_mode=markdown&reply_markup=" & RKM & "")
        Try
            Dim respResp As System.Net.WebResponse = respReq.GetResponse
            respReader = New System.IO.StreamReader(respResp.GetResponseStream)
            ' The reply overwrites the shared r. The getUpdates call at the end of Message
            ' replaces it again when that call succeeds.
            r = respReader.ReadToEnd()
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Builds today's sales summary into Sumaries, which the SUMARIES/CEK command sends. Any error
    ''' falls into the empty catch and leaves the previous Sumaries text unchanged.
    ''' </summary>
    Public Sub GET_Summaries()
        Dim cmd As New SqlClient.SqlCommand
        Dim Rdr As SqlClient.SqlDataReader
        Dim PO, A, DP As Double
        Dim Laba, GrossProfit, LabaEXJasa, GrossProfitEx As Double
        Dim Jasa As Double
        Try
            With cmd
                'Total Penjualan
                .CommandText = "SELECT ISNULL(SUM(SubHPP),0) AS HPP, ISNULL(SUM(SubTotal),0) AS Subtotal, ISNULL(SUM(SubDiscount ),0) AS SubDiscount  FROM JualDetail WHERE TglFak BETWEEN '" & Date.Today.Date & " 00:00:00.000' AND '" & Date.Today.Date & " 23:59:59.000'"
            End With
            Rdr = SQL_Safe.ExecuteReaderSafe(cmd)
            If Rdr.Read Then
                PO = Rdr.Item("Subtotal")
                A = Rdr.Item("SubDiscount")
                DP = Rdr.Item("HPP")
                ' Profit is subtotal minus discount minus cost. For example, sales of 1,000,000
                ' with a 50,000 discount and 700,000 HPP give Laba = 250,000.
                Laba = PO - A - DP
            End If
            Rdr.Close()
            With cmd
                'Gross Profit Jasa
                .CommandText = "SELECT ISNULL(SUM(SubTotal),0) AS Jasa  FROM JualDetail WHERE Jenis=1000 AND TglFak BETWEEN '" & Date.Today.Date & " 00:00:00.000' AND '" & Date.Today.Date & " 23:59:59.000'"
            End With
            Rdr = SQL_Safe.ExecuteReaderSafe(cmd)
            If Rdr.Read Then
                ' Jasa sums the subtotal of rows with Jenis=1000, and the whole amount is taken
                ' off profit. Continuing the example, Jasa 100,000 gives LabaEXJasa = 150,000.
                Jasa = Rdr.Item("Jasa")
                LabaEXJasa = Laba - Jasa
            End If
            ' Percentages of sales. In the example, 250,000 / 1,000,000 = 25.00 and 150,000 /
            ' 900,000 = 16.67. With no sales, PO is 0 and the Double division gives NaN instead of
            ' throwing.
            GrossProfit = Laba / PO * 100
            GrossProfitEx = LabaEXJasa / (PO - Jasa) * 100
            Dim TOOL, ADIS, JAS, LABUS, LIEXJAS, PerLAB, PerLEU As String

            TOOL = Format(PO, "###,##0")
            ' Left-pads each value to 9 characters so the colon-aligned lines stay in columns. A
            ' value already longer than 9 is kept as it is.
            If Len(TOOL) < 9 Then TOOL = Space(9 - Len(TOOL)) & TOOL

            ADIS = Format(A, "###,##0")
            If Len(ADIS) < 9 Then ADIS = Space(9 - Len(ADIS)) & ADIS

            JAS = Format(Jasa, "###,##0")
            If Len(JAS) < 9 Then JAS = Space(9 - Len(JAS)) & JAS

            LABUS = Format(Laba, "###,##0")
            If Len(LABUS) < 9 Then LABUS = Space(9 - Len(LABUS)) & LABUS

            LIEXJAS = Format(LabaEXJasa, "###,##0")
            If Len(LIEXJAS) < 9 Then LIEXJAS = Space(9 - Len(LIEXJAS)) & LIEXJAS

            ' The format "###,##0.#0" gives two decimals with group separators, for example 16.67.
            PerLAB = Format(GrossProfit, "###,##0.#0")
            If Len(PerLAB) < 9 Then PerLAB = Space(9 - Len(PerLAB)) & PerLAB

            PerLEU = Format(GrossProfitEx, "###,##0.#0")
            If Len(PerLEU) < 9 Then PerLEU = Space(9 - Len(PerLEU)) & PerLEU

            Sumaries = vbCrLf & "Laporan Penjualan" & vbCrLf &
                Format(Now, "dd.MM.yyyy h:mm tt") & vbCrLf & vbCrLf &
                "Total              : " & TOOL & vbCrLf &
                "Discount           : " & ADIS & vbCrLf &
                "Jasa               : " & JAS & vbCrLf &
                "Laba               : " & LABUS & vbCrLf &
                "Laba Ex Jasa       : " & LIEXJAS & vbCrLf &
                "Persentase         : " & PerLAB & " %" & vbCrLf &
                "Persentase Ex Jasa : " & PerLEU & " %"
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds a month-to-date table with one row per day from the 1st of the month to today,
    ''' amounts in thousands. Iterate counts from the 1st to tomorrow, so on the 15th it gives 15
    ''' rows.
    ''' </summary>
    Private Sub GET_OMZETHARIAN()

        Dim dSps, dLaba, dPersen As Double
        OmzetHarian = vbCrLf & "OMZET HARIAN" & vbCrLf & Format(Fungsi.GetFirstDayOfMonth(Date.Today.Date), "dd-MM-yy") & " SD " & Format(Date.Today.Date, "dd-MM-yy") & " " & vbCrLf & "*Dalam Ribuan Rupiah*" & vbCrLf & "------------------------------" & vbCrLf & "TGL       SALES    LABA     % " & vbCrLf & "------------------------------" & vbCrLf
        Dim Iterate As Integer = DateDiff(DateInterval.Day, Fungsi.GetFirstDayOfMonth(Date.Today.Date), DateAdd(DateInterval.Day, 1, Date.Today.Date))
        For I As Integer = 1 To Iterate
            System.Windows.Forms.Application.DoEvents()
            Dim Hr, TSls, TLbs, TPrs As String
            Dim cmd As New SqlClient.SqlCommand
            Dim TglFak As Date = DateAdd(DateInterval.Day, I - 1, Fungsi.GetFirstDayOfMonth(Date.Today.Date))

            Dim Lbh As Double
            With cmd
                ' Lbh takes MAX(Disc_Akhir) per NoFaktur, so each invoice's closing discount
                ' counts once however many detail rows the invoice has, then sums those values for
                ' the day.
                .CommandText = "Select ISNULL(SUM(d.Disc_Akhir),0) FROM (SELECT NoFaktur,MAX(Disc_Akhir) AS Disc_Akhir FROM Jual_Head_Detail WHERE TglFaktur >= '" & TglFak.ToString("yyyy-MM-dd") & "' AND TglFaktur < '" & TglFak.Date.AddDays(1).ToString("yyyy-MM-dd") & "' GROUP BY NoFaktur) d"

            End With
            Try
                ' Uses the shared GlobalVariable.Reader. A failed read counts as no closing
                ' discount.
                GlobalVariable.Reader = SQL_Safe.ExecuteReaderSafe(cmd)
                If GlobalVariable.Reader.Read Then
                    Lbh = GlobalVariable.Reader.GetValue(0)
                Else
                    Lbh = 0
                End If
            Catch ex As Exception
                Lbh = 0
            End Try
            cmd = New SqlClient.SqlCommand
            TglFak = DateAdd(DateInterval.Day, I - 1, Fungsi.GetFirstDayOfMonth(Date.Today.Date))
            With cmd
                ' The Date is turned into text with the current culture's default format, so the
                ' filter relies on SQL Server reading that format as the same date.
                .CommandText = "Select SUM(SubTotal),SUM(SubHPP),SUM(SubDiscount) FROM Jual_Head_Detail WHERE TglFak BETWEEN '" & TglFak & "' AND '" & TglFak & " 23:59:59'"
            End With
            Dim Sales, Hpp, Diskon, Prc As Double
            Try
                GlobalVariable.Reader = SQL_Safe.ExecuteReaderSafe(cmd)
                If GlobalVariable.Reader.Read Then
                    Sales = GlobalVariable.Reader.GetValue(0)
                    Hpp = GlobalVariable.Reader.GetValue(1)
                    ' Diskon adds the invoice closing discounts to the line discounts. For
                    ' example, Sales 2,000,000, Hpp 1,400,000, line discount 50,000 and Lbh 50,000
                    ' give Diskon 100,000 and Prc = 500,000 / 1,900,000 * 100 = 26.32. A day with
                    ' no rows makes SUM return NULL, the conversion to Double throws, and the
                    ' catch zeroes the row.
                    Diskon = GlobalVariable.Reader.GetValue(2) + Lbh
                    Prc = (Sales - Hpp - Diskon) / (Sales - Diskon) * 100
                Else
                    Sales = 0
                    Hpp = 0
                    Diskon = 0
                    Prc = 0
                End If
            Catch ex As Exception
                Sales = 0
                Hpp = 0
                Diskon = 0
                Prc = 0
            End Try
            ' Running totals for the footer line. dPersen adds up the daily percentages.
            dSps += Sales - Diskon
            dLaba += Sales - Diskon - Hpp
            dPersen += Prc
            Hr = I.ToString
            If Len(Hr) < 3 Then Hr = Space(3 - Len(Hr)) & Hr
            ' Divides by 1000 to match the "Dalam Ribuan Rupiah" heading. The widths 3 + 12 + 8 +
            ' 7 add up to the 30-character header.
            TSls = Format((Sales - Diskon) / 1000, "###,##0")
            If Len(TSls) < 12 Then TSls = Space(12 - Len(TSls)) & TSls

            TLbs = Format((Sales - Diskon - Hpp) / 1000, "###,##0")
            If Len(TLbs) < 8 Then TLbs = Space(8 - Len(TLbs)) & TLbs

            TPrs = Format(Prc, "###,##0.#0")
            If Len(TPrs) < 7 Then TPrs = Space(7 - Len(TPrs)) & TPrs
            OmzetHarian += Hr & TSls & TLbs & TPrs & vbCrLf
        Next
        ' The footer percentage is a plain average of the daily percentages, counting zero days.
        ' Days at 20% and 0% give 10.00, not profit over total sales.
        dPersen = dPersen / Iterate

        Dim StSea As String = Format(dSps / 1000, "###,##0")
        If Len(StSea) < 12 Then StSea = Space(12 - Len(StSea)) & StSea
        Dim StLab As String = Format(dLaba / 1000, "###,##0")
        If Len(StLab) < 8 Then StLab = Space(8 - Len(StLab)) & StLab
        Dim StNom As String = Format(dPersen, "###,##0.#0")
        If Len(StNom) < 7 Then StNom = Space(7 - Len(StNom)) & StNom

        ' The footer starts with three spaces in place of the day column so its figures line up
        ' under the rows.
        OmzetHarian += "------------------------------" & vbCrLf & "   " & StSea & StLab & StNom & vbCrLf
    End Sub
    ''' <summary>
    ''' Same table layout for the twelve months of the current year. Months after the current one
    ''' come out as zero rows.
    ''' </summary>
    Private Sub GET_OMZETBULANAN()
        Dim dSps, dLaba, dPersen As Double
        Dim Tahun As String = Format(Date.Today.Date, "yyyy")
        OmzetBulanan = vbCrLf & "OMZET BULANAN" & vbCrLf & "Tahun " & Tahun & vbCrLf & "*Dalam Ribuan Rupiah*" & vbCrLf & "------------------------------" & vbCrLf & "BLN       SALES    LABA     % " & vbCrLf & "------------------------------" & vbCrLf
        For I As Integer = 1 To 12
            System.Windows.Forms.Application.DoEvents()
            Dim Hr, TSls, TLbs, TPrs As String
            Dim cmd As New SqlClient.SqlCommand
            Dim TglAw, TglAk As Date
            ' The month's first and last days come from Fungsi, starting from a "yyyy-M-1" text
            ' turned into a date by CDate.
            TglAw = Fungsi.GetFirstDayOfMonth(CDate(Tahun & "-" & I & "-1"))
            TglAk = Fungsi.GetLastDayOfMonth(CDate(Tahun & "-" & I & "-1"))
            Dim Lbh As Double
            With cmd
                'earningless = Sum(disc_akhir)
                .CommandText = "Select ISNULL(SUM(d.Disc_Akhir),0) FROM (SELECT NoFaktur,MAX(Disc_Akhir) AS Disc_Akhir FROM Jual_Head_Detail WHERE TglFaktur >= '" & TglAw.ToString("yyyy-MM-dd") & "' AND TglFaktur < '" & TglAk.Date.AddDays(1).ToString("yyyy-MM-dd") & "' GROUP BY NoFaktur) d"

            End With

            Try
                GlobalVariable.Reader = SQL_Safe.ExecuteReaderSafe(cmd)
                If GlobalVariable.Reader.Read Then
                    Lbh = GlobalVariable.Reader.GetValue(0)
                Else
                    Lbh = 0
                End If
            Catch ex As Exception
                Lbh = 0
            End Try

            cmd = New SqlClient.SqlCommand
            TglAw = Fungsi.GetFirstDayOfMonth(CDate(Tahun & "-" & I & "-1"))
            TglAk = Fungsi.GetLastDayOfMonth(CDate(Tahun & "-" & I & "-1"))
            With cmd
                ' The upper bound adds 23:59:59 to the last day, so sales on that whole day are
                ' included.
                .CommandText = "Select SUM(SubTotal),SUM(SubHPP),SUM(SubDiscount) FROM Jual_Head_Detail WHERE TglFak BETWEEN '" & TglAw & "' AND '" & TglAk & " 23:59:59'"
            End With
            Dim Sales, Hpp, Diskon, Prc As Double
            Try
                GlobalVariable.Reader = SQL_Safe.ExecuteReaderSafe(cmd)
                If GlobalVariable.Reader.Read Then
                    Sales = GlobalVariable.Reader.GetValue(0)
                    Hpp = GlobalVariable.Reader.GetValue(1)
                    Diskon = GlobalVariable.Reader.GetValue(2) + Lbh
                    Prc = (Sales - Hpp - Diskon) / (Sales - Diskon) * 100
                Else
                    Sales = 0
                    Hpp = 0
                    Diskon = 0
                    Prc = 0
                End If
            Catch ex As Exception
                Sales = 0
                Hpp = 0
                Diskon = 0
                Prc = 0
            End Try
            dSps += Sales - Diskon
            dLaba += Sales - Diskon - Hpp
            dPersen += Prc
            Hr = I.ToString
            If Len(Hr) < 3 Then Hr = Space(3 - Len(Hr)) & Hr
            TSls = Format((Sales - Diskon) / 1000, "###,##0")
            If Len(TSls) < 12 Then TSls = Space(12 - Len(TSls)) & TSls

            TLbs = Format((Sales - Diskon - Hpp) / 1000, "###,##0")
            If Len(TLbs) < 8 Then TLbs = Space(8 - Len(TLbs)) & TLbs

            TPrs = Format(Prc, "###,##0.#0")
            If Len(TPrs) < 7 Then TPrs = Space(7 - Len(TPrs)) & TPrs
            OmzetBulanan += Hr & TSls & TLbs & TPrs & vbCrLf
        Next
        ' Averages over all 12 months, so months not yet reached pull the footer percentage down.
        dPersen = dPersen / 12
        Dim StSea As String = Format(dSps / 1000, "###,##0")
        If Len(StSea) < 12 Then StSea = Space(12 - Len(StSea)) & StSea
        Dim StLab As String = Format(dLaba / 1000, "###,##0")
        If Len(StLab) < 8 Then StLab = Space(8 - Len(StLab)) & StLab
        Dim StNom As String = Format(dPersen, "###,##0.#0")
        If Len(StNom) < 7 Then StNom = Space(7 - Len(StNom)) & StNom

        OmzetBulanan += "------------------------------" & vbCrLf & "   " & StSea & StLab & StNom & vbCrLf
    End Sub

    ''' <summary>
    ''' The journal number made by GET_INS_NUM and read by INS_Detail. The two must run in that
    ''' order, which AutomatedJurnal keeps.
    ''' </summary>
    Private strID As String
    ''' <summary>
    ''' Posts a deposit of Nominal as one journal header followed by two detail lines.
    ''' </summary>
    Private Sub AutomatedJurnal()
        GET_INS_NUM()
        INS_Detail()
    End Sub
    Public Sub GET_INS_NUM()
        Dim num As Integer
        ' Finds today's highest No_Trx for this terminal by searching for Terminal_ID followed by
        ' the date as yyMMdd.
        Dim GETnumcmd5 As New SqlClient.SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM Jurnal_Head WHERE No_Trx  LIKE '%" & My.Settings.Terminal_ID & Format(Date.Today.Date, "yyMMdd") & "%'", CONN.Open)
        Dim numstr5 As Object
        numstr5 = GETnumcmd5.ExecuteScalar

        ' MAX over no rows returns NULL, which ExecuteScalar gives as DBNull, so the first number
        ' of the day is 1001.
        If numstr5 Is DBNull.Value Then
            num = 1001
        Else
            strID = numstr5
            ' Drops the first 8 characters and parses the rest, so the prefix of Terminal_ID plus
            ' the 6-digit date must be 8 characters long. For example, a prefix followed by 1007
            ' gives 1008. MAX compares strings, which matches numeric order only while the suffix
            ' stays 4 digits.
            num = CInt(strID.Remove(0, 8))
            num = num + 1
        End If
        strID = My.Settings.Terminal_ID & Format(Date.Today.Date, "yyMMdd") & num.ToString

        ' The header goes into GlobalVariable.cmdJurnal_Head with type JUM and today's date
        ' without a time.
        GlobalVariable.cmdJurnal_Head = New SqlClient.SqlCommand
        With GlobalVariable.cmdJurnal_Head
            .CommandText = "Insert Into Jurnal_Head (No_Trx,Tanggal,Jenis_Trx,Nominal) VALUES(@No_Trx,@Tgl,@Jenis,@Nominal)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", strID)
            .Parameters.AddWithValue("@Tgl", Date.Today.Date)
            .Parameters.AddWithValue("@Jenis", "JUM")
            .Parameters.AddWithValue("@Nominal", Nominal)
            Try
                SQL_Safe.ExecuteNonQuerySafe(GlobalVariable.cmdJurnal_Head, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With

    End Sub
    ''' <summary>
    ''' One command is reused for both lines. The debit line (Idx 1) and the credit line (Idx 2)
    ''' both carry Nominal, so the journal balances.
    ''' </summary>
    Public Sub INS_Detail()
        Dim cmdDetail = New SqlClient.SqlCommand
        With cmdDetail
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", strID)
            .Parameters.AddWithValue("@Tanggal", Date.Today.Date)
            .Parameters.AddWithValue("@IdxD", 1)
            .Parameters.AddWithValue("@IdxK", 2)
            .Parameters.AddWithValue("@KodeAkunD", "1111031004")  'Persediaan 
            .Parameters.AddWithValue("@NamaAkunD", "Persediaan PPOB Nusantara")  'Persediaan 
            .Parameters.AddWithValue("@KodeAkunK", "1111011001") 'Kas
            .Parameters.AddWithValue("@NamaAkunK", "Kas Kasir") 'Kas
            .Parameters.AddWithValue("@Nominal", Convert.ToDecimal(Nominal))
            .Parameters.AddWithValue("@Nol", 0)
            .Parameters.AddWithValue("@Keterangan", "DEPOSIT")
            Try
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES(@No_Trx,@Tanggal,@IdxD,@KodeAkunD,@NamaAkunD,@Nominal,@Nol,@Keterangan)"
                SQL_Safe.ExecuteNonQuerySafe(cmdDetail, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES(@No_Trx,@Tanggal,@IdxK,@KodeAkunK,@NamaAkunK,@Nol,@Nominal,@Keterangan)"
                SQL_Safe.ExecuteNonQuerySafe(cmdDetail, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                ' The confirmation goes to uid, the chat that sent the amount. If the first insert
                ' fails, the second is skipped, the error text is sent instead, and the header row
                ' written by GET_INS_NUM remains.
                SEND_Telegram(uid, "Deposit Sukses", "", "", "")
            Catch ex As Exception
                SEND_Telegram(uid, ex.Message, "", "", "")
            End Try
        End With
    End Sub
End Module
