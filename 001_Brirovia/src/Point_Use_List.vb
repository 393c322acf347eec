' Lists point-redemption transactions for a date range and starts new ones, with optional approval
' over Telegram. A member code entered in txtKode goes through CEK_Customer, which fills txtPoint
' and Saldo_Piutang. btnNew_Click then checks the balance and whether any gift is affordable.
' After that it either opens the Point_Use form directly through ProsesTrx, or sends approval
' requests and lets TimerBlink poll Telegram_Inbox until a reply arrives. Deleting a row gives the
' member's points to the shared point routines and then removes detail, head and journal rows,
' keyed by grid columns 0 and 3 of the current row. The shared Reader, command variables and
' Telegram flags are module state used across these methods.
Imports System.Data.SqlClient
Imports EpsonStatusAPI
Imports Newtonsoft.Json
Imports System.Web
Imports System.Timers

Public Class Point_Use_List
    Public Penggunaan_BB_State As String
    ''' <summary>
    ''' Holds the Saldo of the member last found by CEK_Customer; btnNew_Click is its only reader
    ''' here.
    ''' </summary>
    Dim Saldo_Piutang As Double = 0
    ''' <summary>
    ''' Request text last built by Otorisasi_Telegram; the same text goes to every registered
    ''' recipient.
    ''' </summary>
    Public ReqText As String

    ''' <summary>
    ''' Loads dtPStockHead from whatever query text strSQLPStockHead holds at the time, so callers
    ''' must set that text first, as btnRefresh_Click does.
    ''' </summary>
    Public Sub SELECT_PStockHead()
        Try
            DTCreate(strSQLPStockHead, dtPStockHead)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try


    End Sub

    Public Sub DGX_PStockHead()
        With DGX
            .DataSource = dtPStockHead
        End With
    End Sub

    ''' <summary>
    ''' Deletes the head row whose NoTrx is in column 0 of the current grid row, and opens and
    ''' closes the shared CONN itself rather than going through ExecuteNonQuerySafe.
    ''' </summary>
    Public Sub DEL_PStockHead()

        Dim cmdPStockHead As New SqlCommand
        With cmdPStockHead
            .CommandText = "DELETE FROM PStockHead WHERE NoTrx=@NoTrx"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoTrx", DGX.Item(0, DGX.CurrentRow.Index).Value)
        End With
        Try
            ' Run directly: ExecuteNonQuerySafe reports a failure itself and never throws.
            cmdPStockHead.Connection = CONN.Open
            cmdPStockHead.ExecuteNonQuery()
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
            Exit Sub
        Finally
            CONN.Close()
        End Try

        ' This runs after the Try only when the delete succeeded.
        Uploader_INS("PStockHead", "NoTrx", DGX.Item(0, DGX.CurrentRow.Index).Value, "Delete", "", "")
    End Sub

    ''' <summary>
    ''' Deletes every detail line of the current row's NoTrx. Uploader_INS at the end runs whether
    ''' or not the delete raised, because the Catch does not leave the method.
    ''' </summary>
    Public Sub DEL_PStockDetail()

        Dim cmdPStockDetail As New SqlCommand

        With cmdPStockDetail
            .CommandText = "DELETE FROM PStockDetail WHERE NoTrx=@NoTrx"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoTrx", DGX.Item(0, DGX.CurrentRow.Index).Value)
        End With
        Try
            ExecuteNonQuerySafe(cmdPStockDetail, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        Uploader_INS("PStockDetail", "NoTrx", DGX.Item(0, DGX.CurrentRow.Index).Value, "Delete", "", "")
    End Sub


    ''' <summary>
    ''' Puts the Penggunaan_Stock form into Edit mode and copies the current row's number, date,
    ''' grand total and journal number into it. Column 3 is the same value the journal methods use
    ''' as No_Trx.
    ''' </summary>
    Public Sub DGX_to_TEXT()

        With Penggunaan_Stock
            .Jenis_Penggunaan_BB = "Edit"
            .txtNoTrx.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
            .dtTanggal.Text = DGX.Item(1, DGX.CurrentRow.Index).Value
            .txtGrandTotal.Text = Format(CDec(DGX.Item(2, DGX.CurrentRow.Index).Value), "###,##0.#0")
            .txtJurnal_ID.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
        End With
    End Sub

    ''' <summary>
    ''' Copies the selected transaction's lines from PStock_Detail into PStockDetailTemp. The source
    ''' column Nama lands in NamaBarang, and DISTINCT keeps fully identical source rows from being
    ''' inserted twice.
    ''' </summary>
    Public Sub Detail_to_DetailTemp()
        cmdPStockDetailTemp = New SqlCommand

        With cmdPStockDetailTemp
            .CommandText = "INSERT INTO PStockDetailTemp(NoTrx,Idx,Tanggal,KodeBarang,NamaBarang,HPP,Qty,SubTotal,UserID,Lokasi) " & _
                           "SELECT DISTINCT NoTrx,Idx,Tanggal,KodeBarang,Nama,HPP,Qty,SubTotal,UserID,Lokasi FROM PStock_Detail " & _
                           "WHERE NoTrx=@NoTrx"
            .Parameters.AddWithValue("@NoTrx", DGX.Item(0, DGX.CurrentRow.Index).Value)
        End With
        Try
            ExecuteNonQuerySafe(cmdPStockDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

    End Sub

    ''' <summary>
    ''' Formats columns purely by position, so the grid needs at least four columns and the column
    ''' order of the PStockHead query decides which column gets which width and format. It must run
    ''' after the grid is bound, as btnRefresh_Click orders it.
    ''' </summary>
    Public Sub FORMAT_DGX()
        With DGX
            ' Cells can be changed only from code, so the user cannot type into the list.
            .EditMode = DataGridViewEditMode.EditProgrammatically
            ' Alternate rows take the form's BackColor, which the Load handler sets from the style
            ' setting.
            .AlternatingRowsDefaultCellStyle.BackColor = BackColor

            .Columns(0).Width = 80
            .Columns(1).Width = 60

            With .Columns(2)
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With

            .Columns(3).Width = 70

        End With
    End Sub

    ''' <summary>
    ''' Looks up txtKode in Customer_Detail and uses only the first matching row. When no row is
    ''' found, it clears the points and zeroes the balance but leaves name and address as they were.
    ''' </summary>
    Public Sub CEK_Customer()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "Select * From Customer_Detail WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKode.Text)
        End With
        Try
            Reader = ExecuteReaderSafe(cmd)

            If Reader.Read Then
                txtNama.Text = Reader("Nama")
                txtAlamat.Text = Reader("Alamat")
                ' For example, 12345.6 is shown as "12,345". CDbl reads this text back later, so
                ' the grouping must parse under the current culture.
                txtPoint.Text = Format(Math.Floor(CDec(Reader("Point"))), "###,##0")
                Saldo_Piutang = Reader("Saldo")

            Else
                txtPoint.Text = ""
                Saldo_Piutang = 0
                MsgBox("Member/Customer Tidak Terdaftar", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        ' Runs after success, a miss or a handled error, so the next typed or scanned code
        ' replaces the old one.
        txtKode.SelectAll()
    End Sub


    ''' <summary>
    ''' Sets the shared Posted flag from the journal whose No_Trx is in column 3. With several rows
    ''' the last one read wins; with none, Posted keeps its previous value.
    ''' </summary>
    Public Sub CEK_Posted()

        cmdJurnal_Head = New SqlCommand

        With cmdJurnal_Head
            .CommandText = "Select (Posted) From Jurnal_Head Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", DGX.Item(3, DGX.CurrentRow.Index).Value)

        End With


        Try
            Reader = ExecuteReaderSafe(cmdJurnal_Head)

            While Reader.Read
                Posted = Reader.GetBoolean(0)
            End While

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try


    End Sub

    ''' <summary>
    ''' Removes the journal head of the current row, matched on the journal number in grid column 3.
    ''' </summary>
    Public Sub DELETE_HEAD_JURNAL()
        cmdJurnal_Head = New SqlCommand


        With cmdJurnal_Head
            .CommandText = "Delete From Jurnal_Head Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", DGX.Item(3, DGX.CurrentRow.Index).Value)
        End With

        Try
            ExecuteNonQuerySafe(cmdJurnal_Head, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

    End Sub

    ''' <summary>
    ''' Removes every journal detail line with the same journal number from column 3.
    ''' </summary>
    Public Sub DELETE_DETAIL_JURNAL()
        cmdJurnal_Detail = New SqlCommand


        With cmdJurnal_Detail
            .CommandText = "Delete From Jurnal_Detail Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", DGX.Item(3, DGX.CurrentRow.Index).Value)
        End With

        Try
            ExecuteNonQuerySafe(cmdJurnal_Detail, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

    End Sub


    ''' <summary>
    ''' Asks for approval of a point exchange for the member in txtKode, after ReadOtorisasi has
    ''' been called for that code and the type TukarPoint.
    ''' </summary>
    Public Sub Otorisasi_Telegram()
        ReadOtorisasi(txtKode.Text, "TukarPoint")

        ' When exactly one flag is already set, an answer is known and no new request is sent. The
        ' timer acts on it.
        If (Telegram_Autorizhed = True And Telegram_UnAutorizhed = False) Or (Telegram_Autorizhed = False And Telegram_UnAutorizhed = True) Then
            TimerBlink.Start()
        Else
            ' The message carries today's date, the current time, the member name, the displayed
            ' points and the cashier name.
            ReqText = "PERMINTAAN TRANSAKSI TUKAR POINT" & vbCrLf & " " & Date.Today.Date & " " & FormatDateTime(Now, DateFormat.LongTime) & " " & vbCrLf & vbCrLf &
                       " Member     : " & txtNama.Text & vbCrLf &
                       " Point      : " & txtPoint.Text & vbCrLf &
                       " Kasir      : " & User_Name & vbCrLf


            ' With no registered recipients nothing is sent and no polling starts.
            If dtTelegram_Registered.Rows.Count <= 0 Then
                MsgBox("Penerima Telegram Tidak Ada. Silahkan Buka Brirovia Bot, Kemudian Klik Daftar Penerima", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' Column 0 of each registered row is the recipient. The member code is sent as the
            ' transaction key so that TimerBlink_Tick can match the reply in Telegram_Inbox by
            ' NoTrx and type.
            For Each dataRow As DataRow In dtTelegram_Registered.Rows()
                SEND_Telegram(dataRow(0), ReqText, "YesNo", txtKode.Text, "TukarPoint")
            Next
            ' Polling starts only after every request has been sent.
            TimerBlink.Start()


        End If


    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        ' Only head rows with a non-empty Customer are listed, which limits the grid to point
        ' transactions. The range comes from the text of the two date pickers.
        strSQLPStockHead = "Select * From PStockHead Where Tanggal BETWEEN '" & dtDari.Text & "' AND '" & dtSampai.Text & "' AND Customer<>''"
        ' Load, bind, then format: FORMAT_DGX needs the columns the binding creates.
        SELECT_PStockHead()
        DGX_PStockHead()
        FORMAT_DGX()
    End Sub

    ''' <summary>
    ''' On Delete, the row is refused if CekLock is true for its date or Editing is off. After
    ''' confirmation, the member's Point row is read and the transaction's Point_Used is passed as
    ''' Point_Added to Hitung_Point_Bertambah and Update_Point.
    ''' </summary>
    Private Sub DGX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
        If DGX.RowCount < 1 Then Exit Sub
        If e.KeyCode = Keys.Delete Then
            If CekLock(CDate(DGX.Item("Tanggal", DGX.CurrentRow.Index).Value)) Then Exit Sub
            If Editing = True Then
                Msg = MsgBox("Apakah Anda Yakin Akan Menghapus Transaksi Nomor " & DGX.Item(0, DGX.CurrentRow.Index).Value & "?", MsgBoxStyle.YesNo, "Confirm")

                If Msg = vbYes Then

                    Try
                        Dim Cmd As New SqlCommand

                        With Cmd
                            .CommandText = "SELECT * FROM Point WHERE Kode=@Kode"
                            .Parameters.AddWithValue("@Kode", DGX.Item("Customer", DGX.CurrentRow.Index).Value)
                        End With

                        Reader = ExecuteReaderSafe(Cmd)
                        ' With no Point row for the member, the point routines are skipped but the
                        ' deletions below still run.
                        If Reader.Read Then

                            LastPoint = Reader("Point")
                            Point_Conversion_Individual = Reader("Conversion")
                            Point_Kode_C = DGX.Item("Customer", DGX.CurrentRow.Index).Value

                            Point_Added = DGX.Item("Point_Used", DGX.CurrentRow.Index).Value
                            Hitung_Point_Bertambah()
                            Update_Point()

                        End If
                    Catch ex As Exception
                        HandleError(ex, "N/A (Handled by Global)", "", True)
                        ' An error while reading or updating points stops before any row is
                        ' deleted.
                        Exit Sub
                    End Try

                    ' Detail lines go before their head, and journal detail before journal head.
                    ' The refresh then reloads the list without the removed transaction.
                    DEL_PStockDetail()
                    DEL_PStockHead()
                    DELETE_DETAIL_JURNAL()
                    DELETE_HEAD_JURNAL()
                    btnRefresh.PerformClick()

                End If
            Else
                MsgBox("Anda Tidak Memiliki Hak Untuk Melakukan Penghapusan Data.", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub

    Private Sub Penggunaan_BB_List_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Caps the form height to what the MDI parent leaves below the ribbon and above the status
        ' strip, less 30 pixels. For example, a parent of 900, a ribbon of 150 and a strip of 22
        ' give at most 698.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)

        ' Style values 0 to 9 each pick a back color. Any other value keeps the designer color.
        StyleManager.ManagerStyle = My.Settings.Style

        If My.Settings.Style = 0 Then
            Me.BackColor = Color.FromArgb(194, 217, 247)
        End If
        If My.Settings.Style = 1 Then
            Me.BackColor = Color.FromArgb(202, 205, 214)
        End If
        If My.Settings.Style = 2 Then
            Me.BackColor = Color.FromArgb(125, 125, 125)
        End If
        If My.Settings.Style = 3 Then
            Me.BackColor = Color.FromArgb(238, 243, 250)
        End If
        If My.Settings.Style = 4 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 5 Then
            Me.BackColor = Color.FromArgb(207, 221, 238)
        End If
        If My.Settings.Style = 6 Then
            Me.BackColor = Color.FromArgb(211, 211, 211)
        End If
        If My.Settings.Style = 7 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 8 Then
            Me.BackColor = Color.FromArgb(208, 215, 226)
        End If
        If My.Settings.Style = 9 Then
            Me.BackColor = Color.White
        End If

        ' An unlisted theme name leaves the background image unchanged.
        If My.Settings.Theme = "Silver" Then
            Me.BackgroundImage = My.Resources.Silver
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            Me.BackgroundImage = My.Resources.Light_Blue
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            Me.BackgroundImage = My.Resources.Green_Doted
            Me.BackgroundImageLayout = ImageLayout.Tile
        ElseIf My.Settings.Theme = "Pink" Then
            Me.BackgroundImage = My.Resources.Pink
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Yellow" Then
            Me.BackgroundImage = My.Resources.Yellow
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Violet" Then
            Me.BackgroundImage = My.Resources.Violet
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "None" Then
            Me.BackgroundImage = Nothing
        End If

        ' Both pickers start at today, so the first list shows only today's transactions.
        dtDari.Text = Date.Today.Date
        dtSampai.Text = Date.Today.Date
        btnRefresh.PerformClick()


        txtKode.Select()

    End Sub

    ''' <summary>
    ''' Refuses members with a positive balance, then checks that at least one Barang_Point gift
    ''' costs no more than the member's points.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' Saldo_Piutang is set only when CEK_Customer finds a member. Before any lookup it is 0,
        ' and an unknown code resets it to 0.
        If Saldo_Piutang > 0 Then
            MsgBox("Member Masih Memiliki Hutang. Penukaran Point Tidak Bisa Diproses", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Try

            Dim currentPoint As Double
            ' With no member looked up, txtPoint is empty, CDbl raises, and the Catch shows the
            ' no-gift message. Any other failure in this block shows that same message.
            currentPoint = CDbl(txtPoint.Text)

            Dim cmd As New SqlCommand

            With cmd
                .CommandText = "SELECT * FROM Barang_Point WHERE Harga_Point<=@Point"
                ' For example, 12,345 points parses to 12345, so a gift with Harga_Point 10000 is
                ' a match and the flow continues.
                .Parameters.AddWithValue("@Point", currentPoint)
            End With


            Reader = ExecuteReaderSafe(cmd)

            If Reader.Read Then

                ' The setting chooses between Telegram approval and opening the exchange form
                ' straight away.
                If My.Settings.TelegramAutorizeTukarPoint = True Then
                    Otorisasi_Telegram()
                Else
                    ProsesTrx()
                End If

            Else
                MsgBox("Tidak Ada Hadiah Tersedia Dengan Jumlah Point Kurang Dari " & txtPoint.Text & "", MsgBoxStyle.Information)
                Exit Sub
            End If

        Catch ex As System.Exception
            MsgBox("Tidak Ada Hadiah Tersedia Dengan Jumlah Point Kurang Dari " & txtPoint.Text & "", MsgBoxStyle.Information)
        End Try


    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()

    End Sub

    Private Sub AddToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToolStripMenuItem.Click
        btnNew.PerformClick()
    End Sub

    Private Sub txtKode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKode.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKode.Text = "" Then Exit Sub

            CEK_Customer()
        End If
    End Sub

    Private Sub btnCek_Click(sender As Object, e As EventArgs) Handles btnCek.Click
        CEK_Customer()
    End Sub

    Private Sub btnClose_Click_1(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' Printing needs at least two grid rows.
        If DGX.RowCount <= 1 Then Exit Sub

        ReportType = "Penggunaan Point"
        With Reports
            .MdiParent = MDI_Parent
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            .dtDari.Text = dtDari.Value.Date
            ' The end date gets 23:59:59 so that the whole last day is included. The form is shown
            ' before its dates are set and Preview is clicked.
            .dtSampai.Text = dtSampai.Value.Date & " 23:59:59"
            .btnPreview.PerformClick()
        End With

    End Sub

    ''' <summary>
    ''' Each tick toggles the label, which makes it blink, and reads the first Telegram_Inbox row
    ''' for this member code and type TukarPoint. The reply is trimmed and upper-cased: YES or Y
    ''' approves, NO or N rejects, and any other text changes no flag.
    ''' </summary>
    Private Sub TimerBlink_Tick(sender As Object, e As EventArgs) Handles TimerBlink.Tick
        lblTelegramAuthorize.Text = "Menunggu Konfirmasi Via Telegram"

        If lblTelegramAuthorize.Visible = True Then
            lblTelegramAuthorize.Visible = False
        Else
            lblTelegramAuthorize.Visible = True
        End If

        ' This local Reader hides the shared one, so polling does not replace the reader the other
        ' methods use.
        Dim Reader As SqlDataReader
        Dim Cmd As New SqlCommand

        With Cmd
            .CommandText = "SELECT * FROM Telegram_Inbox WHERE NoTrx=@NoTrx AND Tipe='TukarPoint'"
            .Parameters.AddWithValue("@NoTrx", txtKode.Text)
        End With

        Reader = ExecuteReaderSafe(Cmd)

        If Reader.Read Then

            Dim Pesan As String = Reader("Pesan")
            Dim Jawaban As String = Pesan.Trim().ToUpper()

            If (Jawaban = "YES" Or Jawaban = "Y") Then
                Telegram_Autorizhed = True
                Telegram_UnAutorizhed = False

            ElseIf (Jawaban = "NO" Or Jawaban = "N") Then
                Telegram_Autorizhed = False
                Telegram_UnAutorizhed = True
            End If
        Else
            Telegram_Autorizhed = False
            Telegram_UnAutorizhed = False
        End If
        Reader.Close()

        ' Approval stops polling and opens the exchange form.
        If Telegram_Autorizhed = True Then
            TimerBlink.Stop()
            lblTelegramAuthorize.Visible = False

            ProsesTrx()
        End If
        ' Rejection stops polling and leaves a red refused label up until the next request.
        If Telegram_UnAutorizhed = True Then
            lblTelegramAuthorize.Visible = True
            lblTelegramAuthorize.Text = "Otorisasi DISETUJUI"
            lblTelegramAuthorize.ForeColor = Color.Green

            TimerBlink.Stop()

            lblTelegramAuthorize.Visible = True
            lblTelegramAuthorize.Text = "Otorisasi DITOLAK"
            lblTelegramAuthorize.ForeColor = Color.Red
            MsgBox("Otorisasi Ditolak. Silahkan Ulangi Atau Batalkan Transaksi", MsgBoxStyle.Critical)
        End If


        ' Every tick removes this member's TukarPoint inbox rows and clears both flags. An answer
        ' is therefore acted on once, and unrecognised replies are discarded while polling goes
        ' on.
        DELETE_Inbox(txtKode.Text, "TukarPoint")
        Telegram_Autorizhed = False
        Telegram_UnAutorizhed = False
    End Sub

    ''' <summary>
    ''' Opens Point_Use as an MDI child in New mode, with the member code and the points parsed back
    ''' from the formatted txtPoint text.
    ''' </summary>
    Private Sub ProsesTrx()
        With Point_Use
            .MdiParent = MDI_Parent
            .txtKode.Text = txtKode.Text
            .Point = CDbl(txtPoint.Text)
            .Jenis_Penggunaan_BB = "New"
            .Show()
            .Focus()
        End With
    End Sub
End Class
