Imports System.IO
Imports System.Text.RegularExpressions

' A test database on the SQL Server stand-in from the program's schema files, with a credit sale
' and a cash sale, a credit purchase, a receivable and a payable payment and a cancelled line on two
' dates (D1, D2). Message boxes are closed and kept in Messages, so a failing query cannot hang.
Public Class ReportsFixture
    Public Shared ReadOnly D1 As New DateTime(2026, 3, 2, 10, 0, 0), D2 As New DateTime(2026, 3, 5, 11, 0, 0)
    Public ReadOnly Db As String = "ReportsT" & DateTime.Now.ToString("MMddHHmmss")
    Public ReadOnly Messages As New List(Of String)
    Private Const Master As String = "Data Source=127.0.0.1,1433;User ID=sa;Password=123456;"
    Private WithEvents Closer As Timer

    Public Sub New()
        Exec(Master, "CREATE DATABASE [" & Db & "]")
        Dim dir = Path.GetDirectoryName(GetType(ReportsFixture).Assembly.Location)
        While Not Directory.Exists(Path.Combine(dir, "001_Brirovia"))
            dir = Path.GetDirectoryName(dir)
        End While
        For Each f In {"createTable", "createView", "Stock", "Customer", "Supplier"}
            For Each batch In Regex.Split(File.ReadAllText(Path.Combine(dir, "001_Brirovia", "src", "DB Upgrade", "Optimize", f & ".sql")), "^\s*GO\s*$", RegexOptions.Multiline)
                If batch.Trim <> "" Then Exec(Cs, batch)
            Next
        Next
        Exec(Cs, "INSERT INTO Barang (Kode,Nama,Jenis,Satuan,HPP,Harga,Status,Stocked) VALUES ('BRG1','Sabun',1,'PCS',3000,5000,1,1);" &
                 "INSERT INTO Customer (Kode,Nama,Alamat,SaldoAwal) VALUES ('C01','Budi','Jl. Mawar',5000);" &
                 "INSERT INTO Supplier (Kode,Nama,Alamat,SaldoAwal) VALUES ('S01','Sumber','Jl. Pasar',0);" &
                 "INSERT INTO JualHead (NoFaktur,TglFaktur,Customer,Total,Discount,Bayar,Sisa,Sisa_Faktur) VALUES ('J1',@d1,'C01',50000,0,20000,30000,30000),('J2',@d2,'C01',25000,1000,24000,0,0);" &
                 "INSERT INTO JualDetail (NoFak,Idx,TglFak,KodeBrg,HPP,Harga,Discount,Qty,SubHPP,SubTotal,SubDiscount,Jenis,UserID,Lokasi) VALUES " &
                 "('J1',1,@d1,'BRG1',3000,5000,0,10,30000,50000,0,1,'ADM','TK'),('J2',1,@d2,'BRG1',3000,5000,200,5,15000,25000,1000,1,'ADM','TK');" &
                 "INSERT INTO Piutang (NoFaktur,TglFaktur,Customer,Bayar,ID_Penjualan) VALUES ('P1',@d2,'C01',10000,'J1');" &
                 "INSERT INTO BeliHead (NoFaktur,TglFaktur,Supplier,Total,Discount,Bayar,Sisa,Sisa_Faktur) VALUES ('B1',@d1,'S01',100000,0,40000,60000,60000);" &
                 "INSERT INTO BeliDetail (NoFak,Idx,TglFak,KodeBrg,HPP,Qty,SubTotal,Lokasi) VALUES ('B1',1,@d1,'BRG1',5000,20,100000,'TK');" &
                 "INSERT INTO Hutang (NoFaktur,TglFaktur,Supplier,Bayar,Beli_ID) VALUES ('H1',@d2,'S01',15000,'B1');" &
                 "INSERT INTO History (NoFak,Idx,TglFak,Jam,Customer,KodeBrg,NamaBrg,Harga,Discount,Qty,UserID) VALUES ('J9',1,@d1,'10:00','C01','BRG1','Sabun',5000,0,2,'ADM')", D1, D2)
        With Global.Brirovia.My.Settings
            .Server = "127.0.0.1,1433"
            .Authentication = "SQL Server Authentication"
            .UserID = "sa"
            .Password = "123456"
            .DBName = Db
            .Location = "TK"
        End With
        Naper = "Toko Uji" : Alamat = "Jl. Uji" : Telpon = "0"
    End Sub

    Public ReadOnly Property Cs As String
        Get
            Return Master & "Initial Catalog=" & Db & ";"
        End Get
    End Property

    Private Shared Sub Exec(cs As String, sql As String, ParamArray d() As Object)
        Using c As New SqlConnection(cs), cmd As New SqlCommand(sql, c)
            For i = 0 To d.Length - 1
                cmd.Parameters.AddWithValue("@d" & (i + 1), d(i))
            Next
            c.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Sub Watch()
        If Closer Is Nothing Then Closer = New Timer With {.Interval = 100, .Enabled = True}
    End Sub

    Private Sub Closer_Tick(sender As Object, e As EventArgs) Handles Closer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name.Contains("MessageBox")).ToList()
            Dim t = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Messages.Add(If(t Is Nothing, f.Text, CStr(t.GetValue(f))))
            f.Controls.OfType(Of Button)().First().PerformClick()
        Next
    End Sub
