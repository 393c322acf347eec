' Shows one account's general ledger for a date range. The account is first checked by its code,
' then a refresh loads the period's journal lines into the grid and works out the opening and
' closing balances. The refresh runs a fixed chain of queries that hand results on through the
' form's fields: the account's normal side and starting balance, then the debit and credit totals
' before the start date, which give the balance brought forward, then the period's totals, which
' give the closing balance. Each step reads fields filled by the steps before it, so the call
' order in btnRefresh_Click must be kept. Printing is enabled only after a refresh has run.
Imports System.Data.SqlClient

Public Class Buku_Besar
    ''' <summary>
    ''' Query text for the detail rows, set by btnRefresh_Click just before SELECT_Jurnal_Detail
    ''' reads it.
    ''' </summary>
    Dim strSQLDetail As String
    ''' <summary>
    ''' The account's normal side as stored, compared against "Debet" and "Kredit" to pick the sign
    ''' of every balance formula.
    ''' </summary>
    Dim Normal_Pos As String
    ''' <summary>
    ''' Awal is the stored starting balance, D_Before and K_Before are the totals dated before the
    ''' period, and Before is the balance brought forward that HITUNG_Saldo starts from.
    ''' </summary>
    Dim Awal, Before, D_Before, K_Before As Double
    ''' <summary>
    ''' Period totals and the closing balance; they are fields so that HITUNG_Saldo can combine the
    ''' results of SUM_DEBET and SUM_KREDIT.
    ''' </summary>
    Dim Debet, Kredit, Saldo As Double

    Sub SELECT_Jurnal_Detail()
        Dim Cmd As New SqlClient.SqlCommand
        With Cmd
            .CommandText = strSQLDetail
            .Parameters.AddWithValue("@KodeAkun", Convert.ToString(txtNokun.Text))
            .Parameters.AddWithValue("@Dari", dtDari.Text)
            .Parameters.AddWithValue("@Sampai", dtSampai.Text)
        End With
        Try
            Reader = SQL_Safe.ExecuteReaderSafe(Cmd)
            Dim dt As New System.Data.DataTable
            ' On any failure dtJurnal is emptied, so the grid shows no rows from a previous result.
            dt.Load(Reader)
            dtJurnal = dt
        Catch ex As Exception
            dtJurnal = New System.Data.DataTable
            ' A failed query was already reported by ExecuteReaderSafe, which then returns Nothing.
            If Reader IsNot Nothing Then HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Binds the last loaded table to the grid and then applies the column layout, which needs the
    ''' columns the binding creates.
    ''' </summary>
    Sub DGX_Jurnal()
        With DGX
            Try
                .DataSource = dtJurnal
            Catch
            End Try
        End With
        FORMAT_DGX()
        FORMAT_DGX()
    End Sub
    ''' <summary>
    ''' Column indexes follow the column order of QJurnal_Detail. If the result has fewer columns,
    ''' the first missing index throws, and the Try stops formatting there while keeping the earlier
    ''' columns' settings.
    ''' </summary>
    Sub FORMAT_DGX()
        With DGX
            .EditMode = DataGridViewEditMode.EditProgrammatically
            ' Alternating rows take the form's theme color, which Buku_Besar_Load sets from the
            ' style setting.
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            Try
                With .Columns(0)
                    .Width = 90
                End With
                With .Columns(1)
                    .Width = 70
                End With
                With .Columns(2)
                    .Visible = False
                End With
                With .Columns(3)
                    .Width = 70
                End With
                With .Columns(4)
                    .Width = 200
                End With
                With .Columns(5)
                    .Width = 100
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    ' Amounts show thousands separators and two decimals, so 1300 is shown as
                    ' 1,300.00.
                    .DefaultCellStyle.Format = "###,##0.#0"
                End With
                With .Columns(6)
                    .Width = 100
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0.#0"
                End With
                With .Columns(7)
                    .Width = 240
                End With
            Catch
            End Try
        End With
    End Sub

    ''' <summary>
    ''' When the account has no row, the loop body never runs and Normal_Pos and Awal keep the
    ''' values from the previous refresh.
    ''' </summary>
    Sub GET_Awal()

        Dim Cmd As New SqlClient.SqlCommand
        With Cmd
            .CommandText = "Select (Normal_Post),(Saldo_Awal) From Akun_Daftar Where KodeAkun=@KodeAkun"
            .Parameters.AddWithValue("@KodeAkun", txtNokun.Text)
        End With
        Try
            Reader = SQL_Safe.ExecuteReaderSafe(Cmd)
            While Reader.Read = True
                Normal_Pos = Reader.GetValue(0).ToString
                Awal = Reader.GetValue(1)
            End While
        Catch
            MsgBox("Error")
        End Try

    End Sub
    Sub SUM_DEBET_Before()

        cmdSumJurnal = New SqlClient.SqlCommand
        With cmdSumJurnal
            ' Strictly before @Dari, so these totals never overlap the period sums. SUM over no
            ' rows returns NULL, which is read as a total of 0.
            .CommandText = "Select Sum(Debet) From Jurnal_Detail Where Tanggal< @Dari AND KodeAkun=@KodeAkun"
            ' The date is passed as the picker's text, so the database has to convert it to a
            ' date.
            .Parameters.AddWithValue("@Dari", dtDari.Text)
            .Parameters.AddWithValue("@KodeAkun", Convert.ToString(txtNokun.Text))
        End With

        Try
            Reader = SQL_Safe.ExecuteReaderSafe(cmdSumJurnal)
            While Reader.Read = True
                D_Before = SafeDecimal(Reader.GetValue(0))
                ' The query returns a single row, so each of the four sum steps adds 10, and the
                ' progress bar reaches 40 before the handler sets it to 100.
                Progress.Value += 10
            End While
        Catch ex As Exception
            ' Nothing assigned to a Double gives 0, so a failed query counts as a zero total.
            D_Before = Nothing
            If Reader IsNot Nothing Then HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

    End Sub
    Sub SUM_KREDIT_Before()

        cmdSumJurnal = New SqlClient.SqlCommand
        With cmdSumJurnal
            .CommandText = "Select Sum(Kredit) From Jurnal_Detail Where Tanggal< @Dari And KodeAkun=@KodeAkun"
            .Parameters.AddWithValue("@Dari", dtDari.Text)
            .Parameters.AddWithValue("@KodeAkun", Convert.ToString(txtNokun.Text))
        End With
        ' The box is filled again later by SUM_KREDIT.
        txtSumKredit.Clear()

        Try
            Reader = SQL_Safe.ExecuteReaderSafe(cmdSumJurnal)
            While Reader.Read = True
                K_Before = SafeDecimal(Reader.GetValue(0))
                Progress.Value += 10
            End While
        Catch ex As Exception
            K_Before = Nothing
            If Reader IsNot Nothing Then HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

    End Sub
    ''' <summary>
    ''' Example for a debit-normal account: Awal 1,000, D_Before 500 and K_Before 200 give 1,300. A
    ''' credit-normal account swaps the signs of the two totals. Any other Normal_Pos value leaves
    ''' Before unchanged.
    ''' </summary>
    Sub HITUNG_Before()

        If Normal_Pos = "Debet" Then
            Before = Awal + D_Before - K_Before
        ElseIf Normal_Pos = "Kredit" Then
            Before = Awal + K_Before - D_Before
        End If
        txtAwal.Text = Format(CDec(Before), "###,##0.#0")

    End Sub

    Sub SUM_DEBET()

        cmdSumJurnal = New SqlClient.SqlCommand
        With cmdSumJurnal
            ' BETWEEN includes both ends, so a line dated exactly @Dari counts here and not in the
            ' before-period totals, which use a strict less-than.
            .CommandText = "Select Sum(Debet) From Jurnal_Detail Where KodeAkun=@KodeAkun AND Tanggal BETWEEN @Dari AND @Sampai"
            .Parameters.AddWithValue("@KodeAkun", Convert.ToString(txtNokun.Text))
            .Parameters.AddWithValue("@Dari", dtDari.Text)
            .Parameters.AddWithValue("@Sampai", dtSampai.Text)
        End With
        txtSumDebet.Clear()

        Try
            Reader = SQL_Safe.ExecuteReaderSafe(cmdSumJurnal)
            While Reader.Read = True
                ' An empty period yields NULL, which is read and shown as 0.
                Debet = SafeDecimal(Reader.GetValue(0))
                Progress.Value += 10
            End While
        Catch ex As Exception
            Debet = Nothing
            If Reader IsNot Nothing Then HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        txtSumDebet.Text = Format(CDec(Debet), "###,##0.#0")

    End Sub
    Sub SUM_KREDIT()

        cmdSumJurnal = New SqlClient.SqlCommand
        With cmdSumJurnal
            .CommandText = "Select Sum(Kredit) From Jurnal_Detail Where KodeAkun=@KodeAkun AND Tanggal BETWEEN @Dari AND @Sampai"
            .Parameters.AddWithValue("@KodeAkun", Convert.ToString(txtNokun.Text))
            .Parameters.AddWithValue("@Dari", dtDari.Text)
            .Parameters.AddWithValue("@Sampai", dtSampai.Text)
        End With
        txtSumKredit.Clear()

        Try
            Reader = SQL_Safe.ExecuteReaderSafe(cmdSumJurnal)
            While Reader.Read = True
                Kredit = SafeDecimal(Reader.GetValue(0))
                Progress.Value += 10
            End While
        Catch ex As Exception
            Kredit = Nothing
            If Reader IsNot Nothing Then HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        txtSumKredit.Text = Format(CDec(Kredit), "###,##0.#0")

    End Sub
    ''' <summary>
    ''' Continuing the example, Before 1,300 with Debet 400 and Kredit 100 gives 1,600 for a
    ''' debit-normal account and 1,000 for a credit-normal one.
    ''' </summary>
    Sub HITUNG_Saldo()

        If Normal_Pos = "Debet" Then
            Saldo = Before + Debet - Kredit
        ElseIf Normal_Pos = "Kredit" Then
            Saldo = Before + Kredit - Debet
        End If
        txtSaldo.Text = Format(CDec(Saldo), "###,##0.#0")

    End Sub

    Sub CEK_Akun()

        cmdAkun = New SqlClient.SqlCommand
        With cmdAkun
            .CommandText = "Select (KodeAkun),(NamaAkun) From Akun_Daftar Where KodeAkun=@KodeAkun"
            .Parameters.AddWithValue("@KodeAkun", txtNokun.Text)
        End With

        Try
            Reader = SQL_Safe.ExecuteReaderSafe(cmdAkun)

            ' Only the first row is used. Filling txtNakun is what lets btnRefresh_Click run, and
            ' clearing it blocks the refresh.
            If Reader.Read Then
                txtNakun.Text = Reader.GetValue(1)
                btnRefresh.Focus()
            Else
                txtNakun.Text = ""
                MsgBox("Akun Dengan Nomor " & txtNokun.Text & " Tidak Ditemukan. Tekan F5 Untuk Mencari", MsgBoxStyle.Information)
                txtNokun.Select()
            End If
        Catch ex As Exception
            txtNakun.Text = ""
            If Reader IsNot Nothing Then HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        ' The text is set here on every click because SELECT_Jurnal_Detail takes its query from
        ' this field.
        strSQLDetail = "Select * From QJurnal_Detail Where KodeAkun=@KodeAkun AND Tanggal BETWEEN @Dari AND @Sampai Order By No_Trx"
        ' A non-empty account name means CEK_Akun or the finder found the account.
        If txtNakun.Text <> "" Then
            Progress.Value = 0

            ' The grid is loaded first. GET_Awal and the two before-period sums must finish before
            ' HITUNG_Before, and SUM_DEBET and SUM_KREDIT must finish before HITUNG_Saldo.
            SELECT_Jurnal_Detail()
            DGX_Jurnal()
            GET_Awal()
            SUM_DEBET_Before()
            SUM_KREDIT_Before()
            HITUNG_Before()

            SUM_DEBET()
            SUM_KREDIT()
            HITUNG_Saldo()

            Progress.Value = 100

            btnPrint.Enabled = True
        Else
            MsgBox("Akun Tidak Ditemukan. Tekan F5 Untuk Mencari", MsgBoxStyle.Information)
            txtNokun.Select()
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtNokun_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNokun.KeyDown
        If e.KeyCode = Keys.F5 Then
            With Find_Account
                ' The shared StatusAkun value is set before the finder is shown.
                StatusAkun = "Buku Besar"
                .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter runs the account lookup, and a match moves the focus to the refresh button.
            CEK_Akun()
        End If
    End Sub

    Private Sub Buku_Besar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Caps the height so the form fits below the parent's ribbon and above its status strip
        ' with a 30 pixel margin. For example, a parent 800 high with a 150 ribbon and a 25 strip
        ' allows at most 595.
        If Me.Size.Height > (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30) Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        StyleManager.ManagerStyle = My.Settings.Style
        ' Theme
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

        ' An unrecognised theme name leaves the background image as it was. Only "Green Doted" is
        ' tiled, and the other images are stretched.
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

        ' Printing waits until a refresh has filled the grid and totals.
        btnPrint.Enabled = False
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' ReportType is set before the report form is shown.
        ReportType = "Buku Besar"
        With Report_Accounting
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
End Class
