' Rebuilds automatic daily journals for a chosen date range from the sales, purchase, stock,
' receivable, payable, return, cashier and commission tables. For each day, btnProses_Click builds
' one journal number and deletes any Jurnal_Detail and Jurnal_Head rows under it. It then calls a
' fixed sequence of posting methods; each sums one source table for that day and inserts debit and
' credit lines into Jurnal_Detail. The methods share form-level state: CurrD and JID identify the
' day, Idx numbers the lines, Total accumulates a nominal, and Jasa, HPP_Jasa, Nominal_Retur,
' Persediaan and PPN carry amounts from one step to a later one, so the call order matters.
' btnBatal_Click walks the same range and only deletes each day's journal.
Option Explicit On
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar

''' <summary>
''' Form with the range pickers dtDari and dtSampai, the progress bar PB and the btnProses and
''' btnBatal buttons. Every posting method works on the form-level fields below and runs on the UI
''' thread, between the control changes made by the button handlers.
''' </summary>
Public Class Proses_Jurnal
    ''' <summary>
    ''' JID is the current day's journal number. Every line inserted that day carries it, and
    ''' DELETE_Jurnal, INS_Head and the uploader calls use it too. Total is zeroed at the start of
    ''' each day and raised by several posting methods; INS_Head stores its value as the head
    ''' Nominal. Discount, Bayar and Sisa are overwritten by JualHead for the current day.
    ''' </summary>
    Dim JID As Long, Total As Double, Discount As Double, Bayar As Double, Sisa As Double
    ''' <summary>
    ''' Filled by JualJasa with the day's service subtotal and service cost, then read by JualHead
    ''' and JualDetail to move revenue and cost into separate service accounts. They are not zeroed
    ''' per day, so each day depends on JualJasa reassigning them.
    ''' </summary>
    Dim Jasa As Double, HPP_Jasa As Double
    Dim Idx As Integer = 0, startP As Date, endP As Date, CurrD As Date, Nominal_Retur, Persediaan, PPN As Double
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Matches the form background to the style index saved in My.Settings.Style; an index outside
    ''' 0 to 9 leaves the designer colour in place. Both date pickers start on today, so a run
    ''' without changes posts only the current day.
    ''' </summary>
    Private Sub Proses_Jurnal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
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
        dtDari.Value = Date.Today.Date
        dtSampai.Value = Date.Today.Date
    End Sub
    ''' <summary>
    ''' Reposts every day in the chosen range. The controls are disabled for the whole run because
    ''' the posting methods call Application.DoEvents. Without that, the user could start a second
    ''' run or change the range while the loop is still writing rows.
    ''' </summary>
    Private Sub btnProses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProses.Click
        startP = dtDari.Value.Date
        ' The end bound becomes the last second of the chosen day, converted back to Date from the
        ' concatenated text. The last CurrD, which sits at midnight, is therefore still inside the
        ' range, and the next midnight stops the loop.
        endP = dtSampai.Value.Date & " 23:59:59"

        CurrD = startP
        PB.Value = 0
        ' Each day advances PB 24 times, once before every step except Mix_Card, so the maximum is
        ' the number of days times 24. For a three-day range DateDiff gives 2, plus 1 gives 3,
        ' times 24 gives 72. Math.Max holds the value at 0 when the end date precedes the start
        ' date. In that case the loop never runs, because startP is already past endP.
        PB.Maximum = Math.Max(0, (DateDiff(DateInterval.Day, CurrD, endP) + 1) * 24)

        btnProses.Enabled = False 'Disable proses button       

        btnBatal.Enabled = False
        dtDari.Enabled = False
        dtSampai.Enabled = False

        ' Each pass posts one day. CurrD starts at midnight of dtDari and moves forward one day at
        ' a time until it passes endP.
        Do Until CurrD > endP
            ' The journal number is the day's yyMMdd digits followed by 1000, converted to Long.
            ' Each calendar day therefore maps to exactly one number, and reposting a day writes
            ' to the same journal number.
            JID = Format(CurrD, "yyMMdd") & "1000"
            Total = 0

            ' Clearing the day's existing lines and head first keeps a rerun from stacking a
            ' second set of lines under the same journal number.
            DELETE_Jurnal()

            PB.Value += 1
            ' JualJasa must precede JualHead and JualDetail because it sets Jasa and HPP_Jasa.
            ' Both of those methods use these fields to decide whether to split revenue and cost,
            ' and by how much.
            JualJasa()

            PB.Value += 1
            JualHead()

            PB.Value += 1
            JualDetail()

            PB.Value += 1
            ' Kas and Mix_Card write the debit side of the day's sales payments, next to the
            ' revenue, discount and receivable lines that JualHead wrote.
            Kas()

            ' Mix_Card has no progress step of its own, which is why PB.Maximum counts 24 steps
            ' per day and not 25.
            Mix_Card()

            PB.Value += 1
            ' INS_Head stores Total as it stands here. At this point that is JualHead's sales
            ' total, because JualJasa, JualDetail, Kas and Mix_Card leave it unchanged. Amounts
            ' that later steps add to Total this day are not written to Jurnal_Head by this loop.
            INS_Head()

            PB.Value += 1
            Stock_Atur()

            PB.Value += 1
            Penggunaan_Stock()

            PB.Value += 1
            Piutang()

            PB.Value += 1
            Kas_Piutang()

            PB.Value += 1
            ' Retur_Piutang resets Nominal_Retur and Kas_Retur adds to it. Both must run before
            ' Biaya_Retur, which splits that combined return amount.
            Retur_Piutang()

            PB.Value += 1
            Kas_Retur()

            PB.Value += 1
            Biaya_Retur()

            PB.Value += 1
            LR_By_HPP()

            PB.Value += 1
            ' GET_Persediaan_PPN fills the Persediaan and PPN fields that BeliHead posts, so it
            ' has to run before BeliHead.
            GET_Persediaan_PPN()

            PB.Value += 1
            BeliHead()

            PB.Value += 1
            Kas_Beli()

            PB.Value += 1
            Hutang()

            PB.Value += 1
            Kas_Hutang()

            PB.Value += 1
            Retur_Hutang()

            PB.Value += 1
            Kas_Retur_Beli()

            PB.Value += 1
            Retur_Beli()

            PB.Value += 1
            Jurnal_Kasir()

            PB.Value += 1
            Komisi()

            PB.Value += 1
            Kas_Komisi()

            ' AddDays keeps CurrD at midnight, so every query compares against the start of a day.
            CurrD = CurrD.AddDays(1)
        Loop

        btnProses.Enabled = True
        btnBatal.Enabled = True
        dtSampai.Enabled = True
        dtDari.Enabled = True
    End Sub
    ''' <summary>
    ''' Sums the service-invoice subtotal and service cost for the current day into Jasa and
    ''' HPP_Jasa; it inserts nothing itself. Only invoices with a Kas_ID, Jurnal_ID 'Auto' and Jenis
    ''' '1000' count. The aggregate returns one row even with no matches, and ISNULL turns empty
    ''' sums into 0, so a successful call always reassigns both fields.
    ''' </summary>
    Sub JualJasa()
        Dim CMD0 As New SqlClient.SqlCommand
        Try
            With CMD0
                ' The date goes in as text from CStr, so matching TglFaktur depends on the server
                ' converting that text to the column's type. The other summary queries in this
                ' class pass the date the same way.
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .CommandText = "SELECT ISNULL(SUM(Subtotal),0) AS Jasa,ISNULL(SUM(SubHPP),0) AS HPP_Jasa FROM Jual_Head_Jasa WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND Jenis='1000' AND TglFaktur=@Tanggal"
            End With
            ' Reader is reassigned by every query method in this class. Each method reads its
            ' single aggregate row before the next method replaces the reader.
            Reader = SQL_Safe.ExecuteReaderSafe(CMD0)
            While Reader.Read
                Jasa = Reader.Item("Jasa")
                HPP_Jasa = Reader.Item("HPP_Jasa")
            End While
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Posts the sales side for the day: revenue as a credit, and discounts and unpaid balances as
    ''' debits. The cash and bank debits for the paid part come afterwards from Kas and Mix_Card.
    ''' Its sums go into the form fields, and its Total is the value that INS_Head later stores for
    ''' the day.
    ''' </summary>
    Sub JualHead()
        Dim CMD0 As New SqlClient.SqlCommand
        Try
            With CMD0
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .CommandText = "SELECT ISNULL(SUM(Total),0) AS Total,ISNULL(SUM(Discount),0) AS Discount,ISNULL(SUM(Disc_Akhir),0) AS Disc_Akhir,ISNULL(SUM(Bayar),0) AS Bayar,ISNULL(SUM(Sisa),0) AS Sisa FROM JualHead WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND TglFaktur=@Tanggal"
            End With
            Reader = SQL_Safe.ExecuteReaderSafe(CMD0)
            While Reader.Read
                Total = Reader.Item("Total")
                ' The item-level discount and the invoice-end discount (Disc_Akhir) are posted
                ' together as one discount amount.
                Discount = Reader.Item("Discount") + Reader.Item("Disc_Akhir")
                Bayar = Reader.Item("Bayar")
                Sisa = Reader.Item("Sisa")
            End While

            ' A day with no sales figures posts nothing here, and Total keeps the 0 set by the
            ' loop.
            If Total = 0 And Discount = 0 And Bayar = 0 And Sisa = 0 Then
                Exit Sub
            End If

            Dim CMD1 As New SqlClient.SqlCommand
            With CMD1
                If Total <> 0 Then
                    ' Revenue is split only when the business is set up for services, separation
                    ' is switched on and the day has service income. Example: Total 1000 and Jasa
                    ' 300 give a sales credit of 700 and a service credit of 300, so the two
                    ' credits still add up to Total.
                    If My.Settings.Usaha_Jasa And My.Settings.PisahkanJasa And Jasa > 0 Then
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Pendapatan_Penjualan & "")
                        .Parameters.AddWithValue("@Nominal", Total - Jasa)
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Penjualan',0,@Nominal,'Penjualan Barang',0)"
                        ' Each insert goes through SQL_Safe.ExecuteNonQuerySafe together with the
                        ' calling method's name, taken by reflection. The same call pattern is
                        ' used for every insert and delete in this class.
                        SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                        .Parameters.AddWithValue("@Idx", Idx + 2)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Penjualan_Jasa & "")
                        .Parameters.AddWithValue("@Nominal", Jasa)
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Penjualan Jasa',0,@Nominal,'Penjualan Jasa',0)"
                        SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                        Idx += 2
                    Else
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Pendapatan_Penjualan & "")
                        .Parameters.AddWithValue("@Nominal", Total)
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Penjualan',0,@Nominal,'Penjualan',0)"
                        SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                        Idx += 1
                    End If
                End If

                ' The discount line uses Idx + 3 and the receivable line uses Idx + 4, both
                ' measured from the counter after the revenue step has advanced it. Example from
                ' Idx 10 without a split: revenue at 11 and Idx becomes 11, discount at 14 and Idx
                ' becomes 12, receivable at 16 and Idx becomes 13. Lines stay in order but are not
                ' numbered contiguously.
                If Discount <> 0 Then
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@No_Trx", JID)
                    .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                    .Parameters.AddWithValue("@Idx", Idx + 3)
                    .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Biaya_Disc & "")
                    .Parameters.AddWithValue("@Nominal", Discount)
                    .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Discount Penjualan',@Nominal,0,'Discount Penjualan',0)"
                    SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                    Idx += 1
                End If

                ' Sisa, the unpaid part of the day's invoices, is debited to receivables. Piutang
                ' later credits the same account with payments recorded in the Piutang table.
                If Sisa <> 0 Then
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@No_Trx", JID)
                    .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                    .Parameters.AddWithValue("@Idx", Idx + 4)
                    .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Piutang & "")
                    .Parameters.AddWithValue("@Nominal", Sisa)
                    .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Piutang Dagang',@Nominal,0,'Piutang Dagang',0)"
                    SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                    Idx += 1
                End If
            End With

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Posts the day's cost of goods sold as a debit to the HPP account and a credit to inventory.
    ''' HPP is summed from Jual_Head_HPP under the same Kas_ID and Jurnal_ID filters as JualHead.
    ''' When services are separated, the service cost goes to its own pair of accounts.
    ''' </summary>
    Sub JualDetail()
        Dim HPP As Double
        Dim CMD0 As New SqlClient.SqlCommand

        Try
            With CMD0
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .CommandText = "SELECT ISNULL(SUM(HPP),0) AS HPP FROM Jual_Head_HPP WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND TglFaktur=@Tanggal"
            End With
            Reader = SQL_Safe.ExecuteReaderSafe(CMD0)
            While Reader.Read
                HPP = Reader.Item("HPP")
            End While

            ' A day with no summed cost posts neither pair, including the service pair, even when
            ' HPP_Jasa is not 0.
            If HPP = 0 Then Exit Sub

            ' This test checks only PisahkanJasa and Jasa, without the Usaha_Jasa setting that
            ' JualHead also checks. Example: HPP 600 and HPP_Jasa 150 give a goods pair of 450 and
            ' a service pair of 150, which together equal the summed 600.
            If My.Settings.PisahkanJasa And Jasa > 0 Then
                HPP -= HPP_Jasa
            End If

            Dim CMD1 As New SqlClient.SqlCommand
            With CMD1
                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                ' Both lines of this pair are given Idx + 1, so they share one line number, and
                ' the counter then moves on by 2. The service pair below likewise shares Idx + 2.
                .Parameters.AddWithValue("@Idx", Idx + 1)
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.HPP & "")
                .Parameters.AddWithValue("@Nominal", HPP)
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'HPP Penjualan',@Nominal,0,'HPP Penjualan',0)"
                SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .Parameters.AddWithValue("@Idx", Idx + 1)
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Persediaan & "")
                .Parameters.AddWithValue("@Nominal", HPP)
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'HPP Penjualan',0,@Nominal,'HPP Penjualan',0)"
                SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With

            Idx += 2

            If My.Settings.PisahkanJasa And Jasa > 0 Then
                With CMD1
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@No_Trx", JID)
                    .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                    .Parameters.AddWithValue("@Idx", Idx + 2)
                    .Parameters.AddWithValue("@KodeAkun", MDI_Parent.HPP_Jasa & "")
                    .Parameters.AddWithValue("@Nominal", HPP_Jasa)
                    .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'HPP Penjualan',@Nominal,0,'HPP Jasa',0)"
                    SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                    .Parameters.Clear()
                    .Parameters.AddWithValue("@No_Trx", JID)
                    .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                    .Parameters.AddWithValue("@Idx", Idx + 2)
                    .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Persediaan_Jasa & "")
                    .Parameters.AddWithValue("@Nominal", HPP_Jasa)
                    .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'HPP Penjualan',0,@Nominal,'HPP Jasa',0)"
                    SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With

                Idx += 2
            End If

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Debits each cash account used for the day's sales payments, one line per Kas_ID. The amount
    ''' is Bayar minus Charge minus the summed Nominal; that Nominal is the part Mix_Card posts
    ''' under bank accounts. Example: Bayar 500, Charge 20 and Nominal 100 give a cash debit of 380.
    ''' </summary>
    Sub Kas()
        Dim NoAcc As String, Nominal As Double
        Dim DTKas0 As New DataTable, DRKas0 As DataRow

        Try
            'ENTRY UNTUK KAS
            DTCreate("SELECT Kas_ID,SUM(Bayar),SUM(Charge),SUM(Sisa),ISNULL(SUM(Nominal),0) FROM Jual_Head_Payment WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND TglFaktur='" & CurrD & "' Group By Kas_ID", DTKas0)
            If DTKas0.Rows.Count > 0 Then
                For Each DRKas0 In DTKas0.Rows
                    ' DoEvents keeps the form repainting during long runs. The controls disabled
                    ' in btnProses_Click stop a second run from starting in the meantime.
                    System.Windows.Forms.Application.DoEvents()

                    NoAcc = DRKas0.Item(0)
                    Nominal = DRKas0.Item(1) - DRKas0.Item(2)
                    ' Only the Nominal sum is wrapped in ISNULL, so a cash group with no card or
                    ' mix portion subtracts 0.
                    Nominal -= DRKas0.Item(4)

                    Dim CMD0 As New SqlClient.SqlCommand
                    With CMD0
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", NoAcc)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Nominal))
                        .Parameters.AddWithValue("@Kredit", 0)
                        .Parameters.AddWithValue("@Keterangan", "Penjualan")
                        ' Unlike the summary methods, the cash lines pass NamaAkun and Keterangan
                        ' as parameters and send Debet as Decimal. They also pass CurrD as a Date,
                        ' not as text.
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        SQL_Safe.ExecuteNonQuerySafe(CMD0, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    End With
                    Idx += 1
                Next
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Debits each bank account named in Account with the summed Nominal of the day's sales
    ''' payments, one line per Account. It reads the same Jual_Head_Payment rows as Kas, but only
    ''' those with an Account. The Nominal that Kas leaves out of cash is posted here.
    ''' </summary>
    Sub Mix_Card()
        Dim NoAcc As String, Nominal As Double
        Dim Str As String, DTKas0 As New DataTable, DRKas0 As DataRow

        Try
            'ENTRY UNTUK BANK(Mix dan Card)
            Str = "SELECT Account,SUM(Bayar),SUM(Charge),SUM(Sisa),ISNULL(SUM(Nominal),0) " &
                  "FROM Jual_Head_Payment " &
                  "WHERE Kas_ID IS NOT NULL " &
                  "AND Account IS NOT NULL " &
                  "AND Jurnal_ID='Auto' " &
                  "AND TglFaktur='" & CurrD & "' Group By Account"
            DTCreate(Str, DTKas0)
            If DTKas0.Rows.Count > 0 Then
                For Each DRKas0 In DTKas0.Rows
                    System.Windows.Forms.Application.DoEvents()
                    NoAcc = DRKas0.Item(0)
                    ' Only column 4, the Nominal sum, becomes the bank debit.
                    Nominal = DRKas0.Item(4)

                    Dim CMD0 As New SqlClient.SqlCommand
                    With CMD0
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", NoAcc)
                        .Parameters.AddWithValue("@NamaAkun", "Bank")
                        .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Nominal))
                        .Parameters.AddWithValue("@Kredit", 0)
                        .Parameters.AddWithValue("@Keterangan", "Penjualan")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        SQL_Safe.ExecuteNonQuerySafe(CMD0, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    End With
                    Idx += 1
                Next
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Posts the day's stock adjustments: the summed AturStock subtotal is debited to inventory and
    ''' credited to Pendapatan_Stok. A negative sum passes the zero check and is written as negative
    ''' amounts on both lines.
    ''' </summary>
    Sub Stock_Atur()
        Dim Nominal As Double

        Dim CMD0 As New SqlClient.SqlCommand

        Try
            With CMD0
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .CommandText = "SELECT ISNULL(SUM(Subtotal),0) AS Total FROM AturStock WHERE Jurnal_ID='Auto' AND Tanggal=@Tanggal"
            End With
            Reader = SQL_Safe.ExecuteReaderSafe(CMD0)
            While Reader.Read
                Nominal = Reader.Item("Total")
            End While

            If Nominal = 0 Then
                Exit Sub
            End If

            Dim CMD1 As New SqlClient.SqlCommand
            With CMD1
                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .Parameters.AddWithValue("@Idx", Idx + 1)
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Persediaan & "")
                .Parameters.AddWithValue("@Nominal", Nominal)
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Persediaan Barang',@Nominal,0,'Penyesuaian Stock',0)"
                SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .Parameters.AddWithValue("@Idx", Idx + 2)
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Pendapatan_Stok & "")
                .Parameters.AddWithValue("@Nominal", Nominal)
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Penyesuaian Stok',0,@Nominal,'Penyesuaian Stock',0)"
                SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                ' The adjustment is added to Total, although this day's head row was already
                ' written by INS_Head.
                Total += Nominal
            End With
            Idx += 2

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Records the stock used up during the day from the PStockHead totals. The amount is debited
    ''' to PenggunaanStock and credited to inventory, the reverse direction of Stock_Atur's
    ''' inventory line.
    ''' </summary>
    Sub Penggunaan_Stock()
        Dim Nominal As Double

        Dim CMD0 As New SqlClient.SqlCommand

        Try
            With CMD0
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .CommandText = "SELECT ISNULL(SUM(Total),0) AS Total FROM PStockHead WHERE Jurnal_ID='Auto' AND Tanggal=@Tanggal"
            End With
            Reader = SQL_Safe.ExecuteReaderSafe(CMD0)
            While Reader.Read
                Nominal = Reader.Item("Total")
            End While

            If Nominal = 0 Then
                Exit Sub
            End If

            Dim CMD1 As New SqlClient.SqlCommand
            With CMD1
                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .Parameters.AddWithValue("@Idx", Idx + 1)
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.PenggunaanStock & "")
                .Parameters.AddWithValue("@Nominal", Nominal)
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Penggunaan Stock',@Nominal,0,'Penggunaan Stock',0)"
                SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .Parameters.AddWithValue("@Idx", Idx + 2)
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Persediaan & "")
                .Parameters.AddWithValue("@Nominal", Nominal)
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Persediaan Barang',0,@Nominal,'Penggunaan Stock',0)"
                SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Total += Nominal
            End With
            Idx += 2

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Credits the receivables account with the day's payments recorded in the Piutang table. The
    ''' filter drops rows whose Kas_ID equals the inventory account code. Because &lt;&gt; is never
    ''' true against NULL, rows without a Kas_ID are dropped as well. Kas_Piutang uses the same
    ''' filter, so its cash debits add up to this credit.
    ''' </summary>
    Sub Piutang()
        Dim Nominal As Double
        Dim CMD0 As New SqlClient.SqlCommand

        Try
            With CMD0
                .Parameters.AddWithValue("@Akun", MDI_Parent.Persediaan & "")
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .CommandText = "SELECT ISNULL(SUM(Bayar),0) AS Total FROM Piutang WHERE Kas_ID <>@Akun AND Jurnal_ID='Auto' AND TglFaktur=@Tanggal"
            End With
            Reader = SQL_Safe.ExecuteReaderSafe(CMD0)
            While Reader.Read
                ' The single aggregate row sets Nominal; with no matching rows ISNULL makes it 0,
                ' and the method exits before inserting.
                Nominal = Reader.Item("Total")
            End While

            If Nominal = 0 Then
                Exit Sub
            End If

            Dim CMD1 As New SqlClient.SqlCommand
            With CMD1
                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .Parameters.AddWithValue("@Idx", Idx + 1)
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Piutang & "")
                .Parameters.AddWithValue("@Nominal", Nominal)
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Piutang Dagang',0,@Nominal,'Penerimaan Piutang',0)"
                SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Total += Nominal
            End With
            Idx += 1

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the cash side of receivable payments, one debit per Kas_ID. The inventory account
    ''' code is joined into the SQL text here, while Piutang passes it as a parameter; both compare
    ''' against the same value.
    ''' </summary>
    Sub Kas_Piutang()
        Dim NoAcc As String, Nominal As Double
        Dim Str As String, DTKas0 As New DataTable, DRKas0 As DataRow

        Try
            'ENTRY UNTUK KAS
            Str = "SELECT Kas_ID,SUM(Bayar) FROM Piutang WHERE Kas_ID <>'" & MDI_Parent.Persediaan & "' AND Jurnal_ID='Auto' AND TglFaktur='" & CurrD & "' Group By Kas_ID"
            DTCreate(Str, DTKas0)
            If DTKas0.Rows.Count > 0 Then
                For Each DRKas0 In DTKas0.Rows
                    System.Windows.Forms.Application.DoEvents()

                    NoAcc = DRKas0.Item(0)
                    Nominal = DRKas0.Item(1)

                    Dim CMD0 As New SqlClient.SqlCommand
                    With CMD0
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", NoAcc)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Nominal))
                        .Parameters.AddWithValue("@Kredit", 0)
                        .Parameters.AddWithValue("@Keterangan", "Penerimaan Piutang")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        SQL_Safe.ExecuteNonQuerySafe(CMD0, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    End With
                    Idx += 1
                Next
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Posts cost-price adjustments from the LR_By_HPP table for the day: a debit to inventory and
    ''' a credit to Pendapatan_HPP. It follows the same zero-skip and two-line pattern as
    ''' Stock_Atur.
    ''' </summary>
    Sub LR_By_HPP()
        Dim Nominal As Double
        Dim CMD0 As New SqlClient.SqlCommand

        Try
            With CMD0
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .CommandText = "SELECT ISNULL(SUM(Subtotal),0) AS Total FROM LR_By_HPP WHERE Jurnal_ID='Auto' AND Tanggal=@Tanggal"
            End With
            Reader = SQL_Safe.ExecuteReaderSafe(CMD0)
            While Reader.Read
                Nominal = Reader.Item("Total")
            End While

            If Nominal = 0 Then
                Exit Sub
            End If

            Dim CMD1 As New SqlClient.SqlCommand
            With CMD1
                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .Parameters.AddWithValue("@Idx", Idx + 1)
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Persediaan & "")
                .Parameters.AddWithValue("@Nominal", Nominal)
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Persediaan Barang',@Nominal,0,'LR_HPP Stock',0)"
                SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .Parameters.AddWithValue("@Idx", Idx + 2)
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Pendapatan_HPP & "")
                .Parameters.AddWithValue("@Nominal", Nominal)
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Penyesuaian Harga Pokok',0,@Nominal,'LR_HPP Stock',0)"
                SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Total += Nominal
            End With
            Idx += 2

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Handles sales returns settled against receivables, that is, returns with no Kas_ID; their
    ''' summed Nominal is credited to receivables. Nominal_Retur is reset first so it holds only
    ''' this day's returns. An early exit on zero leaves it at 0 for Kas_Retur to add to.
    ''' </summary>
    Sub Retur_Piutang()
        Nominal_Retur = 0
        Dim Nominal As Double
        Dim CMD0 As New SqlClient.SqlCommand

        Try
            With CMD0
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .CommandText = "SELECT ISNULL(SUM(Nominal),0) AS Total FROM ReturJualHead WHERE Kas_ID IS NULL AND Jurnal_ID='Auto' AND Tanggal=@Tanggal"
            End With
            Reader = SQL_Safe.ExecuteReaderSafe(CMD0)
            While Reader.Read
                Nominal = Reader.Item("Total")
            End While

            If Nominal = 0 Then
                Exit Sub
            End If

            Dim CMD1 As New SqlClient.SqlCommand
            With CMD1
                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .Parameters.AddWithValue("@Idx", Idx + 1)
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Piutang & "")
                .Parameters.AddWithValue("@Nominal", Nominal)
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Piutang Dagang',0,@Nominal,'Retur Jual',0)"
                SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Total += Nominal
                ' Nominal_Retur starts from this receivable credit; Kas_Retur later adds the
                ' cash-refunded part to it.
                Nominal_Retur += Nominal
            End With
            Idx += 1

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Handles sales returns refunded in cash. Each Kas_ID is credited with its summed Nominal, and
    ''' that amount is added to Nominal_Retur for Biaya_Retur.
    ''' </summary>
    Sub Kas_Retur()
        Dim NoAcc As String, Nominal As Double
        Dim Str As String, DTKas0 As New DataTable, DRKas0 As DataRow
        Try
            'ENTRY UNTUK KAS
            Str = "SELECT Kas_ID,SUM(Nominal) FROM ReturJualHead WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND Tanggal='" & CurrD & "' Group By Kas_ID"
            DTCreate(Str, DTKas0)
            If DTKas0.Rows.Count > 0 Then
                For Each DRKas0 In DTKas0.Rows
                    System.Windows.Forms.Application.DoEvents()

                    NoAcc = DRKas0.Item(0)
                    Nominal = DRKas0.Item(1)
                    ' A group that sums to 0 jumps to DiLewat just before Next. It writes no line,
                    ' leaves Idx as it is and adds nothing to Nominal_Retur.
                    If Nominal = 0 Then GoTo DiLewat

                    Dim CMD0 As New SqlClient.SqlCommand
                    With CMD0
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", NoAcc)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        .Parameters.AddWithValue("@Debet", 0)
                        .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Nominal))
                        .Parameters.AddWithValue("@Keterangan", "Retur Jual")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        SQL_Safe.ExecuteNonQuerySafe(CMD0, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    End With
                    Idx += 1
                    Nominal_Retur += Nominal
DiLewat:
                Next
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Completes the sales-return entry by debiting the two accounts that balance the credits from
    ''' Retur_Piutang and Kas_Retur. The returned goods' cost, SubHPP summed from ReturJual for the
    ''' day with no Jurnal_ID filter, goes back to inventory, and the rest of Nominal_Retur goes to
    ''' the return expense. Example: credits of 300 and 200 make Nominal_Retur 500; with SubHPP 350
    ''' the debits are 150 and 350, totalling 500.
    ''' </summary>
    Sub Biaya_Retur()
        Dim Nominal As Double

        Dim CMD0 As New SqlClient.SqlCommand

        Try
            With CMD0
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .CommandText = "SELECT ISNULL(SUM(SubHPP),0) AS Total FROM ReturJual WHERE Tanggal=@Tanggal"
            End With
            Reader = SQL_Safe.ExecuteReaderSafe(CMD0)
            While Reader.Read
                Nominal = Reader.Item("Total")
            End While

            ' No zero check comes before these inserts, so both lines are written every day, with
            ' 0 amounts on days without returns.
            Dim CMD1 As New SqlClient.SqlCommand
            With CMD1
                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .Parameters.AddWithValue("@Idx", Idx + 1)
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Biaya_Retur & "")
                .Parameters.AddWithValue("@Nominal", Nominal_Retur - Nominal)
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Retur Penjualan',@Nominal,0,'Retur Jual',0)"
                SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .Parameters.AddWithValue("@Idx", Idx + 2)
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Persediaan & "")
                .Parameters.AddWithValue("@Nominal", Nominal)
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Persediaan Barang',@Nominal,0,'Retur Jual',0)"
                SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Total += Nominal
            End With
            Idx += 2

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Splits the day's BeliHead purchase totals, by tax mode, into an inventory amount and an
    ''' input-tax amount for BeliHead. 'Non PPN' totals go entirely to Persediaan. For 'PPN
    ''' Included' totals, the total divided by PPN_Val goes to Persediaan, and that net value times
    ''' PPN_Decimal goes to PPN. For 'PPN Excluded' totals, the total goes to Persediaan and the
    ''' total times PPN_Decimal goes to PPN. Both fields are zeroed at the start of each call.
    ''' </summary>
    Sub GET_Persediaan_PPN()
        Persediaan = 0
        PPN = 0
        Dim CMD0 As New SqlClient.SqlCommand

        With CMD0
            .Parameters.Clear()
            .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
            .CommandText = "SELECT ISNULL(SUM(Total),0) AS Total FROM BeliHead WHERE TglFaktur=@Tanggal AND Jurnal_ID='Auto' AND PPN='Non PPN'"
        End With
        Reader = SQL_Safe.ExecuteReaderSafe(CMD0)
        ' Each SUM query returns one row, so Read succeeds whenever the query runs, and ISNULL
        ' supplies 0 for a tax mode with no purchases that day.
        If Reader.Read Then
            Persediaan += Reader.Item("Total")
            PPN += 0
        End If
        ' The reader is closed before the next query reassigns Reader.
        Reader.Close()

        With CMD0
            .Parameters.Clear()
            .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
            .CommandText = "SELECT ISNULL(SUM(Total),0) AS Total FROM BeliHead WHERE TglFaktur=@Tanggal AND Jurnal_ID='Auto' AND PPN='PPN Included'"
        End With
        Reader = SQL_Safe.ExecuteReaderSafe(CMD0)
        If Reader.Read Then
            Persediaan += Reader.Item("Total") / PPN_Val
            PPN += (Reader.Item("Total") / PPN_Val) * PPN_Decimal
        End If
        Reader.Close()

        With CMD0
            .Parameters.Clear()
            .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
            .CommandText = "SELECT ISNULL(SUM(Total),0) AS Total FROM BeliHead WHERE TglFaktur=@Tanggal AND Jurnal_ID='Auto' AND PPN='PPN Excluded'"
        End With
        Reader = SQL_Safe.ExecuteReaderSafe(CMD0)
        If Reader.Read Then
            Persediaan += Reader.Item("Total")
            PPN += (Reader.Item("Total")) * PPN_Decimal
        End If
    End Sub
    ''' <summary>
    ''' Posts the day's purchases. Inventory, at the net amount from GET_Persediaan_PPN, is debited;
    ''' the purchase discount and the unpaid balance Sisa are credited; input tax is debited when
    ''' present. Kas_Beli then adds the cash credits for the paid part. The local Total, Discount
    ''' and Sisa hide the form fields of the same names, so JualHead's values are untouched;
    ''' Me.Total reaches the form's running Total.
    ''' </summary>
    Sub BeliHead()

        Dim Total As Double, Discount As Double, Sisa As Double
        Dim CMD0 As New SqlClient.SqlCommand
        Try
            With CMD0
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .CommandText = "SELECT ISNULL(SUM(Total),0) AS Total, ISNULL(SUM(Discount),0) AS Discount,ISNULL(SUM(Sisa),0) AS Sisa, ISNULL(SUM(Disc_Akhir),0) AS Disc_Akhir FROM BeliHead WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND TglFaktur=@Tanggal"
            End With
            Reader = SQL_Safe.ExecuteReaderSafe(CMD0)
            While Reader.Read
                Total = Reader.Item("Total")
                Discount = Reader.Item("Discount") + Reader.Item("Disc_Akhir")
                Sisa = Reader.Item("Sisa")
            End While

            ' The day is skipped only when all three purchase sums are 0; otherwise all three base
            ' lines are written, including any with a 0 amount.
            If Total = 0 And Discount = 0 And Sisa = 0 Then
                Exit Sub
            End If

            Dim CMD1 As New SqlClient.SqlCommand
            With CMD1
                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .Parameters.AddWithValue("@Idx", Idx + 1)
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Persediaan & "")
                .Parameters.AddWithValue("@Nominal", Persediaan)
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Persediaan',@Nominal,0,'Pembelian',0)"
                SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .Parameters.AddWithValue("@Idx", Idx + 2)
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Pendapatan_Disc & "")
                .Parameters.AddWithValue("@Nominal", Discount)
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Discount Pembelian',0,@Nominal,'Pembelian',0)"
                SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .Parameters.AddWithValue("@Idx", Idx + 3)
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Hutang & "")
                .Parameters.AddWithValue("@Nominal", Sisa)
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Hutang Dagang',0,@Nominal,'Pembelian',0)"
                SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                If PPN > 0 Then
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@No_Trx", JID)
                    .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                    .Parameters.AddWithValue("@Idx", Idx + 4)
                    .Parameters.AddWithValue("@KodeAkun", MDI_Parent.HutangPPN & "")
                    .Parameters.AddWithValue("@Nominal", PPN)
                    .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Hutang PPN',@Nominal,0,'Pembelian',0)"
                    SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End If
            End With
            ' Me.Total is the form field; the bare Total in this method is the local purchase sum
            ' being added to it.
            Me.Total += Total
            If PPN > 0 Then
                Idx += 4
            Else
                Idx += 3
            End If

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

    End Sub
    ''' <summary>
    ''' Credits each cash account with the amount paid on the day's purchases, one line per Kas_ID.
    ''' It uses the same Kas_ID and Jurnal_ID filters as BeliHead's sums.
    ''' </summary>
    Sub Kas_Beli()
        Dim NoAcc As String, Nominal As Double
        Dim Str As String, DTKas0 As New DataTable, DRKas0 As DataRow
        Try
            'ENTRY UNTUK KAS
            Str = "SELECT Kas_ID,SUM(Bayar) FROM BeliHead WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND TglFaktur='" & CurrD & "' Group By Kas_ID"
            DTCreate(Str, DTKas0)
            If DTKas0.Rows.Count > 0 Then
                For Each DRKas0 In DTKas0.Rows
                    System.Windows.Forms.Application.DoEvents()

                    NoAcc = DRKas0.Item(0)
                    Nominal = DRKas0.Item(1)

                    Dim CMD0 As New SqlClient.SqlCommand
                    With CMD0
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", NoAcc)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        .Parameters.AddWithValue("@Debet", 0)
                        .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Nominal))
                        .Parameters.AddWithValue("@Keterangan", "Pembelian")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        SQL_Safe.ExecuteNonQuerySafe(CMD0, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    End With
                    Idx += 1
                Next
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Debits accounts payable with the day's payments recorded in the Hutang table, using the same
    ''' inventory-code filter as Piutang. Kas_Hutang writes the cash credits from the same filtered
    ''' rows, so the two sides match.
    ''' </summary>
    Sub Hutang()
        Dim Nominal As Double
        Dim CMD0 As New SqlClient.SqlCommand

        Try
            With CMD0
                .Parameters.AddWithValue("@Akun", MDI_Parent.Persediaan & "")
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .CommandText = "SELECT ISNULL(SUM(Bayar),0) AS Total FROM Hutang WHERE Kas_ID <>@Akun AND Jurnal_ID='Auto' AND TglFaktur=@Tanggal"
            End With
            Reader = SQL_Safe.ExecuteReaderSafe(CMD0)
            While Reader.Read
                Nominal = Reader.Item("Total")
            End While

            If Nominal = 0 Then
                Exit Sub
            End If

            Dim CMD1 As New SqlClient.SqlCommand
            With CMD1
                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .Parameters.AddWithValue("@Idx", Idx + 1)
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Hutang & "")
                .Parameters.AddWithValue("@Nominal", Nominal)
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Hutang Dagang',@Nominal,0,'Pembayaran Hutang',0)"
                SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Total += Nominal
            End With
            Idx += 1

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' One cash credit per Kas_ID for payable payments. Rows with a NULL Kas_ID drop out of the
    ''' &lt;&gt; comparison, just as they do in Hutang.
    ''' </summary>
    Sub Kas_Hutang()
        Dim NoAcc As String, Nominal As Double
        Dim Str As String, DTKas0 As New DataTable, DRKas0 As DataRow

        Try
            'ENTRY UNTUK KAS
            Str = "SELECT Kas_ID,SUM(Bayar) FROM Hutang WHERE Kas_ID <>'" & MDI_Parent.Persediaan & "' AND Jurnal_ID='Auto' AND TglFaktur='" & CurrD & "' Group By Kas_ID"
            DTCreate(Str, DTKas0)
            If DTKas0.Rows.Count > 0 Then
                For Each DRKas0 In DTKas0.Rows
                    System.Windows.Forms.Application.DoEvents()

                    NoAcc = DRKas0.Item(0)
                    Nominal = DRKas0.Item(1)

                    Dim CMD0 As New SqlClient.SqlCommand
                    With CMD0
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", NoAcc)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        .Parameters.AddWithValue("@Debet", 0)
                        .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Nominal))
                        .Parameters.AddWithValue("@Keterangan", "Pembayaran Hutang")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        SQL_Safe.ExecuteNonQuerySafe(CMD0, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    End With
                    Idx += 1
                Next
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Purchase returns without a cash account are debited to payables, using their summed Nominal
    ''' for the day.
    ''' </summary>
    Sub Retur_Hutang()
        Dim Nominal As Double
        Dim CMD0 As New SqlClient.SqlCommand

        Try
            With CMD0
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .CommandText = "SELECT ISNULL(SUM(Nominal),0) AS Total FROM ReturBeliHead WHERE Kas_ID IS NULL AND Jurnal_ID='Auto' AND Tanggal=@Tanggal"
            End With
            Reader = SQL_Safe.ExecuteReaderSafe(CMD0)
            While Reader.Read
                Nominal = Reader.Item("Total")
            End While

            If Nominal = 0 Then
                Exit Sub
            End If

            Dim CMD1 As New SqlClient.SqlCommand
            With CMD1
                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .Parameters.AddWithValue("@Idx", Idx + 1)
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Hutang & "")
                .Parameters.AddWithValue("@Nominal", Nominal)
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Hutang Dagang',@Nominal,0,' Retur Beli',0)"
                SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Total += Nominal
            End With
            Idx += 1

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Purchase returns refunded in cash are debited to each Kas_ID. Unlike Kas_Retur there is no
    ''' zero-skip, so a group that sums to 0 still writes a line and uses a line number.
    ''' </summary>
    Sub Kas_Retur_Beli()
        Dim NoAcc As String, Nominal As Double
        Dim Str As String, DTKas0 As New DataTable, DRKas0 As DataRow

        Try
            'ENTRY UNTUK KAS
            Str = "SELECT Kas_ID,SUM(Nominal) FROM ReturBeliHead WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND Tanggal='" & CurrD & "' Group By Kas_ID"
            DTCreate(Str, DTKas0)
            If DTKas0.Rows.Count > 0 Then
                For Each DRKas0 In DTKas0.Rows
                    System.Windows.Forms.Application.DoEvents()

                    NoAcc = DRKas0.Item(0)
                    Nominal = DRKas0.Item(1)

                    Dim CMD0 As New SqlClient.SqlCommand
                    With CMD0
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", NoAcc)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Nominal))
                        .Parameters.AddWithValue("@Kredit", 0)
                        .Parameters.AddWithValue("@Keterangan", " Retur Beli")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        SQL_Safe.ExecuteNonQuerySafe(CMD0, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    End With
                    Idx += 1
                Next
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Credits inventory with the cost (SubHPP) of goods returned to suppliers on this day, read
    ''' from ReturBeli without a Jurnal_ID filter. A zero sum writes nothing.
    ''' </summary>
    Sub Retur_Beli()
        Dim Nominal As Double

        Dim CMD0 As New SqlClient.SqlCommand

        Try
            With CMD0
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .CommandText = "SELECT ISNULL(SUM(SubHPP),0) AS Total FROM ReturBeli WHERE Tanggal=@Tanggal"
            End With
            Reader = SQL_Safe.ExecuteReaderSafe(CMD0)
            While Reader.Read
                Nominal = Reader.Item("Total")
            End While

            If Nominal = 0 Then
                Exit Sub
            End If

            Dim CMD1 As New SqlClient.SqlCommand
            With CMD1
                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .Parameters.AddWithValue("@Idx", Idx + 1)
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Persediaan & "")
                .Parameters.AddWithValue("@Nominal", Nominal)
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Retur Beli',0,@Nominal,' Retur Beli',0)"
                SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Total += Nominal
            End With
            Idx += 1

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Copies each of the day's cashier entries into the journal as a pair of lines. The entry's
    ''' own account code and name are debited, and its Kas_ID is credited for the same Nominal under
    ''' 'Kas Keluar Kasir'. Rows whose KodeAkun equals Kas_ID are excluded, since such a pair would
    ''' debit and credit one account. Rows are read in No_Trx order, and each takes two line
    ''' numbers, Idx + 1 and Idx + 2.
    ''' </summary>
    Sub Jurnal_Kasir()
        Dim NoAcc As String, NoAcc1 As String, NoAcc2 As String, Ket As String, Nominal As Double
        Dim Str As String, DTKas0 As New DataTable, DRKas0 As DataRow

        Try
            'ENTRY UNTUK KAS
            Str = "SELECT KodeAkun,NamaAkun,Keterangan,Nominal,Kas_ID FROM Jurnal_Kasir WHERE Tgl_Trx='" & CurrD & "' AND (KodeAkun<>Kas_ID) ORDER BY No_Trx ASC"
            DTCreate(Str, DTKas0)
            If DTKas0.Rows.Count > 0 Then
                For Each DRKas0 In DTKas0.Rows
                    System.Windows.Forms.Application.DoEvents()

                    ' Column 1 holds the entry's account name, which becomes NamaAkun on the debit
                    ' line.
                    NoAcc1 = DRKas0.Item(0)
                    NoAcc2 = DRKas0.Item(1)
                    Ket = DRKas0.Item(2)
                    Nominal = DRKas0.Item(3)
                    NoAcc = DRKas0.Item(4)

                    Dim CMD0 As New SqlClient.SqlCommand
                    With CMD0
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", NoAcc1)
                        .Parameters.AddWithValue("@NamaAkun", NoAcc2)
                        .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Nominal))
                        .Parameters.AddWithValue("@Kredit", 0)
                        .Parameters.AddWithValue("@Keterangan", Ket)
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        SQL_Safe.ExecuteNonQuerySafe(CMD0, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 2)
                        .Parameters.AddWithValue("@KodeAkun", NoAcc)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        .Parameters.AddWithValue("@Debet", 0)
                        .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Nominal))
                        .Parameters.AddWithValue("@Keterangan", "Kas Keluar Kasir")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        SQL_Safe.ExecuteNonQuerySafe(CMD0, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    End With
                    Idx += 2
                Next
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Debits the commission account with the day's summed Komisi totals, selected by TglTrx alone,
    ''' with no Jurnal_ID or Kas_ID filter.
    ''' </summary>
    Sub Komisi()
        Dim Nominal As Double
        Dim CMD0 As New SqlClient.SqlCommand

        Try
            With CMD0
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .CommandText = "SELECT ISNULL(SUM(Total),0) AS Total FROM Komisi WHERE  TglTrx=@Tanggal"
            End With
            Reader = SQL_Safe.ExecuteReaderSafe(CMD0)
            While Reader.Read
                Nominal = Reader.Item("Total")
            End While

            If Nominal = 0 Then
                Exit Sub
            End If

            Dim CMD1 As New SqlClient.SqlCommand
            With CMD1
                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CStr(CurrD))
                .Parameters.AddWithValue("@Idx", Idx + 1)
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Komisi & "")
                .Parameters.AddWithValue("@Nominal", Nominal)
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted) VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Komisi Penjualan',@Nominal,0,'Pembayaran Komisi',0)"
                SQL_Safe.ExecuteNonQuerySafe(CMD1, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Total += Nominal
            End With
            Idx += 1

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Credits each Kas_ID with its part of the day's commissions, grouped from the same rows
    ''' Komisi summed, so the credits add up to Komisi's debit. Groups that sum to 0 jump to DiLewat
    ''' and use no line number.
    ''' </summary>
    Sub Kas_Komisi()
        Dim NoAcc As String, Nominal As Double
        Dim Str As String, DTKas0 As New DataTable, DRKas0 As DataRow
        Try
            'ENTRY UNTUK KAS
            Str = "SELECT Kas_ID,SUM(Total) FROM Komisi WHERE TglTrx='" & CurrD & "' Group By Kas_ID"
            DTCreate(Str, DTKas0)
            If DTKas0.Rows.Count > 0 Then
                For Each DRKas0 In DTKas0.Rows
                    System.Windows.Forms.Application.DoEvents()

                    NoAcc = DRKas0.Item(0)
                    Nominal = DRKas0.Item(1)
                    If Nominal = 0 Then GoTo DiLewat

                    Dim CMD0 As New SqlClient.SqlCommand
                    With CMD0
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", NoAcc)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        .Parameters.AddWithValue("@Debet", 0)
                        .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Nominal))
                        .Parameters.AddWithValue("@Keterangan", "Komisi Penjualan")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        SQL_Safe.ExecuteNonQuerySafe(CMD0, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    End With
                    Idx += 1
DiLewat:
                Next
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Removes the journal for the current JID, detail lines first and then the head row. JID goes
    ''' in as text to match No_Trx. A day with no journal yet deletes nothing and is not an error.
    ''' </summary>
    Sub DELETE_Jurnal()
        Dim CMD0 As New SqlClient.SqlCommand
        Try
            With CMD0
                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", CStr(JID))
                .CommandText = "DELETE FROM Jurnal_Detail WHERE No_Trx=@No_Trx"
                SQL_Safe.ExecuteNonQuerySafe(CMD0, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", CStr(JID))
                .CommandText = "DELETE FROM Jurnal_Head WHERE No_Trx=@No_Trx"
                SQL_Safe.ExecuteNonQuerySafe(CMD0, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Inserts the day's head row, using JID, CurrD, the type 'Auto', Total and 0 in a positional
    ''' VALUES list, so it depends on Jurnal_Head's column order. Unlike the posting methods, it has
    ''' no Try block of its own.
    ''' </summary>
    Sub INS_Head()
        Dim CMD0 As New SqlClient.SqlCommand
        With CMD0
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", JID)
            .Parameters.AddWithValue("@Tanggal", CurrD)
            .Parameters.AddWithValue("@Jenis_Trx", "Auto")
            .Parameters.AddWithValue("@Nominal", Total)
            .CommandText = "INSERT INTO Jurnal_Head VALUES(@No_Trx,@Tanggal,@Jenis_Trx,@Nominal,0)"
            SQL_Safe.ExecuteNonQuerySafe(CMD0, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        End With
        ' Both tables are passed with JID and 'Insert' to Uploader_INS, the counterpart of the
        ' 'Delete' calls in btnBatal_Click.
        Uploader_INS("Jurnal_Head", "No_Trx", JID, "Insert", "", "")
        Uploader_INS("Jurnal_Detail", "No_Trx", JID, "Insert", "", "")
    End Sub
    ''' <summary>
    ''' After a Yes confirmation, undoes the automatic journals for the selected range. For each day
    ''' it rebuilds the same JID as btnProses_Click, deletes that journal, and passes both tables
    ''' with 'Delete' to Uploader_INS. It writes no lines, leaves Idx unchanged, and does not
    ''' disable the controls while it runs.
    ''' </summary>
    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        Try
            Msg = MsgBox("Anda Yakin?", vbQuestion + vbYesNo)
            If Msg = vbYes Then
                startP = dtDari.Value.Date
                ' Same end bound as in btnProses_Click, so both buttons cover exactly the same
                ' days for the same picker values.
                endP = dtSampai.Value.Date & " 23:59:59"

                CurrD = startP
                PB.Value = 0
                PB.Maximum = 22

                Do Until CurrD > endP
                    JID = Format(CurrD, "yyMMdd") & "1000"
                    Total = 0
                    PB.Value = 0
                    DELETE_Jurnal()
                    ' The detail table is reported before the head table, the same order
                    ' DELETE_Jurnal deletes them in.
                    Uploader_INS("Jurnal_Detail", "No_Trx", JID, "Delete", "", "")
                    Uploader_INS("Jurnal_Head", "No_Trx", JID, "Delete", "", "")
                    CurrD = CurrD.AddDays(1)
                Loop
                ' The success message follows the whole range; an exception inside the loop goes
                ' to HandleError instead, and this message is not shown.
                MsgBox("Sukses.", vbInformation)
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
End Class