End Class

<CollectionDefinition("reports")>
Public Class ReportsCollection
    Implements ICollectionFixture(Of ReportsFixture)
End Class

' Each report window of the reports menu that computes its rows, run through its own controls for
' the two dates; and the generic Reports window handing the Crystal stand-in its report, parameters
' and selection formula.
<Collection("reports")>
Public Class ReportsTests
    Private ReadOnly fx As ReportsFixture
    Private Shared ReadOnly D1 As Date = ReportsFixture.D1.Date, D2 As Date = ReportsFixture.D2.Date

    Public Sub New(f As ReportsFixture)
        fx = f
        fx.Watch()
    End Sub

    ' Shows the form, sets its range, clicks its refresh button and returns the rows it shows.
    Private Function Rows(f As Form, dari As Date, sampai As Date, refresh As Button) As DataTable
        f.Show()
        Application.DoEvents()
        CType(f.Controls("dtDari"), DateTimePicker).Value = dari
        CType(f.Controls("dtSampai"), DateTimePicker).Value = sampai
        refresh.PerformClick()
        Application.DoEvents()
        Assert.Empty(fx.Messages)
        Return CType(CType(f.Controls("DGX"), DataGridView).DataSource, DataTable)
    End Function

    <Fact>
    Public Sub HistoryListShowsTheCancelledLinesOfTheRange()
        Dim f As New History_List
        Assert.Equal("J9", Rows(f, D1, D2, f.btnRefresh).Rows(0)("NoFak"))
        Assert.Equal("10,000", f.lblTotal.Text)
        Assert.Empty(Rows(f, D2, D2, f.btnRefresh).Rows)
        f.Close()
    End Sub

    <Fact>
    Public Sub DailySalesSumsEachDay()
        Dim f As New R_Daily_Sales
        Dim dt = Rows(f, D1, D2, f.btnRefresh)
        Assert.Equal({D1, D2}, dt.Rows.Cast(Of DataRow).Select(Function(r) CDate(r("Tanggal"))).ToArray())
        Assert.Equal({50000.0, 24000.0}, dt.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("Netto"))).ToArray())
        Assert.Equal(9000.0, CDbl(dt.Rows(1)("Laba")))
        f.Close()
    End Sub

    <Fact>
    Public Sub ReceivableCardRunsFromTheOpeningBalance()
        Dim f As New R_Kartu_Piutang
        f.txtKode.Text = "C01"
        Dim dt = Rows(f, D1, D2, f.btnRefresh)
        Assert.Equal({35000.0, 25000.0}, dt.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("Saldo"))).ToArray())
        dt = Rows(f, D2, D2, f.btnRefresh)
        Assert.Equal("Pembayaran", dt.Rows.Cast(Of DataRow).Single()("Keterangan"))
        Assert.Equal("Saldo Awal : 35,000", f.lblSaldoAwal.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub PayableCardRunsFromTheOpeningBalance()
        Dim f As New R_Kartu_Hutang
        f.txtKode.Text = "S01"
        Dim dt = Rows(f, D1, D2, f.btnRefresh)
        Assert.Equal({60000.0, 45000.0}, dt.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("Saldo"))).ToArray())
        Assert.Equal("Saldo Akhir : 45,000", f.lblSaldo.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub StockCardShowsMovementsAndRunningStock()
        Dim f As New R_Stock_Kartu
        f.txtKodeBrg.Text = "BRG1"
        Dim dt = Rows(f, D2, D2, f.btnRefresh)
        Assert.Equal("Stock Awal : 10", f.lblSaldoAwal.Text)
        Assert.Equal(5.0, CDbl(dt.Rows.Cast(Of DataRow).Single()("Stock")))
        Assert.Equal(3, Rows(f, D1, D2, f.btnRefresh).Rows.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub PeriodicStockSplitsTheMovementsOfThePeriod()
        Dim f As New R_Stock_Periodic
        Dim r = Rows(f, D2, D2, f.btnRefresh).Rows.Cast(Of DataRow).Single()
        Assert.Equal({10D, 0D, 5D, 5D}, {r("Awal"), r("Beli"), r("Jual"), r("Stock")}.Select(Function(x) CDec(x)).ToArray())
        f.Close()
    End Sub

    ' Dead stock with criteria "= 7" selects an item that still has 7 in stock: the delete is refused.
    <Fact>
    Public Sub DeadStockDeleteIsRefusedForItemsThatHaveStock()
        Dim sql = Sub(q As String)
                      Using c As New SqlConnection(fx.Cs), cmd As New SqlCommand(q, c)
                          c.Open()
                          cmd.ExecuteNonQuery()
                      End Using
                  End Sub
        sql("INSERT INTO Lokasi (Kode,Nama) VALUES ('TK','Toko');INSERT INTO Barang (Kode,Nama,Jenis,Satuan,HPP,Harga,Status,Stocked) VALUES ('BRG9','Sikat',1,'PCS',1000,2000,1,1);" &
            "INSERT INTO Stock_Awal (KodeBrg,Lokasi,Stock_A) VALUES ('BRG9','TK',7)")
        SELECT_Lokasi_Startup()
        Dim f As New R_Dead_Stock
        Try
            f.Show()
            Application.DoEvents()
            f.txtStock.Text = "7"
            f.btnDelete.PerformClick()
            Application.DoEvents()
            Assert.Equal("BRG9", CStr(CType(f.DGX.DataSource, DataTable).Rows.Cast(Of DataRow).Single()("Kode")))
            Assert.Contains(fx.Messages, Function(m) m.Contains("Tidak Diizinkan"))
            Using c As New SqlConnection(fx.Cs), cmd As New SqlCommand("SELECT COUNT(*) FROM Barang WHERE Kode='BRG9'", c)
                c.Open()
                Assert.Equal(1, CInt(cmd.ExecuteScalar()))
            End Using
        Finally
            f.Close()
            fx.Messages.Clear()
            sql("DELETE FROM Barang WHERE Kode='BRG9';DELETE FROM Stock_Awal WHERE KodeBrg='BRG9';DELETE FROM Lokasi WHERE Kode='TK'")
            SELECT_Lokasi_Startup()
        End Try
    End Sub

    <Fact>
    Public Sub ReportsHandsTheCrystalViewerItsReportParametersAndFormula()
        With Global.Brirovia.My.MyProject.Forms.Reports
            .lblReport.Text = "Periodic Piutang"
            .Show()
            .dtDari.Value = D1
            .dtSampai.Value = D2
            .btnPreview.PerformClick()
            Dim text = cryRpt.ToText()
            Assert.StartsWith("Report: rptPiutang.rpt", text)
            Assert.Contains("Dari = " & D1.ToString, text)
            Assert.Contains("Naper = Toko Uji", text)
            Assert.Contains("Selection: {Piutang.TglFaktur} IN #" & D1 & "# TO #" & D2 & " 23:59:59#", text)
            .grpDetail.Visible = True
            .lblReport.Text = "Supplier_Detail"
            .txtKode.Text = "S'01"
            .btnPreview.PerformClick()
            Assert.Contains("Selection: {Supplier_Detail.Kode}='S''01'", cryRpt.ToText())
            Assert.Empty(fx.Messages)
            .Close()
        End With
    End Sub

    ' Rugi Laba Divisi fills the report's parameters once, so each holds a single value.
    <Fact>
    Public Sub AccountingReportGetsEachParameterOnce()
        ReportType = "Rugi Laba Divisi"
        With Global.Brirovia.My.MyProject.Forms.Report_Accounting
            .Show()
            Dim text = cryRpt.ToText()
            Assert.StartsWith("Report: rpt_RL_Divisi.rpt", text)
            Assert.Contains("Naper = Toko Uji" & Environment.NewLine, text)
            .Close()
        End With
    End Sub
End Class
