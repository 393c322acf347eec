' Builds a sales, profit and cash-flow summary for a date range chosen on the form, plus
' store-wide counts and balances. On load, the form picks a background color from the saved style,
' sets both date pickers to today and clicks the preview button, so the summary shows at once.
' GET_Data runs one reused SqlCommand through a series of single-row aggregate queries, each time
' swapping only the CommandText, and stores every result in a class field. It then derives gross
' profit, net profit and cash flow from those fields and writes them, formatted, into the form's
' controls. GET_Data reads the date pickers directly, not the public Dari and Sampai fields.
Imports System.Data
Imports System.Data.SqlClient
Public Class Dashboard
    Public Dari As DateTime
    Public Sampai As DateTime
    ''' <summary>
    ''' One command object is shared by every query in GET_Data; its parameter list is rebuilt at
    ''' the start of each run, and only CommandText changes between queries.
    ''' </summary>
    Dim cmdSum As New SqlClient.SqlCommand
    Dim ReaderSales As SqlClient.SqlDataReader
    ''' <summary>
    ''' These fields keep their values between runs, but each aggregate SELECT without GROUP BY
    ''' returns exactly one row, so every run overwrites them. SubDiscount must be assigned before
    ''' it is incremented later in GET_Data.
    ''' </summary>
    Dim GrandTotal, SubTotal, SubDiscount, HPP, HPPretur, StockUse, Laba, Jasa, HPPJasa, LabaJasa, ReturJual, Persentase, SureCharge, PiutangOut, LabaBersih, PersentaseBersih, StokOpname As Double
    Dim Piutang, CardSales, Hutang, BeliCash, KasKeluar, Penerimaan, Pengeluaran, Flow As Double
    Dim Pending, Pembatalan, CountSales, CountBarang, TotalBeli, NilaiStok, CountCustomer, TotalPiutang, TotalPoint, CountSupplier, TotalHutang As Double

    ''' <summary>
    ''' Style settings 0 to 9 each map to a background color; any other value leaves the form's
    ''' default color unchanged.
    ''' </summary>
    Private Sub Report_Global_CR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        StyleManager.ManagerStyle = My.Settings.Style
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
        ' Assigning a Date to Text converts it through the current culture's date format, so the
        ' picker shows today with no time part.
        dtDari.Text = DateTime.Today.Date
        dtSampai.Text = DateTime.Today.Date
        ' Clicking the button runs btnPreview_Click and then GET_Data, so the form opens already
        ' showing today's figures.
        btnPreview.PerformClick()
    End Sub

    ''' <summary>
    ''' Reads every figure for the picked range, computes the derived totals and fills all output
    ''' boxes. If any query fails, the catch block handles it and the later boxes keep their old
    ''' text.
    ''' </summary>
    Sub GET_Data()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The command is reused on each click; clearing first stops a second @Dari and the
            ' other names from being added on top of the first set.
            cmdSum.Parameters.Clear()
            cmdSum.Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            cmdSum.Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            ' 86399 seconds is one second short of a day, so @SampaiAkhir is 23:59:59 on the end
            ' date. Only the two JualDetail queries use it; the other queries compare against
            ' @Sampai, which is midnight of the end date.
            cmdSum.Parameters.AddWithValue("@SampaiAkhir", dtSampai.Value.Date.AddSeconds(86399))
            ' Concatenating with "" turns a Nothing value into an empty string, so the parameter
            ' is never null. Only the Jurnal_Detail query uses it.
            cmdSum.Parameters.AddWithValue("@KodeAkun", "" & MDI_Parent.Persediaan_Jasa)
            With cmdSum
                ' ISNULL turns the SUM of an empty range into 0, so the Double fields never
                ' receive DBNull.
                .CommandText = "SELECT ISNULL(SUM(SubHPP),0) AS HPP, ISNULL(SUM(SubTotal),0) AS Subtotal, ISNULL(SUM(SubDiscount ),0) AS SubDiscount  FROM JualDetail WHERE TglFak BETWEEN @Dari AND @SampaiAkhir"
            End With
            ' Each reader is closed before the next execute, because a SqlConnection normally
            ' allows only one open reader at a time.
            ReaderSales = SQL_Safe.ExecuteReaderSafe(cmdSum)
            If ReaderSales.Read Then
                GrandTotal = ReaderSales.Item("Subtotal")
                SubDiscount = ReaderSales.Item("SubDiscount")
                HPP = ReaderSales.Item("HPP")
            End If
            ReaderSales.Close()
            With cmdSum
                .CommandText = "SELECT ISNULL(SUM(Disc_Akhir),0) AS Disc_Akhir,ISNULL(SUM(Charge),0) AS Charge,ISNULL(SUM(Sisa),0) AS Sisa FROM JualHead WHERE TglFaktur BETWEEN @Dari AND @Sampai"
            End With
            ReaderSales = SQL_Safe.ExecuteReaderSafe(cmdSum)
            If ReaderSales.Read Then
                ' Header-level discounts are added on top of the line discounts read from
                ' JualDetail, so the displayed discount covers both.
                SubDiscount += ReaderSales.Item("Disc_Akhir")
                SureCharge = ReaderSales.Item("Charge")
                PiutangOut = ReaderSales.Item("Sisa")
            End If
            ReaderSales.Close()
            With cmdSum
                .CommandText = "SELECT ISNULL(SUM(HPP),0) AS StockUse FROM PStockDetail WHERE Tanggal BETWEEN @Dari AND @Sampai"
            End With
            ReaderSales = SQL_Safe.ExecuteReaderSafe(cmdSum)
            If ReaderSales.Read Then
                StockUse = ReaderSales.Item("StockUse")
            End If
            ReaderSales.Close()
            With cmdSum
                .CommandText = "SELECT ISNULL(SUM(Subtotal),0) AS Subtotal  FROM AturStock WHERE Tanggal BETWEEN @Dari AND @Sampai"
            End With
            ReaderSales = SQL_Safe.ExecuteReaderSafe(cmdSum)
            If ReaderSales.Read Then
                StokOpname = ReaderSales.Item("Subtotal")
            End If
            ReaderSales.Close()
            With cmdSum
                .CommandText = "SELECT ISNULL(SUM(SubHarga),0) AS Retur,ISNULL(SUM(SubHPP),0) AS HPPRetur  FROM ReturJual WHERE Tanggal BETWEEN @Dari AND @Sampai"
            End With
            ReaderSales = SQL_Safe.ExecuteReaderSafe(cmdSum)
            If ReaderSales.Read Then
                ReturJual = ReaderSales.Item("Retur")
                HPPretur = ReaderSales.Item("HPPRetur")
            End If
            ReaderSales.Close()
            With cmdSum
                ' Same JualDetail sums, restricted to rows with Jenis=1000. Their margin,
                ' LabaJasa, is computed here and is not part of the totals below.
                .CommandText = "SELECT ISNULL(SUM(SubHPP),0) AS HPP, ISNULL(SUM(SubTotal),0) AS Jasa  FROM JualDetail WHERE Jenis=1000 AND TglFak BETWEEN @Dari AND @SampaiAkhir"
            End With
            ReaderSales = SQL_Safe.ExecuteReaderSafe(cmdSum)
            If ReaderSales.Read Then
                Jasa = ReaderSales.Item("Jasa")
                HPPJasa = ReaderSales.Item("HPP")
                LabaJasa = Jasa - HPPJasa
            End If
            ReaderSales.Close()
            With cmdSum
                .CommandText = "SELECT ISNULL(SUM(Bayar),0) AS Bayar  FROM Piutang WHERE TglFaktur BETWEEN @Dari AND @Sampai"
            End With
            ReaderSales = SQL_Safe.ExecuteReaderSafe(cmdSum)
            If ReaderSales.Read Then
                Piutang = ReaderSales.Item("Bayar")
            End If
            ReaderSales.Close()
            With cmdSum
                .CommandText = "SELECT ISNULL(SUM(Nominal),0) AS Nominal  FROM CardDetail WHERE Tanggal BETWEEN @Dari AND @Sampai"
            End With
            ReaderSales = SQL_Safe.ExecuteReaderSafe(cmdSum)
            If ReaderSales.Read Then
                CardSales = ReaderSales.Item("Nominal")
            End If
            ReaderSales.Close()
            With cmdSum
                .CommandText = "SELECT ISNULL(SUM(Bayar),0) AS Bayar  FROM Hutang WHERE TglFaktur BETWEEN @Dari AND @Sampai"
            End With
            ReaderSales = SQL_Safe.ExecuteReaderSafe(cmdSum)
            If ReaderSales.Read Then
                Hutang = ReaderSales.Item("Bayar")
            End If
            ReaderSales.Close()
            With cmdSum
                .CommandText = "SELECT ISNULL(SUM(Bayar),0) AS Bayar  FROM BeliHead WHERE TglFaktur BETWEEN @Dari AND @Sampai"
            End With
            ReaderSales = SQL_Safe.ExecuteReaderSafe(cmdSum)
            If ReaderSales.Read Then
                BeliCash = ReaderSales.Item("Bayar")
            End If
            ReaderSales.Close()
            With cmdSum
                ' The debit total for the account in @KodeAkun is added to BeliCash, so cash
                ' purchases in the outflow include it.
                .CommandText = "SELECT ISNULL(SUM(Debet),0) AS Deposit  FROM Jurnal_Detail WHERE KodeAkun=@KodeAkun AND Tanggal BETWEEN @Dari AND @Sampai"
            End With
            ReaderSales = SQL_Safe.ExecuteReaderSafe(cmdSum)
            If ReaderSales.Read Then
                BeliCash += ReaderSales.Item("Deposit")
            End If
            ReaderSales.Close()
            With cmdSum
                ' Matches only account codes whose first character is '5'. KasKeluar is subtracted
                ' in both net profit and cash outflow.
                .CommandText = "SELECT ISNULL(SUM(Nominal),0) AS Nominal  FROM Jurnal_Kasir WHERE Left(KodeAkun,1)='5' AND Tgl_Trx BETWEEN @Dari AND @Sampai"
            End With
            ReaderSales = SQL_Safe.ExecuteReaderSafe(cmdSum)
            If ReaderSales.Read Then
                KasKeluar = ReaderSales.Item("Nominal")
            End If
            ReaderSales.Close()

            'Sales Data
            With cmdSum
                ' These queries have unnamed result columns, so they are read by ordinal with
                ' GetValue(0).
                .CommandText = "SELECT ISNULL(SUM(Total),0)  FROM PendingHead WHERE TglFaktur BETWEEN @Dari AND @Sampai"
            End With
            ReaderSales = SQL_Safe.ExecuteReaderSafe(cmdSum)
            If ReaderSales.Read Then
                Pending = ReaderSales.GetValue(0)
            End If
            ReaderSales.Close()
            With cmdSum
                .CommandText = "SELECT ISNULL(SUM([Grand Total]),0)  FROM History_Detail WHERE TglFak BETWEEN @Dari AND @Sampai"
            End With
            ReaderSales = SQL_Safe.ExecuteReaderSafe(cmdSum)
            If ReaderSales.Read Then
                Pembatalan = ReaderSales.GetValue(0)
            End If
            ReaderSales.Close()
            With cmdSum
                ' COUNT never returns NULL, so ISNULL has no effect here; the count is stored as a
                ' Double like the other figures.
                .CommandText = "SELECT ISNULL(Count(NoFaktur),0)  FROM JualHead WHERE TglFaktur BETWEEN @Dari AND @Sampai"
            End With
            ReaderSales = SQL_Safe.ExecuteReaderSafe(cmdSum)
            If ReaderSales.Read Then
                CountSales = ReaderSales.GetValue(0)
            End If
            ReaderSales.Close()
            With cmdSum
                ' This and the following customer, supplier, stock and point queries ignore the
                ' date range; they summarize the whole tables at the time of the click.
                .CommandText = "SELECT ISNULL(Count(Kode),0)  FROM Barang"
            End With
            ReaderSales = SQL_Safe.ExecuteReaderSafe(cmdSum)
            If ReaderSales.Read Then
                CountBarang = ReaderSales.GetValue(0)
            End If
            ReaderSales.Close()
            With cmdSum
                .CommandText = "SELECT ISNULL(SUM(Total),0)  FROM BeliHead WHERE TglFaktur BETWEEN @Dari AND @Sampai"
            End With
            ReaderSales = SQL_Safe.ExecuteReaderSafe(cmdSum)
            If ReaderSales.Read Then
                TotalBeli = ReaderSales.GetValue(0)
            End If
            ReaderSales.Close()
            With cmdSum
                .CommandText = "SELECT ISNULL(SUM(HPP*Stock),0)  FROM Stock"
            End With
            ReaderSales = SQL_Safe.ExecuteReaderSafe(cmdSum)
            If ReaderSales.Read Then
                NilaiStok = ReaderSales.GetValue(0)
            End If
            ReaderSales.Close()
            With cmdSum
                .CommandText = "SELECT ISNULL(Count(Kode),0)  FROM Customer"
            End With
            ReaderSales = SQL_Safe.ExecuteReaderSafe(cmdSum)
            If ReaderSales.Read Then
                CountCustomer = ReaderSales.GetValue(0)
            End If
            ReaderSales.Close()
            With cmdSum
                .CommandText = "SELECT ISNULL(SUM(Saldo),0)  FROM Customer_Detail"
            End With
            ReaderSales = SQL_Safe.ExecuteReaderSafe(cmdSum)
            If ReaderSales.Read Then
                TotalPiutang = ReaderSales.GetValue(0)
            End If
            ReaderSales.Close()
            With cmdSum
                .CommandText = "SELECT ISNULL(SUM(Point),0)  FROM Point"
            End With
            ReaderSales = SQL_Safe.ExecuteReaderSafe(cmdSum)
            If ReaderSales.Read Then
                TotalPoint = ReaderSales.GetValue(0)
            End If
            ReaderSales.Close()
            With cmdSum
                .CommandText = "SELECT ISNULL(Count(Kode),0)  FROM Supplier"
            End With
            ReaderSales = SQL_Safe.ExecuteReaderSafe(cmdSum)
            If ReaderSales.Read Then
                CountSupplier = ReaderSales.GetValue(0)
            End If
            ReaderSales.Close()
            With cmdSum
                .CommandText = "SELECT ISNULL(SUM(Saldo),0)  FROM Supplier_Detail"
            End With
            ReaderSales = SQL_Safe.ExecuteReaderSafe(cmdSum)
            If ReaderSales.Read Then
                TotalHutang = ReaderSales.GetValue(0)
            End If
            ReaderSales.Close()

            ' Example: GrandTotal 1,000,000, ReturJual 50,000, SubDiscount 20,000 gives SubTotal
            ' 930,000. With HPP 600,000, HPPretur 30,000 and StockUse 10,000, Laba is 930,000 −
            ' 600,000 + 30,000 − 10,000 = 350,000.
            SubTotal = GrandTotal - ReturJual - SubDiscount
            Laba = GrandTotal - ReturJual - SubDiscount - HPP + HPPretur - StockUse
            ' The zero check avoids dividing by zero, which for Double gives NaN or Infinity. With
            ' the numbers above, 350,000 / 930,000 × 100 ≈ 37.63.
            If SubTotal <> 0 Then Persentase = (Laba / SubTotal) * 100 Else Persentase = 0
            If Laba < 0 Then txtLaba.ForeColor = Color.Red Else txtLaba.ForeColor = Color.Green
            ' Continuing the example, KasKeluar 100,000 and StokOpname −5,000 give LabaBersih
            ' 245,000 and PersentaseBersih ≈ 26.34.
            LabaBersih = Laba - KasKeluar + StokOpname
            If SubTotal <> 0 Then PersentaseBersih = (LabaBersih / SubTotal) * 100 Else PersentaseBersih = 0
            If LabaBersih < 0 Then txtLabaBersih.ForeColor = Color.Red Else txtLabaBersih.ForeColor = Color.Green
            ' Inflow is net sales plus surcharges plus receivable payments. Outflow adds card
            ' sales, unpaid sale balances, payable payments, cash purchases and cash expenses.
            ' Flow is their difference, shown in red when negative.
            Penerimaan = GrandTotal - ReturJual - SubDiscount + SureCharge + Piutang
            Pengeluaran = CardSales + PiutangOut + Hutang + BeliCash + KasKeluar
            Flow = Penerimaan - Pengeluaran
            If Flow < 0 Then txtFlow.ForeColor = Color.Red Else txtFlow.ForeColor = Color.Green
            'Laporan
            txtTotalSales.Text = Format(GrandTotal, "###,##0")
            txtReturJual.Text = Format(ReturJual, "###,##0")
            txtDiskon.Text = Format(SubDiscount, "###,##0")
            txtSubTotal.Text = Format(SubTotal, "###,##0")
            txtHPP.Text = Format(HPP, "###,##0")
            txtHPPRetur.Text = Format(HPPretur, "###,##0")
            txtTukarPoint.Text = Format(StockUse, "###,##0")
            txtStokOpname.Text = Format(StokOpname, "###,##0")
            txtByOP.Text = Format(KasKeluar, "###,##0")
            txtLaba.Text = Format(Laba, "###,##0")
            txtLabaBersih.Text = Format(LabaBersih, "###,##0")
            ' "###,##0.##" keeps up to two decimals and drops trailing zeros, so 37.634 shows as
            ' "37.63" and 25 shows as "25".
            lblLaba.Text = "Laba Kotor : " & Format(Persentase, "###,##0.##") & "%"
            lblLabaBersih.Text = "Laba Bersih : " & Format(PersentaseBersih, "###,##0.##") & "%"

            ' The sales, return and discount values are shown a second time in the cash-flow
            ' boxes, next to the inflow and outflow items.
            txtTotalSalesCF.Text = Format(GrandTotal, "###,##0")
            txtReturJualCF.Text = Format(ReturJual, "###,##0")
            txtDiskonCF.Text = Format(SubDiscount, "###,##0")
            txtSureCharge.Text = Format(SureCharge, "###,##0")
            txtPiutang.Text = Format(Piutang, "###,##0")
            txtPenerimaan.Text = Format(Penerimaan, "###,##0")
            txtCardSales.Text = Format(CardSales, "###,##0")
            txtPiutangOut.Text = Format(PiutangOut, "###,##0")
            txtBayarHutang.Text = Format(Hutang, "###,##0")
            txtBeliCash.Text = Format(BeliCash, "###,##0")
            txtKasKeluar.Text = Format(KasKeluar, "###,##0")
            txtPengeluaran.Text = Format(Pengeluaran, "###,##0")
            txtFlow.Text = Format(Flow, "###,##0")

            ' The service figures, pending and cancelled totals and store-wide counts are shown
            ' last; none of them feed into the profit or flow formulas.
            txtJasa.Text = Format(Jasa, "###,##0")
            txtHPPJasa.Text = Format(HPPJasa, "###,##0")
            txtLabaJasa.Text = Format(LabaJasa, "###,##0")
            txtPending.Text = Format(Pending, "###,##0")
            txtPembatalan.Text = Format(Pembatalan, "###,##0")
            txtCountSales.Text = Format(CountSales, "###,##0")
            txtCountBarang.Text = Format(CountBarang, "###,##0")
            txtTotalBeli.Text = Format(TotalBeli, "###,##0")
            txtNilaiStok.Text = Format(NilaiStok, "###,##0")
            txtCountCustomer.Text = Format(CountCustomer, "###,##0")
            txtTotalPiutang.Text = Format(TotalPiutang, "###,##0")
            txtTotalPoint.Text = Format(TotalPoint, "###,##0")
            txtCountSupplier.Text = Format(CountSupplier, "###,##0")
            txtTotalHutang.Text = Format(TotalHutang, "###,##0")
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        ' Reached after a normal run and after a handled error, so the wait cursor set at the top
        ' is always cleared in those cases.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reruns the whole query set with the current picker values. Load triggers it too through
    ''' PerformClick.
    ''' </summary>
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        GET_Data()
    End Sub
End Class
