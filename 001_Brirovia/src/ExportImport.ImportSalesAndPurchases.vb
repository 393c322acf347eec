' Copies records from named worksheets of the workbook chosen in ImportFileDialog into local
' tables of the same names, one worksheet per method. Each method opens the file through the OLE
' DB provider and fills a DataTable held in GlobalVariable. It then walks the rows, reads the
' columns by position, and binds them as parameters on the shared cmdSqlite command. For each row
' it deletes any stored row with the same key and inserts the new one. Proses, PBVal and PBMax are
' form state that the methods reset and advance, and BackgroundImport.ReportProgress is raised
' once per row. Every method overwrites the same GlobalVariable fields and clears cmdSqlite's
' parameters, so the methods must run one after another, never in parallel.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Reflection

Partial Public Class ExportImport
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Copies every row of the JualHead worksheet into the JualHead table, replacing any stored row
    ''' with the same NoFaktur. An exception while reading the file or parsing a date ends the
    ''' method, and the rows written before it stay in the table.
    ''' </summary>
    Private Sub ImportJualHead()
        ' Proses and PBVal are reset before the sheet is read, so the counter starts from zero for
        ' this sheet instead of continuing from the previous import step.
        Proses = "Importing Penjualan"
        PBVal = 0

        ' HDR=YES makes the first spreadsheet row the header, so DataTable row 0 is the first data
        ' row. IMEX=1 makes the provider read columns that mix types as text.
        GlobalVariable.OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        ' The "$" suffix addresses a whole worksheet by its name, so the workbook must contain a
        ' sheet named exactly JualHead or Fill throws.
        GlobalVariable.cmdExcel = New OleDbDataAdapter("SELECT * FROM [JualHead$]", GlobalVariable.OleDB)
        ' A new adapter is built on each call, so adding this mapping never collides with an
        ' earlier one. The mapping renames Fill's default "Table" result to "Temp_Excel", which is
        ' the name looked up two lines below.
        GlobalVariable.cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        GlobalVariable.DsExcel = New DataSet
        ' Fill opens the connection when it is closed and closes it again afterwards, so no
        ' explicit Open or Close is needed here.
        GlobalVariable.cmdExcel.Fill(GlobalVariable.DsExcel)
        GlobalVariable.DtExcel = GlobalVariable.DsExcel.Tables("Temp_Excel")

        ' PBVal is incremented before each row is written and reported, so it runs from 1 up to
        ' PBMax. For example, a sheet with 25 data rows gives PBMax 25, and the last report
        ' arrives with PBVal 25.
        PBMax = GlobalVariable.DtExcel.Rows.Count
        ' When the sheet has only a header row, Rows.Count is 0, the loop body never runs, and no
        ' progress is reported.
        For i As Integer = 0 To GlobalVariable.DtExcel.Rows.Count - 1
            PBVal += 1
            ' cmdSqlite is shared by every row and every import method, so its parameters are
            ' cleared first. Without this, AddWithValue would add a second set of parameters with
            ' the same names on top of the previous row's set.
            cmdSqlite.Parameters.Clear()
            ' Columns are read by position (Item(0) to Item(15)), not by header text, so the
            ' sheet's columns must be in this order. A sheet with fewer columns makes the highest
            ' index throw. A blank cell is DBNull, whose ToString is an empty string, so it is
            ' stored as "" rather than NULL.
            Dim NoFaktur As String = GlobalVariable.DtExcel.Rows(i).Item(0).ToString
            ' DateTime.Parse reads the cell text with the current culture and throws
            ' FormatException on a blank or non-date value. .Date drops any time of day.
            Dim TglFaktur As DateTime = DateTime.Parse(GlobalVariable.DtExcel.Rows(i).Item(1).ToString).Date
            Dim TglSO As DateTime = DateTime.Parse(GlobalVariable.DtExcel.Rows(i).Item(2).ToString).Date
            Dim Sales As String = GlobalVariable.DtExcel.Rows(i).Item(3).ToString
            Dim Pelanggan As String = GlobalVariable.DtExcel.Rows(i).Item(4).ToString
            Dim Alamat As String = GlobalVariable.DtExcel.Rows(i).Item(5).ToString
            Dim Pengiriman As String = GlobalVariable.DtExcel.Rows(i).Item(6).ToString
            Dim Berat As String = GlobalVariable.DtExcel.Rows(i).Item(7).ToString
            Dim TermOfPayment As String = GlobalVariable.DtExcel.Rows(i).Item(8).ToString
            Dim Keterangan As String = GlobalVariable.DtExcel.Rows(i).Item(9).ToString
            ' Amounts are passed as the text produced by ToString. A numeric cell therefore uses
            ' the current culture's decimal separator in that text.
            Dim Total As String = GlobalVariable.DtExcel.Rows(i).Item(10).ToString
            Dim Bayar As String = GlobalVariable.DtExcel.Rows(i).Item(11).ToString
            Dim Bayar_Cash As String = GlobalVariable.DtExcel.Rows(i).Item(12).ToString
            Dim Bayar_Cek As String = GlobalVariable.DtExcel.Rows(i).Item(13).ToString
            Dim Bayar_Card As String = GlobalVariable.DtExcel.Rows(i).Item(14).ToString
            Dim Bayar_Debit As String = GlobalVariable.DtExcel.Rows(i).Item(15).ToString

            With cmdSqlite
                .Parameters.AddWithValue("@NoFaktur", NoFaktur)
                ' CStr of a Date whose time is midnight gives only the date part, in the current
                ' culture's short date format. The stored date text therefore depends on the
                ' machine's regional settings.
                .Parameters.AddWithValue("@TglFaktur", CStr(TglFaktur))
                .Parameters.AddWithValue("@TglSO", CStr(TglSO))
                .Parameters.AddWithValue("@Sales", Sales)
                .Parameters.AddWithValue("@Pelanggan", Pelanggan)
                .Parameters.AddWithValue("@Alamat", Alamat)
                .Parameters.AddWithValue("@Pengiriman", Pengiriman)
                .Parameters.AddWithValue("@Berat", Berat)
                .Parameters.AddWithValue("@TermOfPayment", TermOfPayment)
                .Parameters.AddWithValue("@Keterangan", Keterangan)
                .Parameters.AddWithValue("@Total", Total)
                .Parameters.AddWithValue("@Bayar", Bayar)
                .Parameters.AddWithValue("@Bayar_Cash", Bayar_Cash)
                .Parameters.AddWithValue("@Bayar_Cek", Bayar_Cek)
                .Parameters.AddWithValue("@Bayar_Card", Bayar_Card)
                .Parameters.AddWithValue("@Bayar_Debit", Bayar_Debit)
                ' Deleting first turns the insert into a replace. Without it, importing the same
                ' file twice would store a second copy of the row or fail on a unique key,
                ' depending on the table.
                .CommandText = "Delete FROM JualHead WHERE NoFaktur=@NoFaktur"
                ' Each call passes the running method's name, here "ImportJualHead", together with
                ' the command. The same parameter set serves both the delete and the insert.
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, MethodBase.GetCurrentMethod().Name, True, True)
                ' The INSERT names no columns, so the sixteen values must match the JualHead
                ' table's column count and column order exactly.
                .CommandText = "INSERT INTO JualHead VALUES (@NoFaktur ,@TglFaktur ,@TglSO ,@Sales ,@Pelanggan ,@Alamat ,@Pengiriman ,@Berat ,@TermOfPayment ,@Keterangan ,@Total ,@Bayar ,@Bayar_Cash ,@Bayar_Cek ,@Bayar_Card ,@Bayar_Debit)"
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, MethodBase.GetCurrentMethod().Name, True, True)
            End With

            ' The percentage argument is always 0 here. The actual position is carried in PBVal
            ' and PBMax.
            BackgroundImport.ReportProgress(0)
        Next
    End Sub

    ''' <summary>
    ''' Copies the JualDetail worksheet into the JualDetail table. Its rows are keyed by the pair
    ''' Nofak and Idx, so one invoice can have many lines, and each row replaces only the matching
    ''' line.
    ''' </summary>
    Private Sub ImportJualDetail()
        ' Uses the same Proses text as the head import, so the displayed step name stays the same
        ' between the two sheets.
        Proses = "Importing Penjualan"
        PBVal = 0

        ' Reopens the same workbook with the same settings as the other methods. Only the sheet
        ' name in the query differs.
        GlobalVariable.OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        GlobalVariable.cmdExcel = New OleDbDataAdapter("SELECT * FROM [JualDetail$]", GlobalVariable.OleDB)
        GlobalVariable.cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        GlobalVariable.DsExcel = New DataSet
        GlobalVariable.cmdExcel.Fill(GlobalVariable.DsExcel)
        GlobalVariable.DtExcel = GlobalVariable.DsExcel.Tables("Temp_Excel")

        PBMax = GlobalVariable.DtExcel.Rows.Count
        ' No column on this sheet is parsed as a date, so blank cells cannot throw during the row
        ' reads. They become empty strings instead.
        For i As Integer = 0 To GlobalVariable.DtExcel.Rows.Count - 1
            PBVal += 1
            cmdSqlite.Parameters.Clear()
            Dim Nofak As String = GlobalVariable.DtExcel.Rows(i).Item(0).ToString
            ' Idx is kept as text and is not converted to a number, so it is matched and stored
            ' exactly as the cell's ToString gives it.
            Dim Idx As String = GlobalVariable.DtExcel.Rows(i).Item(1).ToString
            Dim Kode As String = GlobalVariable.DtExcel.Rows(i).Item(2).ToString
            Dim Nama_Barang As String = GlobalVariable.DtExcel.Rows(i).Item(3).ToString
            Dim Satuan As String = GlobalVariable.DtExcel.Rows(i).Item(4).ToString
            Dim Harga As String = GlobalVariable.DtExcel.Rows(i).Item(5).ToString
            Dim Jumlah As String = GlobalVariable.DtExcel.Rows(i).Item(6).ToString
            Dim Sub_Total As String = GlobalVariable.DtExcel.Rows(i).Item(7).ToString
            Dim Disc1 As String = GlobalVariable.DtExcel.Rows(i).Item(8).ToString
            Dim Disc2 As String = GlobalVariable.DtExcel.Rows(i).Item(9).ToString
            Dim Disc3 As String = GlobalVariable.DtExcel.Rows(i).Item(10).ToString
            Dim Disc_Rupiah As String = GlobalVariable.DtExcel.Rows(i).Item(11).ToString
            Dim DiscExtra As String = GlobalVariable.DtExcel.Rows(i).Item(12).ToString
            Dim Disc_Total As String = GlobalVariable.DtExcel.Rows(i).Item(13).ToString
            Dim Ekstra1 As String = GlobalVariable.DtExcel.Rows(i).Item(14).ToString
            Dim Ekstra2 As String = GlobalVariable.DtExcel.Rows(i).Item(15).ToString

            With cmdSqlite
                .Parameters.AddWithValue("@Nofak", Nofak)
                .Parameters.AddWithValue("@Idx", Idx)
                .Parameters.AddWithValue("@Kode", Kode)
                .Parameters.AddWithValue("@Nama_Barang", Nama_Barang)
                .Parameters.AddWithValue("@Satuan", Satuan)
                .Parameters.AddWithValue("@Harga", Harga)
                .Parameters.AddWithValue("@Jumlah", Jumlah)
                .Parameters.AddWithValue("@Sub_Total", Sub_Total)
                .Parameters.AddWithValue("@Disc1", Disc1)
                .Parameters.AddWithValue("@Disc2", Disc2)
                .Parameters.AddWithValue("@Disc3", Disc3)
                .Parameters.AddWithValue("@Disc_Rupiah", Disc_Rupiah)
                .Parameters.AddWithValue("@DiscExtra", DiscExtra)
                .Parameters.AddWithValue("@Disc_Total", Disc_Total)
                .Parameters.AddWithValue("@Ekstra1", Ekstra1)
                .Parameters.AddWithValue("@Ekstra2", Ekstra2)
                ' The delete matches both halves of the key, so other lines of the same invoice
                ' already in the table are left in place.
                .CommandText = "Delete FROM JualDetail WHERE NoFak=@Nofak AND Idx=@Idx"
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, MethodBase.GetCurrentMethod().Name, True, True)
                ' The sixteen positional values must line up with JualDetail's columns. Ekstra1
                ' and Ekstra2 fill the last two.
                .CommandText = "INSERT INTO JualDetail VALUES (@Nofak ,@Idx ,@Kode ,@Nama_Barang ,@Satuan ,@Harga ,@Jumlah ,@Sub_Total ,@Disc1 ,@Disc2 ,@Disc3 ,@Disc_Rupiah ,@DiscExtra ,@Disc_Total ,@Ekstra1 ,@Ekstra2)"
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, MethodBase.GetCurrentMethod().Name, True, True)
            End With

            BackgroundImport.ReportProgress(0)
        Next

    End Sub

    ''' <summary>
    ''' Copies the CardDetail worksheet into the CardDetail table. Each row carries an invoice
    ''' number, payment details, and a date in column 5.
    ''' </summary>
    Private Sub ImportCardDetail()
        Proses = "Importing Penjualan"
        PBVal = 0

        GlobalVariable.OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        GlobalVariable.cmdExcel = New OleDbDataAdapter("SELECT * FROM [CardDetail$]", GlobalVariable.OleDB)
        GlobalVariable.cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        GlobalVariable.DsExcel = New DataSet
        GlobalVariable.cmdExcel.Fill(GlobalVariable.DsExcel)
        GlobalVariable.DtExcel = GlobalVariable.DsExcel.Tables("Temp_Excel")

        PBMax = GlobalVariable.DtExcel.Rows.Count
        ' Each row is deleted and inserted on its own. A date failure partway through leaves the
        ' earlier rows already replaced.
        For i As Integer = 0 To GlobalVariable.DtExcel.Rows.Count - 1
            PBVal += 1
            cmdSqlite.Parameters.Clear()
            Dim NoFaktur As String = GlobalVariable.DtExcel.Rows(i).Item(0).ToString
            Dim JenisPembayaran As String = GlobalVariable.DtExcel.Rows(i).Item(1).ToString
            Dim Keterangan As String = GlobalVariable.DtExcel.Rows(i).Item(2).ToString
            Dim Bank As String = GlobalVariable.DtExcel.Rows(i).Item(3).ToString
            Dim NoSeriCard As String = GlobalVariable.DtExcel.Rows(i).Item(4).ToString
            ' This sheet's only date column. A blank or unparseable cell throws, as in the head
            ' import.
            Dim Tanggal As DateTime = DateTime.Parse(GlobalVariable.DtExcel.Rows(i).Item(5).ToString).Date
            Dim NamaPemegang As String = GlobalVariable.DtExcel.Rows(i).Item(6).ToString
            Dim NoCek As String = GlobalVariable.DtExcel.Rows(i).Item(7).ToString
            Dim Nominal As String = GlobalVariable.DtExcel.Rows(i).Item(8).ToString
            Dim Charge As String = GlobalVariable.DtExcel.Rows(i).Item(9).ToString
            Dim Total As String = GlobalVariable.DtExcel.Rows(i).Item(10).ToString

            With cmdSqlite
                .Parameters.AddWithValue("@NoFaktur", NoFaktur)
                .Parameters.AddWithValue("@JenisPembayaran", JenisPembayaran)
                .Parameters.AddWithValue("@Keterangan", Keterangan)
                .Parameters.AddWithValue("@Bank", Bank)
                .Parameters.AddWithValue("@NoSeriCard", NoSeriCard)
                ' Stored as short-date text in the current culture, like the other date columns.
                .Parameters.AddWithValue("@Tanggal", CStr(Tanggal))
                .Parameters.AddWithValue("@NamaPemegang", NamaPemegang)
                .Parameters.AddWithValue("@NoCek", NoCek)
                .Parameters.AddWithValue("@Nominal", Nominal)
                .Parameters.AddWithValue("@Charge", Charge)
                .Parameters.AddWithValue("@Total", Total)
                ' The delete matches on NoFaktur alone, so it removes every CardDetail row stored
                ' for that invoice before the current row is inserted.
                .CommandText = "Delete FROM CardDetail WHERE NoFaktur=@NoFaktur"
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, MethodBase.GetCurrentMethod().Name, True, True)
                ' Eleven positional values, in CardDetail's column order.
                .CommandText = "INSERT INTO CardDetail VALUES (@NoFaktur ,@JenisPembayaran ,@Keterangan ,@Bank ,@NoSeriCard ,@Tanggal ,@NamaPemegang ,@NoCek ,@Nominal ,@Charge ,@Total )"
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, MethodBase.GetCurrentMethod().Name, True, True)
            End With

            BackgroundImport.ReportProgress(0)
        Next
    End Sub

    ''' <summary>
    ''' Copies the JualHeadOrder worksheet into the JualHeadOrder table, replacing any stored row
    ''' with the same NoFaktur.
    ''' </summary>
    Private Sub ImportJualHeadOrder()
        ' This Proses text differs from the JualHead step, so the display can tell the two steps
        ' apart.
        Proses = "Importing Sales order"
        PBVal = 0

        GlobalVariable.OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        GlobalVariable.cmdExcel = New OleDbDataAdapter("SELECT * FROM [JualHeadOrder$]", GlobalVariable.OleDB)
        GlobalVariable.cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        GlobalVariable.DsExcel = New DataSet
        GlobalVariable.cmdExcel.Fill(GlobalVariable.DsExcel)
        GlobalVariable.DtExcel = GlobalVariable.DsExcel.Tables("Temp_Excel")

        PBMax = GlobalVariable.DtExcel.Rows.Count
        For i As Integer = 0 To GlobalVariable.DtExcel.Rows.Count - 1
            PBVal += 1
            cmdSqlite.Parameters.Clear()
            ' The columns match JualHead's layout for the first twelve positions (0–11). Column 12
            ' holds Status instead of the four payment split columns.
            Dim NoFaktur As String = GlobalVariable.DtExcel.Rows(i).Item(0).ToString
            ' TglFaktur and TglSO are both parsed, so a blank cell in either column ends the
            ' import at that row.
            Dim TglFaktur As DateTime = DateTime.Parse(GlobalVariable.DtExcel.Rows(i).Item(1).ToString).Date
            Dim TglSO As DateTime = DateTime.Parse(GlobalVariable.DtExcel.Rows(i).Item(2).ToString).Date
            Dim Sales As String = GlobalVariable.DtExcel.Rows(i).Item(3).ToString
            Dim Pelanggan As String = GlobalVariable.DtExcel.Rows(i).Item(4).ToString
            Dim Alamat As String = GlobalVariable.DtExcel.Rows(i).Item(5).ToString
            Dim Pengiriman As String = GlobalVariable.DtExcel.Rows(i).Item(6).ToString
            Dim Berat As String = GlobalVariable.DtExcel.Rows(i).Item(7).ToString
            Dim TermOfPayment As String = GlobalVariable.DtExcel.Rows(i).Item(8).ToString
            Dim Keterangan As String = GlobalVariable.DtExcel.Rows(i).Item(9).ToString
            Dim Total As String = GlobalVariable.DtExcel.Rows(i).Item(10).ToString
            Dim Bayar As String = GlobalVariable.DtExcel.Rows(i).Item(11).ToString
            Dim Status As String = GlobalVariable.DtExcel.Rows(i).Item(12).ToString

            With cmdSqlite
                .Parameters.AddWithValue("@NoFaktur", NoFaktur)
                .Parameters.AddWithValue("@TglFaktur", CStr(TglFaktur))
                .Parameters.AddWithValue("@TglSO", CStr(TglSO))
                .Parameters.AddWithValue("@Sales", Sales)
                .Parameters.AddWithValue("@Pelanggan", Pelanggan)
                .Parameters.AddWithValue("@Alamat", Alamat)
                .Parameters.AddWithValue("@Pengiriman", Pengiriman)
                .Parameters.AddWithValue("@Berat", Berat)
                .Parameters.AddWithValue("@TermOfPayment", TermOfPayment)
                .Parameters.AddWithValue("@Keterangan", Keterangan)
                .Parameters.AddWithValue("@Total", Total)
                .Parameters.AddWithValue("@Bayar", Bayar)
                .Parameters.AddWithValue("@Status", Status)
                ' Replaces the stored order with the same NoFaktur, in the same delete-then-insert
                ' pattern as the other methods.
                .CommandText = "Delete FROM JualHeadOrder WHERE NoFaktur=@NoFaktur"
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, MethodBase.GetCurrentMethod().Name, True, True)
                ' Thirteen positional values, so JualHeadOrder must have exactly this many columns
                ' in this order.
                .CommandText = "INSERT INTO JualHeadOrder VALUES (@NoFaktur ,@TglFaktur ,@TglSO ,@Sales ,@Pelanggan ,@Alamat ,@Pengiriman ,@Berat ,@TermOfPayment ,@Keterangan ,@Total ,@Bayar ,@Status)"
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, MethodBase.GetCurrentMethod().Name, True, True)
            End With

            BackgroundImport.ReportProgress(0)
        Next

    End Sub

    ''' <summary>
    ''' Copies the JualDetailOrder worksheet into the JualDetailOrder table, keyed by Nofak and Idx
    ''' like JualDetail.
    ''' </summary>
    Private Sub ImportJualDetailOrder()
        Proses = "Importing Sales order"
        PBVal = 0

        GlobalVariable.OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        GlobalVariable.cmdExcel = New OleDbDataAdapter("SELECT * FROM [JualDetailOrder$]", GlobalVariable.OleDB)
        GlobalVariable.cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        GlobalVariable.DsExcel = New DataSet
        GlobalVariable.cmdExcel.Fill(GlobalVariable.DsExcel)
        GlobalVariable.DtExcel = GlobalVariable.DsExcel.Tables("Temp_Excel")

        PBMax = GlobalVariable.DtExcel.Rows.Count
        For i As Integer = 0 To GlobalVariable.DtExcel.Rows.Count - 1
            PBVal += 1
            cmdSqlite.Parameters.Clear()

            ' Same layout as JualDetail up to Disc_Total. A single Ekstra column at position 14
            ' replaces Ekstra1 and Ekstra2.
            Dim Nofak As String = GlobalVariable.DtExcel.Rows(i).Item(0).ToString
            Dim Idx As String = GlobalVariable.DtExcel.Rows(i).Item(1).ToString
            Dim Kode As String = GlobalVariable.DtExcel.Rows(i).Item(2).ToString
            Dim Nama_Barang As String = GlobalVariable.DtExcel.Rows(i).Item(3).ToString
            Dim Satuan As String = GlobalVariable.DtExcel.Rows(i).Item(4).ToString
            Dim Harga As String = GlobalVariable.DtExcel.Rows(i).Item(5).ToString
            Dim Jumlah As String = GlobalVariable.DtExcel.Rows(i).Item(6).ToString
            Dim Sub_Total As String = GlobalVariable.DtExcel.Rows(i).Item(7).ToString
            Dim Disc1 As String = GlobalVariable.DtExcel.Rows(i).Item(8).ToString
            Dim Disc2 As String = GlobalVariable.DtExcel.Rows(i).Item(9).ToString
            Dim Disc3 As String = GlobalVariable.DtExcel.Rows(i).Item(10).ToString
            Dim Disc_Rupiah As String = GlobalVariable.DtExcel.Rows(i).Item(11).ToString
            Dim DiscExtra As String = GlobalVariable.DtExcel.Rows(i).Item(12).ToString
            Dim Disc_Total As String = GlobalVariable.DtExcel.Rows(i).Item(13).ToString
            Dim Ekstra As String = GlobalVariable.DtExcel.Rows(i).Item(14).ToString


            With cmdSqlite
                .Parameters.AddWithValue("@Nofak", Nofak)
                .Parameters.AddWithValue("@Idx", Idx)
                .Parameters.AddWithValue("@Kode", Kode)
                .Parameters.AddWithValue("@Nama_Barang", Nama_Barang)
                .Parameters.AddWithValue("@Satuan", Satuan)
                .Parameters.AddWithValue("@Harga", Harga)
                .Parameters.AddWithValue("@Jumlah", Jumlah)
                .Parameters.AddWithValue("@Sub_Total", Sub_Total)
                .Parameters.AddWithValue("@Disc1", Disc1)
                .Parameters.AddWithValue("@Disc2", Disc2)
                .Parameters.AddWithValue("@Disc3", Disc3)
                .Parameters.AddWithValue("@Disc_Rupiah", Disc_Rupiah)
                .Parameters.AddWithValue("@DiscExtra", DiscExtra)
                .Parameters.AddWithValue("@Disc_Total", Disc_Total)
                .Parameters.AddWithValue("@Ekstra", Ekstra)
                ' Only the line with the same Nofak and Idx is removed, so the other lines of the
                ' order survive a partial sheet.
                .CommandText = "Delete FROM JualDetailOrder WHERE NoFak=@Nofak AND Idx=@Idx"
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, MethodBase.GetCurrentMethod().Name, True, True)
                ' Fifteen positional values; the order must follow JualDetailOrder's columns.
                .CommandText = "INSERT INTO JualDetailOrder VALUES (@Nofak ,@Idx ,@Kode ,@Nama_Barang ,@Satuan ,@Harga ,@Jumlah ,@Sub_Total ,@Disc1 ,@Disc2 ,@Disc3 ,@Disc_Rupiah ,@DiscExtra ,@Disc_Total ,@Ekstra )"
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, MethodBase.GetCurrentMethod().Name, True, True)
            End With

            BackgroundImport.ReportProgress(0)
        Next

    End Sub

    ''' <summary>
    ''' Copies the BeliHead worksheet into the BeliHead table, replacing any stored row with the
    ''' same NoFaktur.
    ''' </summary>
    Private Sub ImportBeliHead()
        Proses = "Importing Pembelian"
        PBVal = 0

        GlobalVariable.OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        GlobalVariable.cmdExcel = New OleDbDataAdapter("SELECT * FROM [BeliHead$]", GlobalVariable.OleDB)
        GlobalVariable.cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        GlobalVariable.DsExcel = New DataSet
        GlobalVariable.cmdExcel.Fill(GlobalVariable.DsExcel)
        GlobalVariable.DtExcel = GlobalVariable.DsExcel.Tables("Temp_Excel")

        PBMax = GlobalVariable.DtExcel.Rows.Count
        For i As Integer = 0 To GlobalVariable.DtExcel.Rows.Count - 1
            PBVal += 1
            cmdSqlite.Parameters.Clear()
            Dim NoFaktur As String = GlobalVariable.DtExcel.Rows(i).Item(0).ToString
            ' TglFaktur and TglPO are parsed from columns 1 and 2. Either one blank or non-date
            ' throws FormatException.
            Dim TglFaktur As DateTime = DateTime.Parse(GlobalVariable.DtExcel.Rows(i).Item(1).ToString).Date
            Dim TglPO As DateTime = DateTime.Parse(GlobalVariable.DtExcel.Rows(i).Item(2).ToString).Date
            Dim Ekspedisi As String = GlobalVariable.DtExcel.Rows(i).Item(3).ToString
            Dim Beli As String = GlobalVariable.DtExcel.Rows(i).Item(4).ToString
            Dim Alamat As String = GlobalVariable.DtExcel.Rows(i).Item(5).ToString
            Dim Pengiriman As String = GlobalVariable.DtExcel.Rows(i).Item(6).ToString
            Dim Berat As String = GlobalVariable.DtExcel.Rows(i).Item(7).ToString
            Dim TermOfPayment As String = GlobalVariable.DtExcel.Rows(i).Item(8).ToString
            Dim Keterangan As String = GlobalVariable.DtExcel.Rows(i).Item(9).ToString
            Dim Total As String = GlobalVariable.DtExcel.Rows(i).Item(10).ToString
            Dim Bayar As String = GlobalVariable.DtExcel.Rows(i).Item(11).ToString
            ' Posting and Status are the last two columns and are stored as text exactly as read.
            Dim Posting As String = GlobalVariable.DtExcel.Rows(i).Item(12).ToString
            Dim Status As String = GlobalVariable.DtExcel.Rows(i).Item(13).ToString

            With cmdSqlite
                .Parameters.AddWithValue("@NoFaktur", NoFaktur)
                .Parameters.AddWithValue("@TglFaktur", CStr(TglFaktur))
                .Parameters.AddWithValue("@TglPO", CStr(TglPO))
                .Parameters.AddWithValue("@Ekspedisi", Ekspedisi)
                .Parameters.AddWithValue("@Beli", Beli)
                .Parameters.AddWithValue("@Alamat", Alamat)
                .Parameters.AddWithValue("@Pengiriman", Pengiriman)
                .Parameters.AddWithValue("@Berat", Berat)
                .Parameters.AddWithValue("@TermOfPayment", TermOfPayment)
                .Parameters.AddWithValue("@Keterangan", Keterangan)
                .Parameters.AddWithValue("@Total", Total)
                .Parameters.AddWithValue("@Bayar", Bayar)
                .Parameters.AddWithValue("@Posting", Posting)
                .Parameters.AddWithValue("@Status", Status)
                ' Deletes the stored row for the same NoFaktur so the insert below replaces it
                ' rather than duplicating it.
                .CommandText = "Delete FROM BeliHead WHERE NoFaktur=@NoFaktur"
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, MethodBase.GetCurrentMethod().Name, True, True)
                ' Fourteen positional values, in BeliHead's column order.
                .CommandText = "INSERT INTO BeliHead VALUES (@NoFaktur ,@TglFaktur ,@TglPO ,@Ekspedisi ,@Beli ,@Alamat ,@Pengiriman ,@Berat ,@TermOfPayment ,@Keterangan ,@Total ,@Bayar ,@Posting ,@Status )"
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, MethodBase.GetCurrentMethod().Name, True, True)
            End With

            BackgroundImport.ReportProgress(0)
        Next
    End Sub

    ''' <summary>
    ''' Copies the BeliDetail worksheet into the BeliDetail table, keyed by Nofak and Idx.
    ''' </summary>
    Private Sub ImportBeliDetail()
        Proses = "Importing Pembelian"
        PBVal = 0

        GlobalVariable.OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        GlobalVariable.cmdExcel = New OleDbDataAdapter("SELECT * FROM [BeliDetail$]", GlobalVariable.OleDB)
        GlobalVariable.cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        GlobalVariable.DsExcel = New DataSet
        GlobalVariable.cmdExcel.Fill(GlobalVariable.DsExcel)
        GlobalVariable.DtExcel = GlobalVariable.DsExcel.Tables("Temp_Excel")

        PBMax = GlobalVariable.DtExcel.Rows.Count
        For i As Integer = 0 To GlobalVariable.DtExcel.Rows.Count - 1
            PBVal += 1
            cmdSqlite.Parameters.Clear()
            Dim Nofak As String = GlobalVariable.DtExcel.Rows(i).Item(0).ToString
            Dim Idx As String = GlobalVariable.DtExcel.Rows(i).Item(1).ToString
            ' Unlike JualDetail, this sheet has a date in column 2. Every later column is shifted
            ' one position to the right, and a blank date cell throws.
            Dim Tgl As DateTime = DateTime.Parse(GlobalVariable.DtExcel.Rows(i).Item(2).ToString).Date
            Dim Kode As String = GlobalVariable.DtExcel.Rows(i).Item(3).ToString
            Dim Nama_Barang As String = GlobalVariable.DtExcel.Rows(i).Item(4).ToString
            Dim Satuan As String = GlobalVariable.DtExcel.Rows(i).Item(5).ToString
            Dim Harga As String = GlobalVariable.DtExcel.Rows(i).Item(6).ToString
            Dim Jumlah As String = GlobalVariable.DtExcel.Rows(i).Item(7).ToString
            Dim Sub_Total As String = GlobalVariable.DtExcel.Rows(i).Item(8).ToString
            ' Has a single Disc column plus Disc_Rupiah, so the row ends at position 10, eleven
            ' columns in total.
            Dim Disc As String = GlobalVariable.DtExcel.Rows(i).Item(9).ToString
            Dim Disc_Rupiah As String = GlobalVariable.DtExcel.Rows(i).Item(10).ToString

            With cmdSqlite
                .Parameters.AddWithValue("@Nofak", Nofak)
                .Parameters.AddWithValue("@Idx", Idx)
                .Parameters.AddWithValue("@Tgl", CStr(Tgl))
                .Parameters.AddWithValue("@Kode", Kode)
                .Parameters.AddWithValue("@Nama_Barang", Nama_Barang)
                .Parameters.AddWithValue("@Satuan", Satuan)
                .Parameters.AddWithValue("@Harga", Harga)
                .Parameters.AddWithValue("@Jumlah", Jumlah)
                .Parameters.AddWithValue("@Sub_Total", Sub_Total)
                .Parameters.AddWithValue("@Disc", Disc)
                .Parameters.AddWithValue("@Disc_Rupiah", Disc_Rupiah)
                ' Replaces only the line with the same Nofak and Idx.
                .CommandText = "Delete FROM BeliDetail WHERE NoFak=@Nofak AND Idx=@Idx"
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, MethodBase.GetCurrentMethod().Name, True, True)
                ' Eleven positional values, with Tgl third, matching BeliDetail's column order.
                .CommandText = "INSERT INTO BeliDetail VALUES (@Nofak ,@Idx ,@Tgl ,@Kode ,@Nama_Barang ,@Satuan ,@Harga ,@Jumlah ,@Sub_Total ,@Disc ,@Disc_Rupiah )"
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, MethodBase.GetCurrentMethod().Name, True, True)
            End With

            BackgroundImport.ReportProgress(0)
        Next
    End Sub

    ''' <summary>
    ''' Copies the Jurnal_Kasir worksheet into the Jurnal_Kasir table, replacing any stored entry
    ''' with the same No_Trx.
    ''' </summary>
    Private Sub ImportJurnal_Kasir()
        Proses = "Importing Jurnal_Kasir"
        PBVal = 0

        GlobalVariable.OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        GlobalVariable.cmdExcel = New OleDbDataAdapter("SELECT * FROM [Jurnal_Kasir$]", GlobalVariable.OleDB)
        GlobalVariable.cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        GlobalVariable.DsExcel = New DataSet
        GlobalVariable.cmdExcel.Fill(GlobalVariable.DsExcel)
        GlobalVariable.DtExcel = GlobalVariable.DsExcel.Tables("Temp_Excel")

        PBMax = GlobalVariable.DtExcel.Rows.Count
        For i As Integer = 0 To GlobalVariable.DtExcel.Rows.Count - 1
            PBVal += 1
            cmdSqlite.Parameters.Clear()
            Dim No_Trx As String = GlobalVariable.DtExcel.Rows(i).Item(0).ToString
            ' The date is read from column 1. A blank or unparseable cell throws and stops the
            ' import at this row.
            Dim Tgl As DateTime = DateTime.Parse(GlobalVariable.DtExcel.Rows(i).Item(1).ToString).Date
            Dim Ket As String = GlobalVariable.DtExcel.Rows(i).Item(2).ToString
            Dim No_Reff As String = GlobalVariable.DtExcel.Rows(i).Item(3).ToString
            Dim Jenis As String = GlobalVariable.DtExcel.Rows(i).Item(4).ToString
            Dim Faktur As String = GlobalVariable.DtExcel.Rows(i).Item(5).ToString
            ' Nominal is stored as the cell's ToString text, like the other amount columns.
            Dim Nominal As String = GlobalVariable.DtExcel.Rows(i).Item(6).ToString
            Dim Nama_User As String = GlobalVariable.DtExcel.Rows(i).Item(7).ToString

            With cmdSqlite
                .Parameters.AddWithValue("@No_Trx", No_Trx)
                .Parameters.AddWithValue("@Tgl", CStr(Tgl))
                .Parameters.AddWithValue("@Ket", Ket)
                .Parameters.AddWithValue("@No_Reff", No_Reff)
                .Parameters.AddWithValue("@Jenis", Jenis)
                .Parameters.AddWithValue("@Faktur", Faktur)
                .Parameters.AddWithValue("@Nominal", Nominal)
                .Parameters.AddWithValue("@Nama_User", Nama_User)
                ' No_Trx alone is the key, so two sheet rows with the same No_Trx leave only the
                ' later one in the table.
                .CommandText = "Delete FROM Jurnal_Kasir WHERE No_Trx=@No_Trx"
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, MethodBase.GetCurrentMethod().Name, True, True)
                ' Eight positional values, in Jurnal_Kasir's column order.
                .CommandText = "INSERT INTO Jurnal_Kasir VALUES (@No_Trx ,@Tgl ,@Ket ,@No_Reff ,@Jenis ,@Faktur ,@Nominal ,@Nama_User )"
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, MethodBase.GetCurrentMethod().Name, True, True)
            End With

            BackgroundImport.ReportProgress(0)
        Next
    End Sub

    ''' <summary>
    ''' Copies the PecahStock worksheet into the PecahStock table, replacing any stored row with the
    ''' same NoTrx.
    ''' </summary>
    Private Sub ImportPecahStock()
        Proses = "Importing PecahStock"
        PBVal = 0

        GlobalVariable.OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        GlobalVariable.cmdExcel = New OleDbDataAdapter("SELECT * FROM [PecahStock$]", GlobalVariable.OleDB)
        GlobalVariable.cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        GlobalVariable.DsExcel = New DataSet
        GlobalVariable.cmdExcel.Fill(GlobalVariable.DsExcel)
        GlobalVariable.DtExcel = GlobalVariable.DsExcel.Tables("Temp_Excel")

        PBMax = GlobalVariable.DtExcel.Rows.Count
        For i As Integer = 0 To GlobalVariable.DtExcel.Rows.Count - 1
            PBVal += 1
            cmdSqlite.Parameters.Clear()
            Dim NoTrx As String = GlobalVariable.DtExcel.Rows(i).Item(0).ToString
            ' TglTrx comes from column 1 and is stored as short-date text after CStr.
            Dim TglTrx As DateTime = DateTime.Parse(GlobalVariable.DtExcel.Rows(i).Item(1).ToString).Date
            Dim Kd_Asal As String = GlobalVariable.DtExcel.Rows(i).Item(2).ToString
            Dim Kd_Pecah As String = GlobalVariable.DtExcel.Rows(i).Item(3).ToString
            ' Jml_Asal and Jml_Pecahan are passed as text and are not converted to numbers here.
            Dim Jml_Asal As String = GlobalVariable.DtExcel.Rows(i).Item(4).ToString
            Dim Jml_Pecahan As String = GlobalVariable.DtExcel.Rows(i).Item(5).ToString

            With cmdSqlite
                .Parameters.AddWithValue("@NoTrx", NoTrx)
                .Parameters.AddWithValue("@TglTrx", CStr(TglTrx))
                .Parameters.AddWithValue("@Kd_Asal", Kd_Asal)
                .Parameters.AddWithValue("@Kd_Pecah", Kd_Pecah)
                .Parameters.AddWithValue("@Jml_Asal", Jml_Asal)
                .Parameters.AddWithValue("@Jml_Pecahan", Jml_Pecahan)
                ' NoTrx alone is the key, so a later sheet row with the same NoTrx replaces the
                ' one written before it.
                .CommandText = "Delete FROM PecahStock WHERE NoTrx=@NoTrx"
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, MethodBase.GetCurrentMethod().Name, True, True)
                ' Six positional values, matching PecahStock's column count and order.
                .CommandText = "INSERT INTO PecahStock VALUES (@NoTrx ,@TglTrx ,@Kd_Asal ,@Kd_Pecah ,@Jml_Asal ,@Jml_Pecahan)"
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, MethodBase.GetCurrentMethod().Name, True, True)
            End With

            ' One report per row, as in every other import method here, with PBVal equal to the
            ' number of rows handled so far.
            BackgroundImport.ReportProgress(0)
        Next
    End Sub

End Class
