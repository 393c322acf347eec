Imports System.Data.SqlClient
Imports MessagingToolkit.QRCode.Codec
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.IO
Imports DevComponents.DotNetBar

''' <summary>
''' Form that recomputes each user's cash figures for the date range in dtDari/dtSampai, stores them
''' in Sales_User, shows them in DGX and prints or sends a cashier recap. Loading runs
''' CEK_INSERT_USER and then the refresh chain: SELECT_SALES_USER, Del_Sumaries, SUM_ADD_DG,
''' DGX_Sales_User. The SUM_ methods share the numeric fields and ID_User, so one user's calls must
''' finish before the next user starts. The print and send paths read the formatted string fields,
''' which CEK_USER fills from the stored Sales_User row, not from a fresh calculation.
''' </summary>
Public Class R_Sales_User
    ''' <summary>
    ''' When True, Send_Other closes the form after the last message. This happens only inside its
    ''' Telegram_Report branch.
    ''' </summary>
    Public Hidden As Boolean = False
    ''' <summary>
    ''' Characters per line for Print_Body padding. StartPrint sets it to the configured width minus
    ''' 3. It stays at its previous value, initially 0, when Ukuran_Nota matches none of the three
    ''' names.
    ''' </summary>
    Dim CPL As Integer

    ''' <summary>
    ''' Printer control sequences, each starting with Chr(27), put in front of line text sent
    ''' through Print. In this class the print methods use eNmlText, eLeft, eCentre, eBold,
    ''' eDblStrk, eCut and eDrawer.
    ''' </summary>
    Public Const eClear = "" & Chr(27) & "@"
    Public Const eCentre = "" & Chr(27) & "a" & Chr(49)
    Public Const eLeft = "" & Chr(27) & "a" & Chr(48)
    Public Const eRight = "" & Chr(27) & "a" & Chr(50)
    Public Const eDrawer2 = "" & Chr(27) & "@" & Chr(27) & "p" & Chr(0) & ".}"
    Public Const eDrawer = "" & Chr(27) & "p" & Chr(0) & "@"
    Public Const eCut = "" & Chr(27) & "i" & vbCrLf
    Public Const eSmlText = "" & Chr(27) & "!" & Chr(1) & ""
    Public Const eNmlText = "" & Chr(27) & "!" & Chr(0) & ""
    Public Const eBigText = "" & Chr(27) & "" & Chr(80) & ""
    Public Const eInit = "" & Chr(27) & "!" & Chr(0) & "" & vbCr & "" & Chr(27) & "" & Chr(99) & Chr(54) & Chr(1) & "" & Chr(27) & "" & Chr(82) & Chr(51) & vbCrLf & ""
    Public Const eBigCharOn = "" & Chr(27) & "!" & Chr(56) & ""
    Public Const eBigCharOff = "" & Chr(27) & "!" & Chr(0) & ""
    Public Const eNormal = "" & Chr(27) & "!" & Chr(0) & ""
    Public Const e12cpi = "" & Chr(27) & "!" & Chr(0) & ""
    Public Const eBold = "" & Chr(27) & "!" & Chr(8) & ""
    Public Const eDblStrk = "" & Chr(27) & "!" & Chr(16) & ""
    Public Const eDblWdth = "" & Chr(27) & "!" & Chr(32) & ""
    Public Const eItalic = "" & Chr(27) & "!" & Chr(64) & ""
    Public Const eUnderline = "" & Chr(27) & "!" & Chr(28) & ""
    Public Const eDraft = "" & Chr(27) & "!" & Chr(4) & ""
    ''' <summary>
    ''' One raw printer helper for the whole form. StartPrint and OpenDrawer open it, and EndPrint
    ''' closes it.
    ''' </summary>
    Private prn As RawPrinterHelper = New RawPrinterHelper

    ''' <summary>
    ''' Figures for the user in ID_User. Each SUM_ method overwrites its own fields, and
    ''' SELECT_SALES_USER and the rekap loops read them right after the calls for that user. Because
    ''' they are shared, the calls for one user must all run before ID_User changes.
    ''' </summary>
    Public Modal As Double
    Public Jual As Double
    Public Discount As Double
    Public Charge As Double
    Public Piutang_Out As Double
    Public Piutang_In As Double
    Public Hutang As Double
    Public Kas_Keluar As Double
    Public Retur As Double
    Public Card As Double
    Public Cash As Double
    Public Saldo As Double
    Public Pending As Double
    Public Beli As Double
    ''' <summary>
    ''' Filled only by CEK_USER, from the stored Jual, Discount, Charge and Card values.
    ''' </summary>
    Public CashSales As Double

    ''' <summary>
    ''' Text copies of the stored Sales_User values, formatted "###,##0", with "0" for a null
    ''' column. Print_Body, SEND_Sales_Kasir and GET_Kas_Keluar print these, so they show the totals
    ''' from the last refresh saved in the table.
    ''' </summary>
    Dim Modal1 As String
    Dim Jual1 As String
    Dim Discount1 As String
    Dim Charge1 As String
    Dim Piutang_Out1 As String
    Dim Piutang_In1 As String
    Dim Hutang1 As String
    Dim Kas_Keluar1 As String
    Dim Retur1 As String
    Dim Card1 As String
    Dim Cash1 As String
    Dim Saldo1 As String
    Dim Pending1 As String
    Dim Beli1 As String
    Dim CashSales1 As String

    Dim cmdUser As SqlCommand
    Dim daUser As SqlDataAdapter
    Dim dtUser As New DataTable

    Dim cmdSales_User As SqlCommand
    Dim daSales_User As SqlDataAdapter
    ''' <summary>
    ''' Bound to DGX by DGX_Sales_User and refilled on every refresh.
    ''' </summary>
    Dim dtSales_User As New DataTable

    Dim cmdKasKeluar As SqlCommand
    Dim daKasKeluar As SqlDataAdapter
    ''' <summary>
    ''' Refilled by both GET_Kas_Keluar and Print_Kas_Keluar with the cashier journal rows for the
    ''' range.
    ''' </summary>
    Dim dtKasKeluar As New DataTable

    ''' <summary>
    ''' Key of the user being calculated. Every SUM_ query and Hitung_Saldo reads this field instead
    ''' of taking a parameter, so callers must set it first. CEK_USER, the SELECT_SALES_USER loop
    ''' and both rekap loops assign it.
    ''' </summary>
    Dim ID_User As String
    ''' <summary>
    ''' Folder under the start-up path. btnRekap_Click reads Sales_User_Rekap.sql from it.
    ''' </summary>
    Private SQLFile As String = Application.StartupPath & "\DB Upgrade\"
    ''' <summary>
    ''' Counted cash amount. GET_PerhitunganKas compares it with the saldo to print TOTAL SETORAN
    ''' and SELISIH SETORAN.
    ''' </summary>
    Public PerhitunganKas As Double
    ''' <summary>
    ''' Message text built in stages. SEND_Sales_Kasir sets it, GET_PerhitunganKas appends to it and
    ''' Send_RekapKasir sends it. GET_Kas_Keluar then clears it and starts a second message, which
    ''' GET_BeliCash and GET_BayarHutang extend and Send_Other sends.
    ''' </summary>
    Dim TxtMsg As String

    ''' <summary>
    ''' Loads the stored Sales_User row whose User_ID equals txtKodeUser and refreshes the formatted
    ''' strings, name box and CashSales from it. It reads the table only and does not recalculate,
    ''' so the values come from the last refresh. If several rows match, the loop leaves the values
    ''' of the last one.
    ''' </summary>
    Public Sub CEK_USER()
        Dim dt As New DataTable
        ' Single quotes in the typed code are doubled so the quoted literal stays closed.
        DTCreate("Select * From Sales_User WHERE User_ID='" & txtKodeUser.Text.Replace("'", "''") & "'", dt)
        If dt.Rows.Count > 0 Then
            For Each R As DataRow In dt.Rows
                ID_User = R(0)
                txtUserName.Text = R(1)

                If Not R.IsNull("Modal") Then
                    ' Format rounds to whole units and inserts group separators under the current
                    ' culture; for example, 1234567.6 becomes "1,234,568". The same pattern
                    ' repeats for every column below.
                    Modal1 = Format(CDec(R.Item("Modal")), "###,##0")
                Else
                    Modal1 = "0"
                End If
                If Not R.IsNull("Jual") Then
                    Jual1 = Format(CDec(R.Item("Jual")), "###,##0")
                Else
                    Jual1 = "0"
                End If
                If Not R.IsNull("Discount") Then
                    Discount1 = Format(CDec(R.Item("Discount")), "###,##0")
                Else
                    Discount1 = "0"
                End If
                If Not R.IsNull("Charge") Then
                    Charge1 = Format(CDec(R.Item("Charge")), "###,##0")
                Else
                    Charge1 = "0"
                End If
                If Not R.IsNull("Piutang_Out") Then
                    Piutang_Out1 = Format(CDec(R.Item("Piutang_Out")), "###,##0")
                Else
                    Piutang_Out1 = "0"
                End If
                If Not R.IsNull("Piutang_In") Then
                    Piutang_In1 = Format(CDec(R.Item("Piutang_In")), "###,##0")
                Else
                    Piutang_In1 = "0"
                End If
                If Not R.IsNull("Hutang") Then
                    Hutang1 = Format(CDec(R.Item("Hutang")), "###,##0")
                Else
                    Hutang1 = "0"
                End If
                If Not R.IsNull("Beli") Then
                    Beli1 = Format(CDec(R.Item("Beli")), "###,##0")
                Else
                    Beli1 = "0"
                End If
                If Not R.IsNull("Kas_Keluar") Then
                    Kas_Keluar1 = Format(CDec(R.Item("Kas_Keluar")), "###,##0")
                Else
                    Kas_Keluar1 = "0"
                End If
                If Not R.IsNull("Retur") Then
                    Retur1 = Format(CDec(R.Item("Retur")), "###,##0")
                Else
                    Retur1 = "0"
                End If
                If Not R.IsNull("Pending") Then
                    Pending1 = Format(CDec(R.Item("Pending")), "###,##0")
                Else
                    Pending1 = "0"
                End If
                If Not R.IsNull("Card") Then
                    Card1 = Format(CDec(R.Item("Card")), "###,##0")
                Else
                    Card1 = "0"
                End If
                If Not R.IsNull("Cash") Then
                    Cash1 = Format(CDec(R.Item("Cash")), "###,##0")
                Else
                    Cash1 = "0"
                End If
                If Not R.IsNull("Saldo") Then
                    Saldo1 = Format(CDec(R.Item("Saldo")), "###,##0")
                Else
                    Saldo1 = "0"
                End If
                ' Parses the formatted strings back to numbers, so it works on rounded values and
                ' depends on the culture's group separator. For example, Jual 1,000,000 minus
                ' Discount 50,000, plus Charge 10,000, minus Card 200,000 gives 760,000. Unlike
                ' Cash, this leaves out receivables, payables, purchases, journal, returns and
                ' pending.
                CashSales = Convert.ToDecimal(Jual1) - Convert.ToDecimal(Discount1) + Convert.ToDecimal(Charge1) - Convert.ToDecimal(Card1)
                CashSales1 = Format(CDec(CashSales), "###,##0")
                btnPreview.Enabled = True
            Next
        Else
            ' When no row matches, preview is disabled, but the string fields keep whatever the
            ' previous lookup left in them.
            Msg = MsgBox("Pengguna dengan kode " & txtKodeUser.Text & " Tidak ditemukan. Masukkan kembali Kode  atau tekan F5 Untuk Mencari", MsgBoxStyle.Exclamation)
            btnPreview.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Brings Sales_User in line with the user list. It adds the Pending column if missing, removes
    ''' rows with a null key, and inserts a zero-Modal row for each ID found in Users or JualDetail
    ''' that has no row. It then deletes rows whose ID is not in Users, except Z_TOTAL. An ID found
    ''' only in JualDetail is therefore inserted and then removed again by the last step.
    ''' </summary>
    Public Sub CEK_INSERT_USER()
        Dim cmdINS As New SqlCommand
        Try
            ' COL_LENGTH returns NULL only when the column does not exist, so this runs safely on
            ' every load.
            cmdINS.CommandText = "IF COL_LENGTH('Sales_User', 'Pending') IS NULL ALTER TABLE Sales_User ADD Pending numeric(18, 2) NULL"
            SQL_Safe.ExecuteNonQuerySafe(cmdINS, "", True, True)
            cmdINS.CommandText = "DELETE FROM Sales_User WHERE USER_ID IS NULL"
            SQL_Safe.ExecuteNonQuerySafe(cmdINS, "", True, True)
            cmdINS.CommandText = "INSERT INTO Sales_User (User_ID, UserName, Modal) SELECT User_ID, UserName, 0 FROM Users u WHERE NOT EXISTS (SELECT 1 FROM Sales_User s WHERE s.User_ID = u.User_ID)"
            SQL_Safe.ExecuteNonQuerySafe(cmdINS, "", True, True)
            cmdINS.CommandText = "INSERT INTO Sales_User (User_ID, UserName, Modal) SELECT DISTINCT UserID, UserID, 0 FROM JualDetail h WHERE NOT EXISTS (SELECT 1 FROM Sales_User s WHERE s.User_ID = h.UserID)"
            SQL_Safe.ExecuteNonQuerySafe(cmdINS, "", True, True)
            cmdINS.CommandText = "DELETE FROM Sales_User WHERE USER_ID IS NULL"
            SQL_Safe.ExecuteNonQuerySafe(cmdINS, "", True, True)
            ' Z_TOTAL is kept here. Del_Sumaries removes it separately before SUM_ADD_DG rebuilds
            ' it.
            cmdINS.CommandText = "DELETE FROM Sales_User WHERE User_ID NOT IN (SELECT User_ID FROM Users) AND User_ID <> 'Z_TOTAL'"
            SQL_Safe.ExecuteNonQuerySafe(cmdINS, "", True, True)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        Finally
            cmdINS.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Recalculates every Sales_User row for the form's date range. For each row it sets ID_User,
    ''' runs all eight SUM_ queries, reads Modal through Hitung_Saldo, derives Cash and Saldo, and
    ''' writes them back. The refresh calls it before Del_Sumaries, so an existing Z_TOTAL row is
    ''' recalculated like a user and then deleted.
    ''' </summary>
    Public Sub SELECT_SALES_USER()
        Dim dt As DataTable
        Try
            dt = New DataTable
            DTCreate("SELECT * FROM Sales_User", dt)
            For Each R In dt.Rows
                ID_User = R(0)
                ' Lets the form repaint between users during a long loop. It also lets other
                ' queued UI events run in the middle of the loop.
                Application.DoEvents()
                SUM_Jual(dtDari.Value.Date, dtSampai.Value.Date)
                SUM_Piutang(dtDari.Value.Date, dtSampai.Value.Date)
                SUM_Hutang(dtDari.Value.Date, dtSampai.Value.Date)
                SUM_Beli(dtDari.Value.Date, dtSampai.Value.Date)
                SUM_Card(dtDari.Value.Date, dtSampai.Value.Date)
                SUM_Jurnal(dtDari.Value.Date, dtSampai.Value.Date)
                SUM_Retur(dtDari.Value.Date, dtSampai.Value.Date)
                SUM_Pending(dtDari.Value.Date, dtSampai.Value.Date)
                Hitung_Saldo()
                ' Example: Jual 1,000,000 minus Discount 50,000, plus Charge 10,000, plus
                ' Piutang_In 100,000, minus Piutang_Out 200,000, Hutang 30,000, Kas_Keluar 20,000,
                ' Retur 10,000 and Card 150,000, plus Pending 40,000, minus Beli 60,000, gives
                ' Cash 630,000.
                Cash = Jual - Discount + Charge + Piutang_In - Piutang_Out - Hutang - Kas_Keluar - Retur - Card + Pending - Beli
                ' Modal comes from Hitung_Saldo. With Modal 500,000 and the Cash above, Saldo is
                ' 1,130,000.
                Saldo = Modal + Cash
                ' The row is matched on the key taken from this loop row, not on ID_User.
                ParamExec("UPDATE Sales_User SET Jual=@Jual,Discount=@Discount,Charge=@Charge,Piutang_Out=@Piutang_Out,Piutang_In=@Piutang_In,Hutang=@Hutang,Beli=@Beli," & _
                    "Kas_Keluar=@Kas_Keluar,Retur=@Retur,Pending=@Pending,Card=@Card,Cash=@Cash,Saldo=@Saldo WHERE User_ID=@User_ID", "@Jual", Jual, "@Discount", Discount, _
                    "@Charge", Charge, "@Piutang_Out", Piutang_Out, "@Piutang_In", Piutang_In, "@Hutang", Hutang, "@Beli", Beli, "@Kas_Keluar", Kas_Keluar, _
                    "@Retur", Retur, "@Pending", Pending, "@Card", Card, "@Cash", Cash, "@Saldo", Saldo, "@User_ID", R(0))
            Next
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads Sales_User sorted by UserName into DGX and styles the columns. Every column except
    ''' Modal is read-only, so editing Modal is the only way to reach DGX_CellEndEdit. A missing
    ''' column name throws and ends in the message box below.
    ''' </summary>
    Public Sub DGX_Sales_User()
        Try
            DTCreate("SELECT * FROM Sales_User ORDER By UserName ASC", dtSales_User)
            With DGX
                .DataSource = dtSales_User
            End With
            With DGX
                .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
                .AllowUserToAddRows = False
                .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
                With .Columns("User_ID")
                    .Width = 60
                    .ReadOnly = True
                End With
                With .Columns("UserName")
                    .Width = 100
                    .ReadOnly = True
                End With
                With .Columns("Modal")
                    .Width = 70
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0"
                End With
                With .Columns("Jual")
                    .ReadOnly = True
                    .Width = 80
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0"
                End With
                With .Columns("Discount")
                    .ReadOnly = True
                    .Width = 60
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0"
                End With
                With .Columns("Charge")
                    .ReadOnly = True
                    .Width = 60
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0"
                End With
                With .Columns("Piutang_Out")
                    .ReadOnly = True
                    .Width = 80
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0"
                End With
                With .Columns("Piutang_In")
                    .ReadOnly = True
                    .Width = 70
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0"
                End With
                With .Columns("Hutang")
                    .ReadOnly = True
                    .Width = 70
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0"
                End With
                With .Columns("Beli")
                    .ReadOnly = True
                    ' Moves Beli to display position 9, which differs from its position in the
                    ' table.
                    .DisplayIndex = 9
                    .Width = 70
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0"
                End With
                With .Columns("Kas_Keluar")
                    .ReadOnly = True
                    .Width = 70
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0"
                End With
                With .Columns("Retur")
                    .ReadOnly = True
                    .Width = 70
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0"
                End With
                With .Columns("Pending")
                    .ReadOnly = True
                    .Width = 70
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0"
                End With
                With .Columns("Card")
                    .ReadOnly = True
                    .Width = 70
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0"
                End With
                With .Columns("Cash")
                    .ReadOnly = True
                    .Width = 80
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0"
                End With
                With .Columns("Saldo")
                    .ReadOnly = True
                    .Width = 80
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0"
                End With
                ' Marks the summary row red. It matches on the UserName cell, which SUM_ADD_DG
                ' fills with Z_TOTAL.
                For i As Integer = 0 To DGX.RowCount - 1
                    If (.Rows(i).Cells.Item("UserName").Value) = "Z_TOTAL" Then
                        .Rows(i).DefaultCellStyle.BackColor = Color.Red
                    End If
                Next
            End With
        Catch ex As Exception
            MsgBox("DGX_Sales_User " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub


    ''' <summary>
    ''' Builds a half-open date filter: from the start of dtDari up to, but not including, the day
    ''' after dtSampai. This covers every time of day on the last day. Passing the same date twice
    ''' selects exactly that one day, which is how the rekap loops ask for daily totals.
    ''' </summary>
    Private Function RentangSQL(ByVal Kolom As String, ByVal dtDari As Date, ByVal dtSampai As Date) As String
        Return Kolom & " >= '" & dtDari.ToString("yyyy-MM-dd") & "' AND " & Kolom & " < '" & dtSampai.Date.AddDays(1).ToString("yyyy-MM-dd") & "'"
    End Function


    ''' <summary>
    ''' Sums this user's sales for the range into Jual, Discount, Charge and Piutang_Out. The inner
    ''' query works per NoFaktur: it adds detail line values and takes MAX of invoice-level values
    ''' that repeat on each detail row. For example, three lines each carrying Disc_Akhir 5,000
    ''' count as 5,000, not 15,000. The outer query adds up the invoices.
    ''' </summary>
    Public Sub SUM_Jual(ByVal dtDari As Date, ByVal dtSampai As Date)
        ' Reset first because the loop below adds with +=.
        Jual = 0
        Discount = 0
        Charge = 0
        Piutang_Out = 0
        Dim SQL As String = "SELECT ISNULL(SUM(x.Subtotal),0) AS Subtotal,ISNULL(SUM(x.SubDiscount),0) AS SubDiscount,ISNULL(SUM(x.Disc_Akhir),0) AS Disc_Akhir,ISNULL(SUM(x.Charge),0) AS Charge,ISNULL(SUM(x.Sisa),0) As Piutang_Out FROM (" & _
            "SELECT NoFaktur,SUM(SubTotal) AS Subtotal,SUM(SubDiscount) AS SubDiscount,MAX(Disc_Akhir) AS Disc_Akhir,MAX(Charge) AS Charge,MAX(Sisa) AS Sisa " & _
            "FROM Jual_Head_Detail WHERE " & RentangSQL("TglFaktur", dtDari, dtSampai) & " AND UserID='" & ID_User & "' Group By NoFaktur) x"
        Dim dt As New DataTable
        DTCreate(SQL, dt)
        ' An aggregate without GROUP BY returns one row, and ISNULL turns an empty range into
        ' zeros, so this loop runs once.
        For Each R As DataRow In dt.Rows
            Jual += R("Subtotal")
            ' Total discount is the per-line discounts plus the invoice-level final discount.
            Discount += R("SubDiscount") + R("Disc_Akhir")
            Charge += R("Charge")
            Piutang_Out += R("Piutang_Out")
        Next
    End Sub

    ''' <summary>
    ''' Receivable payments taken by this user into the configured cash drawer My.Settings.Kas. The
    ''' Finally closes CONN after each call. If the query throws, HandleError runs and Piutang_In
    ''' keeps its previous value, which may belong to the previous user.
    ''' </summary>
    Public Sub SUM_Piutang(ByVal dtDari As Date, ByVal dtSampai As Date)
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT ISNULL(SUM(Bayar),0) FROM Piutang WHERE " & RentangSQL("TglFaktur", dtDari, dtSampai) & " AND User_ID='" & ID_User & "' AND Kas_ID='" & My.Settings.Kas & "'"
            Try
                Using sdr As SqlDataReader = .ExecuteReader
                    ' The aggregate always yields one row, so the Else branch only matters if no
                    ' row comes back at all.
                    If sdr.Read Then
                        Piutang_In = sdr.GetValue(0)
                    Else
                        Piutang_In = 0
                    End If
                End Using
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Payable payments by this user from the configured cash drawer. Connection handling and
    ''' failure behaviour match SUM_Piutang, and on error Hutang keeps its previous value.
    ''' </summary>
    Public Sub SUM_Hutang(ByVal dtDari As Date, ByVal dtSampai As Date)
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT ISNULL(SUM(Bayar),0) FROM Hutang WHERE " & RentangSQL("TglFaktur", dtDari, dtSampai) & " AND User_ID='" & ID_User & "' AND Kas_ID='" & My.Settings.Kas & "'"
            Try
                Using sdr As SqlDataReader = .ExecuteReader
                    If sdr.Read Then
                        Hutang = sdr.GetValue(0)
                    Else
                        Hutang = 0
                    End If
                End Using
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Card payments for this user in the range. Unlike the receivable and payable queries, this
    ''' one does not filter by cash drawer.
    ''' </summary>
    Public Sub SUM_Card(ByVal dtDari As Date, ByVal dtSampai As Date)
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT ISNULL(SUM(Nominal),0) FROM CardDetail WHERE " & RentangSQL("Tanggal", dtDari, dtSampai) & " AND User_ID='" & ID_User & "'"
            Try
                Using sdr As SqlDataReader = .ExecuteReader
                    If sdr.Read Then
                        Card = sdr.GetValue(0)
                    Else
                        Card = 0
                    End If
                End Using
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Total of this user's cashier journal entries, stored as Kas_Keluar and subtracted from Cash.
    ''' GET_Kas_Keluar lists the same rows.
    ''' </summary>
    Public Sub SUM_Jurnal(ByVal dtDari As Date, ByVal dtSampai As Date)
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT ISNULL(SUM(Nominal),0) FROM Jurnal_Kasir WHERE " & RentangSQL("Tgl_Trx", dtDari, dtSampai) & " AND UserID='" & ID_User & "'"
            Try
                Using sdr As SqlDataReader = .ExecuteReader
                    If sdr.Read Then
                        Kas_Keluar = sdr.GetValue(0)
                    Else
                        Kas_Keluar = 0
                    End If
                End Using
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Only returns paid with Metode 'Cash' count, because only those take money out of the drawer.
    ''' </summary>
    Public Sub SUM_Retur(ByVal dtDari As Date, ByVal dtSampai As Date)
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT ISNULL(SUM(Nominal),0) FROM ReturJualHead WHERE " & RentangSQL("Tanggal", dtDari, dtSampai) & " AND User_ID='" & ID_User & "' AND Metode='Cash'"
            Try
                Using sdr As SqlDataReader = .ExecuteReader
                    If sdr.Read Then
                        Retur = sdr.GetValue(0)
                    Else
                        Retur = 0
                    End If
                End Using
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Pending value is the subtotal less the line discounts. For example, 300,000 minus 20,000
    ''' gives 280,000.
    ''' </summary>
    Public Sub SUM_Pending(ByVal dtDari As Date, ByVal dtSampai As Date)
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT ISNULL(SUM(Subtotal),0),ISNULL(SUM(SubDiscount),0) FROM PendingDetail WHERE " & RentangSQL("TglFak", dtDari, dtSampai) & " AND UserID='" & ID_User & "'"
            Try
                Using sdr As SqlDataReader = .ExecuteReader
                    If sdr.Read Then
                        Pending = sdr.GetValue(0) - sdr.GetValue(1)
                    Else
                        Pending = 0
                    End If
                End Using
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            Finally
                CONN.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Cash paid on purchases by this user from the configured drawer. MAX(Bayar) per NoFaktur
    ''' counts each invoice payment once, even though the detail view repeats it on every line.
    ''' </summary>
    Public Sub SUM_Beli(ByVal dtDari As Date, ByVal dtSampai As Date)
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT ISNULL(SUM(x.Bayar),0) FROM (" & _
                "SELECT NoFaktur,MAX(Bayar) AS Bayar FROM Beli_Head_Detail WHERE " & RentangSQL("TglFaktur", dtDari, dtSampai) & " AND UserID='" & ID_User & "' AND Kas_ID='" & My.Settings.Kas & "' GROUP BY NoFaktur) x"
            Try
                Using sdr As SqlDataReader = .ExecuteReader
                    If sdr.Read Then
                        Beli = sdr.GetValue(0)
                    Else
                        Beli = 0
                    End If
                End Using
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            Finally
                CONN.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Builds the recap message from the passed strings, which shadow the fields of the same names,
    ''' with each value right-aligned. With SendSelisih True it adds the counted-cash section before
    ''' sending; otherwise it sends at once. Either path then continues into the Kas Keluar,
    ''' purchase and payable messages.
    ''' </summary>
    Public Sub SEND_Sales_Kasir(ByVal Kasir As String, ByVal Modal1 As String, ByVal Jual1 As String, ByVal Discount1 As String, ByVal Charge1 As String, ByVal Piutang_Out1 As String, ByVal Piutang_In1 As String, ByVal Hutang1 As String, ByVal Beli1 As String, ByVal Kas_Keluar1 As String, ByVal Retur1 As String, ByVal Pending1 As String, ByVal Card1 As String, ByVal Cash1 As String, ByVal Saldo1 As String, Optional ByVal SendSelisih As Boolean = True)
        ' Width used for right alignment. For example, with CPL_M_Small 57, SpaceSel is 32, so
        ' "MODAL" (5) with "1,500,000" (9) gets 18 spaces. A label and value longer than SpaceSel
        ' give Space a negative count, which throws and ends in the MsgBox below.
        Dim SpaceSel As Integer = My.Settings.CPL_M_Small - 25
        Try
            TxtMsg = "REKAP KASIR" & vbCrLf & _
                " Tanggal : " & Format(Now, "dd.MM.yyyy h:mm tt") & vbCrLf & _
                " User    : " & Kasir & vbCrLf & vbCrLf & _
                " MODAL" & Space(SpaceSel - "MODAL".Length - Modal1.Length) & Modal1 & vbCrLf & vbCrLf & _
                " PENJUALAN" & Space(SpaceSel - "PENJUALAN".Length - Jual1.Length) & Jual1 & vbCrLf & _
                " DISCOUNT" & Space(SpaceSel - "DISCOUNT".Length - Discount1.Length) & Discount1 & vbCrLf & _
                " SURE CHARGE" & Space(SpaceSel - "SURE CHARGE".Length - Charge1.Length) & Charge1 & vbCrLf & _
                " JUAL KREDIT" & Space(SpaceSel - "JUAL KREDIT".Length - Piutang_Out1.Length) & Piutang_Out1 & vbCrLf & _
                " TERIMA PIUTANG" & Space(SpaceSel - "TERIMA PIUTANG".Length - Piutang_In1.Length) & Piutang_In1 & vbCrLf & _
                " BAYAR HUTANG" & Space(SpaceSel - "BAYAR HUTANG".Length - Hutang1.Length) & Hutang1 & vbCrLf & _
                " PEMBELIAN" & Space(SpaceSel - "PEMBELIAN".Length - Beli1.Length) & Beli1 & vbCrLf & _
                " KAS KELUAR" & Space(SpaceSel - "KAS KELUAR".Length - Kas_Keluar1.Length) & Kas_Keluar1 & vbCrLf & _
                " RETUR JUAL" & Space(SpaceSel - "RETUR JUAL".Length - Retur1.Length) & Retur1 & vbCrLf & _
                " PENDING" & Space(SpaceSel - "PENDING".Length - Pending1.Length) & Pending1 & vbCrLf & _
                " CARD" & Space(SpaceSel - "CARD".Length - Card1.Length) & Card1 & vbCrLf & vbCrLf & _
                " PENERIMAAN" & Space(SpaceSel - "PENERIMAAN".Length - Cash1.Length) & Cash1 & vbCrLf & vbCrLf & _
                " KAS" & Space(SpaceSel - "KAS".Length - Saldo1.Length) & Saldo1 & vbCrLf & vbCrLf
            If SendSelisih Then
                ' Parses the formatted Saldo1 back to a number, so the comparison uses the rounded
                ' stored saldo.
                GET_PerhitunganKas(PerhitunganKas, Convert.ToDecimal(Saldo1))
            Else
                Send_RekapKasir()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Appends counted cash and the difference to the recap, then sends it. Selisih is TotalKas
    ''' minus SaldoKas; for example, 1,150,000 counted against 1,130,000 gives 20,000, and a
    ''' shortfall gives a negative value. The TOTAL SETORAN line formats the field PerhitunganKas,
    ''' which is what SEND_Sales_Kasir passes as TotalKas.
    ''' </summary>
    Public Sub GET_PerhitunganKas(ByVal TotalKas As Double, ByVal SaldoKas As Double)
        Dim SpaceSel As Integer = My.Settings.CPL_M_Small - 25
        Dim Selisih As Double = TotalKas - SaldoKas
        TxtMsg += " -----------------------------" & vbCrLf & _
            " TOTAL SETORAN" & Space(SpaceSel - "TOTAL SETORAN".Length - Format(PerhitunganKas, "###,##0").Length) & Format(PerhitunganKas, "###,##0") & vbCrLf & _
            " SELISIH SETORAN" & Space(SpaceSel - "SELISIH SETORAN".Length - Format(Selisih, "###,##0").Length) & Format(Selisih, "###,##0") & vbCrLf & _
            " -----------------------------" & vbCrLf & vbCrLf
        Send_RekapKasir()
    End Sub

    ''' <summary>
    ''' Sends TxtMsg to the chat ID in the first column of each registered row, then moves on to the
    ''' Kas Keluar message. With Telegram_Report off, nothing is sent and the chain stops here.
    ''' </summary>
    Public Sub Send_RekapKasir()
        If My.Settings.Telegram_Report Then
            For Each R In dtTelegram_Registered.Rows
                SEND_Telegram(R(0), TxtMsg, "Default", "", "")
            Next
            GET_Kas_Keluar()
        End If
    End Sub

    ''' <summary>
    ''' Starts the second message by listing the cashier journal rows for the range. Z_TOTAL lists
    ''' every user's rows; any other code lists only ID_User's. Columns 3 and 4 are read by
    ''' position, so the order of Jurnal_Kasir's columns matters.
    ''' </summary>
    Public Sub GET_Kas_Keluar()
        Dim SpaceSel As Integer = My.Settings.CPL_M_Small - 25
        Dim SQL As String
        Try
            If txtKodeUser.Text = "Z_TOTAL" Then
                SQL = "SELECT * FROM Jurnal_Kasir WHERE " & RentangSQL("Tgl_Trx", dtDari.Value.Date, dtSampai.Value.Date)
            Else
                SQL = "SELECT * FROM Jurnal_Kasir WHERE " & RentangSQL("Tgl_Trx", dtDari.Value.Date, dtSampai.Value.Date) & " AND UserID='" & ID_User & "'"
            End If
            DTCreate(SQL, dtKasKeluar)
            ' Clears the recap that was just sent so it is not repeated. With no journal rows, the
            ' message stays empty and the next steps append to an empty string.
            TxtMsg = ""
            If dtKasKeluar.Rows.Count > 0 Then
                TxtMsg = "KAS KELUAR" & vbCrLf & _
                    " -----------------------------" & vbCrLf
                Dim IndexR As Integer = 0
                For Each Row In dtKasKeluar.Rows
                    Dim c0 As String = Row(3)
                    Dim c0_len As Integer = Len(c0)
                    If c0_len > 19 Then
                        ' Keeps the first 19 characters; a 25-character account name is cut to 19.
                        c0 = c0.Remove(19, Len(c0) - 19)
                    End If
                    Dim c1 As String = Row(4)
                    Dim c1_len As Integer = Len(c1)
                    If c1_len > 19 Then
                        c1 = c1.Remove(19, Len(c1) - 19)
                    End If
                    TxtMsg += "**Akun   : " & c0 & vbCrLf & _
                        "  Ket    : " & c1 & vbCrLf & _
                        "  Nominal: " & Format(Row("Nominal"), "###,##0") & vbCrLf
                Next
                ' The TOTAL line prints the stored Kas_Keluar1, not a sum of the rows listed
                ' above. It then right-aligns "USER : name" within SpaceSel.
                TxtMsg += vbCrLf & " TOTAL  : " & Kas_Keluar1 & vbCrLf & vbCrLf & Space(SpaceSel - ("USER : " & txtUserName.Text & "").Length) & "USER : " & txtUserName.Text & vbCrLf
            End If
            GET_BeliCash()
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Appends purchases with Bayar above zero in the range. For a single user, it keeps only
    ''' invoices that have detail rows for that user and the configured drawer. For Z_TOTAL, no user
    ''' or drawer filter applies. The running total adds column index 8, while each line shows the
    ''' Bayar column by name.
    ''' </summary>
    Public Sub GET_BeliCash()
        Dim DTPembelian As New DataTable
        Dim SpaceSel As Integer = My.Settings.CPL_M_Small - 25
        Dim TotalPembelian As Double = 0
        Try
            Dim SQLPembelian As String
            Dim TotalnyaPembelian As String
            SQLPembelian = "SELECT * FROM Beli_Head WHERE " & RentangSQL("TglFaktur", dtDari.Value.Date, dtSampai.Value.Date) & " AND Bayar>0"
            If txtKodeUser.Text <> "Z_TOTAL" Then
                SQLPembelian += " AND NoFaktur IN (SELECT NoFaktur FROM Beli_Head_Detail WHERE UserID='" & ID_User & "' AND Kas_ID='" & My.Settings.Kas & "')"
            End If
            DTCreate(SQLPembelian, DTPembelian)
            If DTPembelian.Rows.Count > 0 Then
                TxtMsg += vbCrLf & "PEMBELIAN CASH" & vbCrLf &
                " -----------------------------" & vbCrLf
                Dim IndexR As Integer = 0
                For Each Row In DTPembelian.Rows
                    TotalPembelian += Row(8)

                    ' Joins columns 3 and 4 with a dash and cuts the result to 19 characters.
                    Dim c01 As String = Row(3) & "-" & Row(4)
                    Dim c01_len As Integer = Len(c01)
                    If c01_len > 19 Then
                        c01 = c01.Remove(19, Len(c01) - 19)
                    End If
                    TxtMsg += "**Supplier : " & c01 & vbCrLf & _
                        "  Bayar    : " & Format(Row("Bayar"), "###,##0") & vbCrLf
                Next
                TotalnyaPembelian = Format(TotalPembelian, "###,##0")
                TxtMsg += vbCrLf & " BAYAR  : " & TotalnyaPembelian & vbCrLf & vbCrLf & Space(SpaceSel - ("USER : " & txtUserName.Text & "").Length) & "USER : " & txtUserName.Text & vbCrLf
            End If
            GET_BayarHutang()
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Appends payable payments from Hutang_Query for the range. The query has no user or drawer
    ''' filter for either a single user or Z_TOTAL. The total adds column index 4, and each line
    ''' shows Bayar by name.
    ''' </summary>
    Public Sub GET_BayarHutang()
        Dim DTHutang As New DataTable
        Dim SpaceSel As Integer = My.Settings.CPL_M_Small - 25
        Dim TotalHutang As Double = 0
        Try
            Dim SQLHutang As String
            Dim TotalnyaHutang As String
            SQLHutang = "SELECT * FROM Hutang_Query WHERE " & RentangSQL("TglFaktur", dtDari.Value.Date, dtSampai.Value.Date)
            DTCreate(SQLHutang, DTHutang)
            If DTHutang.Rows.Count > 0 Then
                TxtMsg += vbCrLf & "PEMBAYARAN HUTANG" & vbCrLf &
                " -----------------------------" & vbCrLf
                Dim IndexR As Integer = 0
                For Each Row In DTHutang.Rows
                    TotalHutang += Row(4)

                    ' Joins columns 2 and 3 with a dash and cuts the result to 19 characters.
                    Dim c01 As String = Row(2) & "-" & Row(3)
                    Dim c01_len As Integer = Len(c01)
                    If c01_len > 19 Then
                        c01 = c01.Remove(19, Len(c01) - 19)
                    End If
                    TxtMsg += "**Supplier : " & c01 & vbCrLf & _
                        "  Nominal  : " & Format(Row("Bayar"), "###,##0") & vbCrLf
                Next
                TotalnyaHutang = Format(TotalHutang, "###,##0")
                TxtMsg += vbCrLf & " TOTAL  : " & TotalnyaHutang & vbCrLf & vbCrLf & Space(SpaceSel - ("USER : " & txtUserName.Text & "").Length) & "USER : " & txtUserName.Text & vbCrLf
            End If
            ' Last step of the chain that GET_Kas_Keluar started.
            Send_Other()
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the accumulated second message to each registered chat, skipping an empty message. The
    ''' form closes only when Hidden is set and reporting is enabled.
    ''' </summary>
    Public Sub Send_Other()
        If My.Settings.Telegram_Report Then
            For Each R In dtTelegram_Registered.Rows
                If TxtMsg <> "" Then SEND_Telegram(R(0), TxtMsg, "Default", "", "")
            Next
            If Hidden Then
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prints the cashier journal rows for the range through Print, using the same user filter as
    ''' GET_Kas_Keluar. With Send True, it then starts the message chain through SEND_Sales_Kasir,
    ''' including the counted-cash section.
    ''' </summary>
    Public Sub Print_Kas_Keluar(ByVal Send As Boolean)
        Dim SQL As String
        If txtKodeUser.Text = "Z_TOTAL" Then
            SQL = "SELECT * FROM Jurnal_Kasir WHERE " & RentangSQL("Tgl_Trx", dtDari.Value.Date, dtSampai.Value.Date)
        Else
            SQL = "SELECT * FROM Jurnal_Kasir WHERE " & RentangSQL("Tgl_Trx", dtDari.Value.Date, dtSampai.Value.Date) & " AND UserID='" & ID_User & "'"
        End If
        DTCreate(SQL, dtKasKeluar)
        If dtKasKeluar.Rows.Count > 0 Then
            Print("KAS KELUAR KASIR")
            Print("User    : " & User_Name & "")
            Print("Tanggal : " & dtDari.Value.Date & " SD " & dtSampai.Value.Date & " 23:59:59" & "")
            Print("------------------------------")
            Dim IndexR As Integer = 0
            For Each Row In dtKasKeluar.Rows
                Dim c0 As String = Row(3)
                Dim c0_len As Integer = Len(c0) + Len("**Akun   : ")
                ' Trims the text so label plus text fits CPL_Small. With CPL_Small 32 and an
                ' 11-character label, an account name longer than 21 characters is cut to 21.
                If c0_len > My.Settings.CPL_Small Then
                    c0 = c0.Remove(My.Settings.CPL_Small - Len("**Akun   : "))
                End If
                Dim c1 As String = Row(4)
                Dim c1_len As Integer = Len(c1) + Len("  Ket    : ")
                If c1_len > My.Settings.CPL_Small Then
                    c1 = c1.Remove(My.Settings.CPL_Small - Len("  Ket    : "))
                End If
                Print(eNmlText & eLeft & "**Akun   : " & c0 & "")
                Print(eNmlText & eLeft & "  Ket    : " & c1 & "")
                ' Nominal is read from column index 5 here, while GET_Kas_Keluar uses the Nominal
                ' column by name.
                Print(eNmlText & eLeft & "  Nominal: " & Format(Row(5), "###,##0") & "")
            Next
        End If
        If Send Then
            SEND_Sales_Kasir(txtUserName.Text, Modal1, Jual1, Discount1, Charge1, Piutang_Out1, Piutang_In1, Hutang1, Beli1, Kas_Keluar1, Retur1, Pending1, Card1, Cash1, Saldo1, True)
        End If
    End Sub

    ''' <summary>
    ''' Reads Modal for ID_User into the Modal field, using 0 for a null value. If no row exists for
    ''' the user, Modal keeps the value from the previous user.
    ''' </summary>
    Public Sub Hitung_Saldo()
        Try
            Dim dt As DataTable
            dt = New DataTable
            DTCreate("SELECT * FROM Sales_User WHERE User_ID='" & ID_User & "'", dt)
            For Each R As DataRow In dt.Rows
                If Not R.IsNull("Modal") Then
                    Modal = R.Item("Modal")
                Else
                    Modal = 0
                End If
            Next
        Catch ex As Exception
            MsgBox("Hitung Saldo " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Removes the summary row before SUM_ADD_DG runs, so the old totals are not added into the new
    ''' sum.
    ''' </summary>
    Public Sub Del_Sumaries()
        Try
            Dim cmd As New SqlCommand
            With cmd
                .CommandText = "DELETE FROM Sales_User WHERE User_ID='Z_TOTAL'"
                SQL_Safe.ExecuteNonQuerySafe(cmd, "", True, True)
            End With
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Adds up every numeric column of Sales_User and inserts the results as a new Z_TOTAL row. The
    ''' INSERT lists no columns, so it depends on the table holding exactly these 16 columns in this
    ''' order. The numbers are turned into text with the current culture's formatting.
    ''' </summary>
    Public Sub SUM_ADD_DG()
        Try
            Dim cmd As New SqlCommand
            With cmd
                .Connection = CONN.Open
                .CommandText = "SELECT ISNULL(SUM(Modal),0),ISNULL(SUM(Jual),0),ISNULL(SUM(Discount),0),ISNULL(SUM(Charge),0),ISNULL(SUM(Piutang_Out),0)," & _
                "ISNULL(SUM(Piutang_In),0),ISNULL(SUM(Hutang),0),ISNULL(SUM(Beli),0),ISNULL(SUM(Kas_Keluar),0),ISNULL(SUM(Retur),0),ISNULL(SUM(Pending),0)," & _
                "ISNULL(SUM(Card),0),ISNULL(SUM(Cash),0),ISNULL(SUM(Saldo),0) FROM Sales_User"
                Using sdr As SqlDataReader = .ExecuteReader
                    If sdr.Read Then
                        ' These locals shadow the class fields of the same names, so the per-user
                        ' figures are not overwritten.
                        Dim Modal As Double = sdr.GetValue(0)
                        Dim Jual As Double = sdr.GetValue(1)
                        Dim Discount As Double = sdr.GetValue(2)
                        Dim Charge As Double = sdr.GetValue(3)
                        Dim Piutang_Out As Double = sdr.GetValue(4)
                        Dim Piutang_In As Double = sdr.GetValue(5)
                        Dim Hutang As Double = sdr.GetValue(6)
                        Dim Beli As Double = sdr.GetValue(7)
                        Dim Keluar As Double = sdr.GetValue(8)
                        Dim Retur As Double = sdr.GetValue(9)
                        Dim Pending As Double = sdr.GetValue(10)
                        Dim Card As Double = sdr.GetValue(11)
                        Dim Cash As Double = sdr.GetValue(12)
                        Dim Saldo As Double = sdr.GetValue(13)
                        Dim cmdADD As New SqlCommand
                        With cmdADD
                            .CommandText = "INSERT INTO Sales_User VALUES('Z_TOTAL','Z_TOTAL'," & Modal & "," & Jual & "," & Discount & "," & Charge & "," & Piutang_Out & "," & _
                            Piutang_In & "," & Hutang & "," & Beli & "," & Keluar & "," & Retur & "," & Pending & "," & Card & "," & Cash & "," & Saldo & ")"
                            SQL_Safe.ExecuteNonQuerySafe(cmdADD, "", True, True)
                        End With
                    End If
                End Using
            End With
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        Finally
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Enter looks up the typed code, or opens the search form when the box is empty. F5 opens the
    ''' search form directly.
    ''' </summary>
    Private Sub txtKodeUser_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtKodeUser.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKodeUser.Text <> "" Then
                CEK_USER()
            Else
                btnCari.PerformClick()
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            With Find_User
                .Status = "Sales User"
                .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Fits the form inside the MDI client area, applies the style colour and theme image, then
    ''' syncs Sales_User and runs a full refresh. For example, with a parent height of 900, a ribbon
    ''' of 150 and a status strip of 25, the height is capped at 695.
    ''' </summary>
    Private Sub Me_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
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

        ' Preview stays off until CEK_USER finds a user.
        btnPreview.Enabled = False
        CEK_INSERT_USER()
        ' The full refresh runs on every load, so opening the form recalculates all users for the
        ' default range.
        btnRefresh.PerformClick()
    End Sub

    Private Sub dtDari_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dtDari.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtSampai.Select()
        End If
    End Sub

    Private Sub dtSampai_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dtSampai.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtKodeUser.Select()
        End If
    End Sub

    ''' <summary>
    ''' Sets the shared ReportType and triggers the Reports form's own preview button, which is
    ''' expected to read that value. The summary and header buttons follow the same pattern with
    ''' different report names.
    ''' </summary>
    Private Sub btnPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnPreview.Click
        ReportType = "Periodic Sales Per User"
        With Reports
            .MdiParent = MDI_Parent
            .CR.Dock = DockStyle.Fill
            .lblReport.Visible = False
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            .btnPreview.PerformClick()
        End With
    End Sub

    Private Sub btnPreviewSumaries_Click(sender As System.Object, e As System.EventArgs) Handles btnPreviewSumaries.Click
        ReportType = "Periodic Sales Per User Sumaries"
        With Reports
            .MdiParent = MDI_Parent
            .CR.Dock = DockStyle.Fill
            .lblReport.Visible = False
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            .btnPreview.PerformClick()
        End With
    End Sub

    Private Sub btnClose_Click(sender As Object, e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub btnCari_Click(sender As System.Object, e As System.EventArgs) Handles btnCari.Click
        With Find_User
            .Status = "Sales User"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnHeader_Click(sender As System.Object, e As System.EventArgs) Handles btnHeader.Click
        ReportType = "Periodic Sales Per User Header"
        With Reports
            .MdiParent = MDI_Parent
            .CR.Dock = DockStyle.Fill
            .lblReport.Visible = False
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            .btnPreview.PerformClick()
        End With
    End Sub
    ''' <summary>
    ''' Order matters. Users are recalculated first, the old Z_TOTAL is removed, and only then are
    ''' totals summed. Summing before the delete would include the old totals in the new Z_TOTAL
    ''' row.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        SELECT_SALES_USER()
        Del_Sumaries()
        SUM_ADD_DG()
        DGX_Sales_User()
    End Sub

    ''' <summary>
    ''' Copies the key and name from columns 0 and 1 of the current row into the text boxes, ready
    ''' for print or send.
    ''' </summary>
    Private Sub DGX_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellClick
        txtKodeUser.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
        txtUserName.Text = DGX.Item(1, DGX.CurrentRow.Index).Value
    End Sub

    ''' <summary>
    ''' Saves the edited Modal for the current row, records the change with Uploader_INS, then
    ''' reruns the whole refresh so Saldo and Z_TOTAL include the new Modal. Any exception ends the
    ''' handler without a message.
    ''' </summary>
    Private Sub DGX_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellEndEdit
        Try
            Dim cmd As New SqlCommand
            With cmd
                .CommandText = "Update Sales_User SET Modal=@Modal WHERE User_ID=@User_ID"
                .Parameters.AddWithValue("@Modal", DGX.Item("Modal", DGX.CurrentRow.Index).Value)
                .Parameters.AddWithValue("@User_ID", DGX.Item("User_ID", DGX.CurrentRow.Index).Value)
                SQL_Safe.ExecuteNonQuerySafe(cmd, "", True, True)
            End With
            Uploader_INS("Sales_User", "User_ID", DGX.Item("User_ID", DGX.CurrentRow.Index).Value, "Insert", "", "")
            SELECT_SALES_USER()
            Del_Sumaries()
            SUM_ADD_DG()
            DGX_Sales_User()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Delete removes the current row's Sales_User record after confirmation, but only when the
    ''' grid has more than two rows. The grid is not reloaded here. The next load's CEK_INSERT_USER
    ''' adds the row back if the user still exists in Users.
    ''' </summary>
    Private Sub DGX_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
        If e.KeyCode = Keys.Delete Then
            If DGX.RowCount > 2 Then
                Msg = MsgBox("Delete?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                If Msg = vbNo Then Exit Sub
                Try
                    Dim cmd As New SqlCommand
                    With cmd
                        .CommandText = "DELETE FROM Sales_User WHERE User_ID=@User_ID"
                        .Parameters.AddWithValue("@User_ID", DGX.Item("User_ID", DGX.CurrentRow.Index).Value)
                        SQL_Safe.ExecuteNonQuerySafe(cmd, "", True, True)
                    End With
                Catch ex As Exception
                    MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message, MsgBoxStyle.Critical)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' The Finally closes the printer even if header or body printing throws. If the printer cannot
    ''' be opened, nothing is printed and the printer name is reported instead.
    ''' </summary>
    Public Sub Print_To_Printer()
        StartPrint()
        If prn.PrinterIsOpen = True Then
            Try
                PrintHeader()
                Print_Body()
            Finally
                EndPrint()
            End Try
        Else
            MsgBox("Printer " & My.Settings.Printer_POS & " Tidak dapat diakses", MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' Opens the POS printer and sets CPL from the receipt size setting, reduced by 3.
    ''' </summary>
    Public Sub StartPrint()
        prn.OpenPrint(My.Settings.Printer_POS)
        If My.Settings.Ukuran_Nota = "Small" Then
            CPL = My.Settings.CPL_Small
            CPL = CPL - 3
        ElseIf My.Settings.Ukuran_Nota = "Medium" Then
            CPL = My.Settings.CPL_Medium
            CPL = CPL - 3
        ElseIf My.Settings.Ukuran_Nota = "Medium Small" Then
            CPL = My.Settings.CPL_M_Small
            CPL = CPL - 3
        End If
    End Sub

    ''' <summary>
    ''' Prints the header. The date line shows only dtSampai's text.
    ''' </summary>
    Public Sub PrintHeader()
        Print(eDblStrk & eCentre & eNmlText & eBold & Naper)
        Print(eNmlText & eCentre & "REKAP KASIR")
        PrintDashesDouble()
        Print(eNmlText & eLeft & "ID Kasir : " & txtKodeUser.Text)
        Print(eNmlText & eLeft & "Nama     : " & txtUserName.Text)
        Print(eNmlText & eLeft & "Tanggal  : " & dtSampai.Text)
        PrintDashes()
    End Sub

    ''' <summary>
    ''' Prints the recap from the formatted strings, using three alignment widths: CPL+3 for the
    ''' top-level lines, CPL-2 for indented details and CPL for the (+)/(-) lines. For example, with
    ''' CPL_Small 32, CPL is 29; "MODAL" with "1,500,000" gets 18 spaces for 32 characters, and "
    ''' Penjualan" with "2,000,000" gets 8 spaces for 27.
    ''' </summary>
    Public Sub Print_Body()
        Print(eNmlText & eLeft & "MODAL" & Space(CPL + 3 - "MODAL".Length - Modal1.Length) & Modal1)
        PrintDashes()
        Print(eNmlText & eLeft & " Penjualan" & Space(CPL - 2 - " Penjualan".Length - Jual1.Length) & Jual1)
        Print(eNmlText & eLeft & " Discount" & Space(CPL - 2 - " Discount".Length - Discount1.Length) & Discount1)
        Print(eNmlText & eLeft & " Sure Charge" & Space(CPL - 2 - " Sure Charge".Length - Charge1.Length) & Charge1)
        Print(eNmlText & eLeft & " Jual Kredit" & Space(CPL - 2 - " Jual Kredit".Length - Piutang_Out1.Length) & Piutang_Out1)
        Print(eNmlText & eLeft & " Card" & Space(CPL - 2 - " Card".Length - Card1.Length) & Card1)
        PrintDashes()
        ' Prints CashSales1 from CEK_USER: sales minus discount plus charge minus card.
        Print(eNmlText & eLeft & " (+)PENJUALAN CASH" & Space(CPL - " (+)PENJUALAN CASH".Length - CashSales1.Length) & CashSales1)
        Print(eNmlText & eLeft & " (+)TERIMA PIUTANG" & Space(CPL - " (+)TERIMA PIUTANG".Length - Piutang_In1.Length) & Piutang_In1)
        Print(eNmlText & eLeft & " (-)BAYAR HUTANG" & Space(CPL - " (-)BAYAR HUTANG".Length - Hutang1.Length) & Hutang1)
        Print(eNmlText & eLeft & " (-)PEMBELIAN" & Space(CPL - " (-)PEMBELIAN".Length - Beli1.Length) & Beli1)
        Print(eNmlText & eLeft & " (-)KAS KELUAR" & Space(CPL - " (-)KAS KELUAR".Length - Kas_Keluar1.Length) & Kas_Keluar1)
        Print(eNmlText & eLeft & " (-)RETUR JUAL" & Space(CPL - " (-)RETUR JUAL".Length - Retur1.Length) & Retur1)
        Print(eNmlText & eLeft & " (+)PENDING" & Space(CPL - " (+)PENDING".Length - Pending1.Length) & Pending1)
        PrintDashes()
        Print(eNmlText & eLeft & "TOTAL PENERIMAAN" & Space(CPL + 3 - "TOTAL PENERIMAAN".Length - Cash1.Length) & Cash1)
        PrintDashes()
        Print(eNmlText & eLeft & "TOTAL KAS" & Space(CPL + 3 - "TOTAL KAS".Length - Saldo1.Length) & Saldo1)
        PrintDashes()
        Print(eNmlText & eLeft & "  DAFTAR KAS KELUAR :")
        PrintDashes()
        ' Send is False, so the journal list is only printed and no message is started.
        Print_Kas_Keluar(False)
        Print(eNmlText & vbCrLf & vbCrLf & vbCrLf & vbCrLf)
        ' The cut sequence is sent only when Autocut is enabled.
        If My.Settings.Autocut Then
            Print(vbLf & vbLf & eCut)
        End If
    End Sub

    ''' <summary>
    ''' Each call sends one line plus a line feed to the printer named in settings.
    ''' </summary>
    Public Sub Print(ByVal Line As String)
        prn.SendStringToPrinter(My.Settings.Printer_POS, Line & vbLf)
    End Sub

    ''' <summary>
    ''' Rule width always uses CPL_Small, whatever receipt size is selected.
    ''' </summary>
    Public Sub PrintDashes()
        Print(eDblStrk & eLeft & eNmlText & "-".PadRight(My.Settings.CPL_Small, "-"))
    End Sub

    Public Sub PrintDashesDouble()
        Print(eDblStrk & eLeft & eNmlText & "=".PadRight(My.Settings.CPL_Small, "="))
    End Sub

    Public Sub EndPrint()
        prn.ClosePrint()
    End Sub

    ''' <summary>
    ''' Opens its own printer session, sends eDrawer and closes it again, independent of StartPrint.
    ''' </summary>
    Public Sub OpenDrawer()
        prn.OpenPrint(My.Settings.Printer_POS)
        If prn.PrinterIsOpen = True Then
            Print(eDrawer)
            EndPrint()
        End If
    End Sub

    ''' <summary>
    ''' Needs both the code and the name. CEK_USER reloads the stored strings before printing; if
    ''' the code is not found, the strings from the previous lookup are printed.
    ''' </summary>
    Private Sub btnPrintSumaries_Click(sender As Object, e As System.EventArgs) Handles btnPrintSumaries.Click
        If txtKodeUser.Text = "" Or txtUserName.Text = "" Then Exit Sub
        Try
            CEK_USER()
            Print_To_Printer()
        Catch ex As Exception
            MsgBox("Print failed : " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the Z_TOTAL row, which holds the sum of all users from the last refresh.
    ''' </summary>
    Private Sub btnPrintSumariesAll_Click(sender As Object, e As System.EventArgs) Handles btnPrintSumariesAll.Click
        txtKodeUser.Text = "Z_TOTAL"
        txtUserName.Text = "Z_TOTAL"
        CEK_USER()
        Try
            Print_To_Printer()
        Catch ex As Exception
            MsgBox("Print failed : " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the stored strings, then Print_Kas_Keluar(True) writes the journal list through
    ''' Print and sends the recap with the counted-cash section.
    ''' </summary>
    Private Sub btnSend_Click(sender As Object, e As System.EventArgs) Handles btnSend.Click
        If txtKodeUser.Text = "" Or txtUserName.Text = "" Then Exit Sub
        CEK_USER()
        Print_Kas_Keluar(True)
    End Sub
    ''' <summary>
    ''' Sends the Z_TOTAL recap without the counted-cash section.
    ''' </summary>
    Private Sub btnSendAll_Click(sender As Object, e As System.EventArgs) Handles btnSendAll.Click
        txtKodeUser.Text = "Z_TOTAL"
        txtUserName.Text = "Z_TOTAL"
        CEK_USER()
        SEND_Sales_Kasir(txtUserName.Text, Modal1, Jual1, Discount1, Charge1, Piutang_Out1, Piutang_In1, Hutang1, Beli1, Kas_Keluar1, Retur1, Pending1, Card1, Cash1, Saldo1, False)
    End Sub

    ''' <summary>
    ''' Rebuilds Sales_Cash with one row per day and one column per user holding that day's Cash,
    ''' plus a Total column. It then exports the range to an .xls file in the chosen folder. Modal
    ''' and Saldo are not used here.
    ''' </summary>
    Private Sub btnRekapExcel_Click(sender As Object, e As System.EventArgs) Handles btnRekapExcel.Click
        Me.Cursor = Cursors.WaitCursor
        PB.Value = 0
        Dim cmd As New SqlCommand
        Try
            ' Drops and recreates the table on every run. Any error is ignored and the steps below
            ' continue.
            cmd.CommandText = "IF OBJECT_ID('[dbo].[Sales_Cash]', 'U') IS NOT NULL DROP TABLE [dbo].[Sales_Cash]; CREATE TABLE [dbo].[Sales_Cash]([Tgl] [smalldatetime] NULL, [Total] [numeric] (18, 2) NULL ) ON [PRIMARY]"
            SQL_Safe.ExecuteNonQuerySafe(cmd, "", True, True)
        Catch ex As Exception

        End Try
        Dim dt As New DataTable
        DTCreate("SELECT * FROM Users", dt)
        For Each R As DataRow In dt.Rows
            With cmd
                ' The column name is UserName with spaces removed. Two users whose names differ
                ' only in spaces share one column, and the later user in the loop overwrites the
                ' earlier one's value.
                .CommandText = "IF COL_LENGTH('Sales_Cash', '" & R("UserName").ToString.Replace(" ", "") & "') IS NULL ALTER TABLE Sales_Cash ADD [" & R("UserName").ToString.Replace(" ", "") & "] numeric(18,0)"
                SQL_Safe.ExecuteNonQuerySafe(cmd, "", True, True)
            End With
        Next
        Dim DD As Date = dtDari.Value.Date
        Dim DS As Date = dtSampai.Value.Date
        Dim Tgl As Date = DD
        ' One progress step per user per day; for example, 4 users over 7 days gives 28 steps.
        PB.Maximum = dt.Rows.Count * (DateDiff(DateInterval.Day, Tgl, DS) + 1)
        Do Until Tgl > DS
            Dim TotalCash As Double = 0
            ' Deleting before inserting leaves exactly one row for the day, even when the range is
            ' exported again.
            ParamExec("DELETE FROM Sales_Cash WHERE Tgl=@Tgl", "@Tgl", Tgl)
            ParamExec("INSERT INTO Sales_Cash(Tgl) VALUES(@Tgl)", "@Tgl", Tgl)
            For Each R In dt.Rows
                ID_User = R(0)
                Dim KU As String = R("UserName").ToString.Replace(" ", "")
                Application.DoEvents()
                SUM_Jual(Tgl, Tgl)
                SUM_Piutang(Tgl, Tgl)
                SUM_Hutang(Tgl, Tgl)
                SUM_Beli(Tgl, Tgl)
                SUM_Card(Tgl, Tgl)
                SUM_Jurnal(Tgl, Tgl)
                SUM_Retur(Tgl, Tgl)
                SUM_Pending(Tgl, Tgl)
                ' Same Cash formula as SELECT_SALES_USER, for a single day.
                Cash = Jual - Discount + Charge + Piutang_In - Piutang_Out - Hutang - Kas_Keluar - Retur - Card + Pending - Beli
                TotalCash += Cash
                ParamExec("UPDATE Sales_Cash SET [" & KU & "]=@Cash WHERE Tgl=@Tgl", "@Cash", Cash, "@Tgl", Tgl)
                PB.Value += 1
            Next
            ' Total is the sum of every user's Cash for that day.
            ParamExec("UPDATE Sales_Cash SET Total=@Total WHERE Tgl=@Tgl", "@Total", TotalCash, "@Tgl", Tgl)
            Tgl = Tgl.AddDays(1)
        Loop
        Me.Cursor = Cursors.Default
        Dim Result As DialogResult = ExportFolder.ShowDialog()
        If Result = System.Windows.Forms.DialogResult.OK Then
            Dim Pathnya As String
            Try
                Dim DTCash As New DataTable
                DTCreate("SELECT * FROM Sales_Cash WHERE " & RentangSQL("Tgl", dtDari.Value.Date, dtSampai.Value.Date), DTCash)
                Dim dsCash As New DataSet
                dsCash.Tables.Add(DTCash)
                Pathnya = ExportFolder.SelectedPath & "\" & "Sales User" & "-" & dtDari.Value.Date & "-" & dtSampai.Value.Date & ".xls"
                WriteXLSFile(Pathnya, dsCash, "Cash Sales")
            Catch ex As Exception
                MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds daily figures in Sales_User_Rekap for the user named in txtUserName, then opens the
    ''' rekap report. If no name is selected, it opens the user search instead.
    ''' </summary>
    Private Sub btnRekap_Click(sender As Object, e As System.EventArgs) Handles btnRekap.Click
        If txtUserName.Text = "" Then
            MsgBox("Silahkan Pilih User", MsgBoxStyle.Information)
            btnCari.PerformClick()
        Else
            Me.Cursor = Cursors.WaitCursor
            PB.Value = 0
            Dim cmd As New SqlCommand
            With cmd
                Try
                    ' Runs the setup script. Errors whose message contains "already" are ignored,
                    ' so running it again, when the objects exist, shows no message.
                    .CommandText = System.IO.File.ReadAllText(SQLFile & "\Sales_User_Rekap.sql")
                    SQL_Safe.ExecuteNonQuerySafe(cmd, "", True, True)
                Catch ex As Exception
                    If ex.Message.ToString.Contains("already") Then
                    Else
                        MsgBox(ex.Message, MsgBoxStyle.Critical)
                    End If
                End Try
                Dim DD As Date = dtDari.Value.Date
                Dim DS As Date = dtSampai.Value.Date
                Dim Tgl As Date = DD
                ' One progress step per day. The user is looked up by name, so several Users rows
                ' with the same name each add a step.
                PB.Maximum = DateDiff(DateInterval.Day, Tgl, DS) + 1
                Do Until Tgl > DS
                    Try
                        Dim dt As New DataTable
                        DTCreate("SELECT * FROM Users WHERE UserName='" & txtUserName.Text.Replace("'", "''") & "'", dt)
                        For Each R In dt.Rows
                            ID_User = R(0)
                            Dim UserName As String = R("UserName")
                            Application.DoEvents()
                            SUM_Jual(Tgl, Tgl)
                            SUM_Piutang(Tgl, Tgl)
                            SUM_Hutang(Tgl, Tgl)
                            SUM_Beli(Tgl, Tgl)
                            SUM_Card(Tgl, Tgl)
                            SUM_Jurnal(Tgl, Tgl)
                            SUM_Retur(Tgl, Tgl)
                            SUM_Pending(Tgl, Tgl)
                            Cash = Jual - Discount + Charge + Piutang_In - Piutang_Out - Hutang - Kas_Keluar - Retur - Card + Pending - Beli
                            Dim cmdRekap As New SqlCommand
                            With cmdRekap
                                ' Delete, insert, then update keeps exactly one row per day and
                                ' user. The date and numbers are turned into text with the current
                                ' culture's formatting.
                                .CommandText = "DELETE FROM Sales_User_Rekap WHERE Tgl='" & Tgl & "' AND User_ID='" & ID_User & "'"
                                SQL_Safe.ExecuteNonQuerySafe(cmdRekap, "", True, True)
                                .CommandText = "INSERT INTO Sales_User_Rekap (Tgl,User_ID,UserName) Values ('" & Tgl & "','" & ID_User & "','" & UserName.Replace("'", "''") & "')"
                                SQL_Safe.ExecuteNonQuerySafe(cmdRekap, "", True, True)
                                .CommandText = "UPDATE Sales_User_Rekap SET Jual=" & Jual & ",Discount=" & Discount & ",Charge=" & Charge & ",Piutang_Out=" & _
                                    Piutang_Out & ",Piutang_In=" & Piutang_In & ",Hutang=" & Hutang & ",Beli=" & Beli & ", Kas_Keluar=" & Kas_Keluar & _
                                    ",Retur=" & Retur & ",Pending=" & Pending & ",Card=" & Card & ",Cash=" & Cash & _
                                    " WHERE User_ID='" & ID_User & "' AND Tgl='" & Tgl & "'"
                                SQL_Safe.ExecuteNonQuerySafe(cmdRekap, "", True, True)
                            End With
                            PB.Value += 1
                        Next
                    Catch ex As Exception
                        MsgBox("INSERT SALES USER REKAP " & ex.Message, MsgBoxStyle.Critical)
                    End Try
                    Tgl = Tgl.AddDays(1)
                Loop
            End With
            Me.Cursor = Cursors.Default
            ' The report reads the rows just written to Sales_User_Rekap.
            ReportType = "Rekap Sales User"
            With Reports
                .MdiParent = MDI_Parent
                .CR.Dock = DockStyle.Fill
                .lblReport.Visible = False
                .lblReport.Text = ReportType
                .Show()
                .Focus()
                .btnPreview.PerformClick()
            End With
        End If
    End Sub
End Class
