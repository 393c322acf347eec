' Reads worksheets from the workbook picked in ImportFileDialog through the ACE OLE DB provider
' and writes each row into the database table that has the same name as its sheet, one statement
' per row. Every method follows the same path: set Proses, reset PBVal, rebuild the shared
' GlobalVariable.OleDB, cmdExcel, DsExcel and DtExcel, set PBMax to the row count, fill
' cmdSqlite's parameters by column position, then run a T-SQL IF EXISTS update-or-insert and call
' BackgroundImport.ReportProgress. The Excel objects, cmdSqlite and strSQL are shared state that
' each method replaces, so two of these methods running at once would overwrite each other's
' adapter, rows and parameters. ImportBarang_Multi_Harga is the exception: it empties its table
' and reloads it inside one transaction instead of matching rows by key.
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class ExportImport
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Upserts the Barang sheet into the Barang table, keyed on the first column (Kode), with
    ''' eighteen columns read strictly by position.
    ''' </summary>
    Private Sub ImportBarang()
        Proses = "Importing Barang"
        PBVal = 0
        ' The provider reads the file named by ImportFileDialog. HDR=YES treats the sheet's first
        ' row as headers, so DtExcel row 0 is the first data row. IMEX=1 makes the provider read
        ' columns that mix numbers and text as text.
        GlobalVariable.OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        ' The bracketed name selects the worksheet called Barang. If the workbook has no sheet
        ' with that name, Fill throws, and no row of this sheet is written.
        GlobalVariable.cmdExcel = New OleDbDataAdapter("SELECT * FROM [Barang$]", GlobalVariable.OleDB)
        ' The adapter names its first result "Table" by default. Mapping it to Temp_Excel is what
        ' lets the lookup a few lines down find it in DsExcel. The mapping is added to a newly
        ' created adapter on each call, so it is never added twice.
        GlobalVariable.cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        GlobalVariable.DsExcel = New DataSet
        ' Fill opens the closed OleDB connection itself and closes it again, so the whole sheet is
        ' in memory before any database write starts.
        GlobalVariable.cmdExcel.Fill(GlobalVariable.DsExcel)
        GlobalVariable.DtExcel = GlobalVariable.DsExcel.Tables("Temp_Excel")

        ' For a sheet with a header and three data rows, PBMax is 3 and PBVal reaches 1, 2, 3 as
        ' the rows are sent. An empty sheet gives 0, and the loop body never runs.
        PBMax = GlobalVariable.DtExcel.Rows.Count
        For i As Integer = 0 To GlobalVariable.DtExcel.Rows.Count - 1
            PBVal += 1
            With cmdSqlite
                ' cmdSqlite is reused for every row and by every import method. Without Clear,
                ' AddWithValue would add a second @Kode and the rest on the next row, and the
                ' command would then hold duplicate parameter names.
                .Parameters.Clear()
                ' Item(n).ToString turns a blank cell (DBNull) into an empty string, and every
                ' value is sent as a string. The database must therefore convert text such as
                ' "12500" into the column's own type, and a cell it cannot convert makes that
                ' row's statement fail.
                .Parameters.AddWithValue("@Kode", GlobalVariable.DtExcel.Rows(i).Item(0).ToString)
                .Parameters.AddWithValue("@Nama", GlobalVariable.DtExcel.Rows(i).Item(1).ToString)
                .Parameters.AddWithValue("@Jenis", GlobalVariable.DtExcel.Rows(i).Item(2).ToString)
                .Parameters.AddWithValue("@Satuan", GlobalVariable.DtExcel.Rows(i).Item(3).ToString)
                .Parameters.AddWithValue("@Satuan_G", GlobalVariable.DtExcel.Rows(i).Item(4).ToString)
                .Parameters.AddWithValue("@HPP", GlobalVariable.DtExcel.Rows(i).Item(5).ToString)
                .Parameters.AddWithValue("@Harga_G", GlobalVariable.DtExcel.Rows(i).Item(6).ToString)
                .Parameters.AddWithValue("@Harga", GlobalVariable.DtExcel.Rows(i).Item(7).ToString)
                .Parameters.AddWithValue("@Stock_A", GlobalVariable.DtExcel.Rows(i).Item(8).ToString)
                .Parameters.AddWithValue("@Disc", GlobalVariable.DtExcel.Rows(i).Item(9).ToString)
                .Parameters.AddWithValue("@Status", GlobalVariable.DtExcel.Rows(i).Item(10).ToString)
                .Parameters.AddWithValue("@Stock_Minimum", GlobalVariable.DtExcel.Rows(i).Item(11).ToString)
                .Parameters.AddWithValue("@Consignor", GlobalVariable.DtExcel.Rows(i).Item(12).ToString)
                .Parameters.AddWithValue("@Stocked", GlobalVariable.DtExcel.Rows(i).Item(13).ToString)
                .Parameters.AddWithValue("@BKP", GlobalVariable.DtExcel.Rows(i).Item(14).ToString)
                .Parameters.AddWithValue("@Gambar", GlobalVariable.DtExcel.Rows(i).Item(15).ToString)
                .Parameters.AddWithValue("@Harga_GS", GlobalVariable.DtExcel.Rows(i).Item(16).ToString)
                .Parameters.AddWithValue("@Point_Enabled", GlobalVariable.DtExcel.Rows(i).Item(17).ToString)
            End With
            ' If a Barang row with this Kode exists, every other column is overwritten. If not, a
            ' row is inserted. The INSERT has no column list, so the table's column order must
            ' match the eighteen parameters exactly. When two sheet rows share a Kode, the second
            ' is applied as an update, so the later row wins.
            strSQL = "IF EXISTS (SELECT * FROM Barang WHERE Kode=@Kode) " & _
                "BEGIN UPDATE Barang SET " & _
                    "Nama=@Nama," & _
                    "Jenis=@Jenis," & _
                    "Satuan=@Satuan," & _
                    "Satuan_G=@Satuan_G," & _
                    "HPP=@HPP," & _
                    "Harga_G=@Harga_G," & _
                    "Harga=@Harga," & _
                    "Stock_A=@Stock_A," & _
                    "Disc=@Disc," & _
                    "Status=@Status, " & _
                    "Stock_Minimum=@Stock_Minimum, " & _
                    "Consignor=@Consignor," & _
                    "Stocked=@Stocked," & _
                    "BKP=@BKP," & _
                    "Gambar=@Gambar," & _
                    "Harga_GS=@Harga_GS," & _
                    "Point_Enabled=@Point_Enabled WHERE Kode=@Kode " & _
                "End Else " & _
                "INSERT INTO Barang VALUES " & _
                "(" & _
                    "@Kode," & _
                    "@Nama," & _
                    "@Jenis," & _
                    "@Satuan," & _
                    "@Satuan_G," & _
                    "@HPP," & _
                    "@Harga_G," & _
                    "@Harga," & _
                    "@Stock_A," & _
                    "@Disc," & _
                    "@Status," & _
                    "@Stock_Minimum," & _
                    "@Consignor," & _
                    "@Stocked," & _
                    "@BKP," & _
                    "@Gambar," & _
                    "@Harga_GS," & _
                    "@Point_Enabled" & _
                ")"
            cmdSqlite.CommandText = strSQL
            ' No transaction is opened here, so each row commits on its own. Rows sent before a
            ' failing one are not undone by this method.
            SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            ' The value passed is always 0. How far the import has run is carried only by PBVal
            ' against PBMax, not by this argument.
            BackgroundImport.ReportProgress(0)
        Next
    End Sub

    ''' <summary>
    ''' Upserts Stock_Awal on the pair of the first two columns, so the same KodeBrg under two
    ''' different Lokasi values gives two separate rows.
    ''' </summary>
    Private Sub ImportStock_A()
        Proses = "Importing Stock Awal"
        PBVal = 0
        GlobalVariable.OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        GlobalVariable.cmdExcel = New OleDbDataAdapter("SELECT * FROM [Stock_Awal$]", GlobalVariable.OleDB)
        GlobalVariable.cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        GlobalVariable.DsExcel = New DataSet
        GlobalVariable.cmdExcel.Fill(GlobalVariable.DsExcel)
        GlobalVariable.DtExcel = GlobalVariable.DsExcel.Tables("Temp_Excel")

        PBMax = GlobalVariable.DtExcel.Rows.Count
        For i As Integer = 0 To GlobalVariable.DtExcel.Rows.Count - 1
            PBVal += 1
            With cmdSqlite
                .Parameters.Clear()
                .Parameters.AddWithValue("@KodeBrg", GlobalVariable.DtExcel.Rows(i).Item(0).ToString)
                .Parameters.AddWithValue("@Lokasi", GlobalVariable.DtExcel.Rows(i).Item(1).ToString)
                .Parameters.AddWithValue("@Stock_A", GlobalVariable.DtExcel.Rows(i).Item(2).ToString)
            End With
            ' With sheet rows ("B01","G1",5) then ("B01","G1",8), the first inserts and the second
            ' updates Stock_A to 8. The INSERT names its three columns, so other columns of
            ' Stock_Awal take their defaults and the table's column order does not matter.
            strSQL = "IF EXISTS (SELECT * FROM Stock_Awal WHERE KodeBrg=@KodeBrg AND Lokasi=@Lokasi) " & _
                "BEGIN UPDATE Stock_Awal SET " & _
                    "Stock_A=@Stock_A " & _
                    "WHERE KodeBrg=@KodeBrg AND Lokasi=@Lokasi " & _
                "End Else " & _
                    "INSERT INTO Stock_Awal(KodeBrg,Lokasi,Stock_A)VALUES " & _
                    "(" & _
                    "@KodeBrg," & _
                    "@Lokasi," & _
                    "@Stock_A" & _
                    ")"
            cmdSqlite.CommandText = strSQL
            SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            BackgroundImport.ReportProgress(0)
        Next
    End Sub

    ''' <summary>
    ''' Upserts Barang_Berat_Satuan keyed on KodeBrg alone, carrying Berat and Ongkos_Kerja from the
    ''' second and third columns.
    ''' </summary>
    Private Sub ImportBarang_Berat_Satuan()
        Proses = "Importing Berat Satuan"
        PBVal = 0
        GlobalVariable.OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        GlobalVariable.cmdExcel = New OleDbDataAdapter("SELECT * FROM [Barang_Berat_Satuan$]", GlobalVariable.OleDB)
        GlobalVariable.cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        GlobalVariable.DsExcel = New DataSet
        GlobalVariable.cmdExcel.Fill(GlobalVariable.DsExcel)
        GlobalVariable.DtExcel = GlobalVariable.DsExcel.Tables("Temp_Excel")

        PBMax = GlobalVariable.DtExcel.Rows.Count
        For i As Integer = 0 To GlobalVariable.DtExcel.Rows.Count - 1
            PBVal += 1
            With cmdSqlite
                .Parameters.Clear()
                .Parameters.AddWithValue("@KodeBrg", GlobalVariable.DtExcel.Rows(i).Item(0).ToString)
                .Parameters.AddWithValue("@Berat", GlobalVariable.DtExcel.Rows(i).Item(1).ToString)
                .Parameters.AddWithValue("@Ongkos_Kerja", GlobalVariable.DtExcel.Rows(i).Item(2).ToString)
            End With
            ' Only KodeBrg is matched, so an existing row keeps its key and has both value columns
            ' replaced. The named column list in the INSERT leaves any further columns to their
            ' defaults.
            strSQL = "IF EXISTS (SELECT * FROM Barang_Berat_Satuan WHERE KodeBrg=@KodeBrg) " & _
                "BEGIN UPDATE Barang_Berat_Satuan SET " & _
                    "Berat=@Berat," & _
                    "Ongkos_Kerja=@Ongkos_Kerja " & _
                    "WHERE KodeBrg=@KodeBrg " & _
                "End Else " & _
                    "INSERT INTO Barang_Berat_Satuan(KodeBrg,Berat,Ongkos_Kerja)VALUES " & _
                        "(" & _
                        "@KodeBrg," & _
                        "@Berat," & _
                        "@Ongkos_Kerja" & _
                        ")"
            cmdSqlite.CommandText = strSQL
            SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            BackgroundImport.ReportProgress(0)
        Next
    End Sub

    ''' <summary>
    ''' Replaces the whole of Barang_Multi_Harga with the sheet's contents rather than matching rows
    ''' by key, so a price tier missing from the sheet is removed.
    ''' </summary>
    Private Sub ImportBarang_Multi_Harga()
        Proses = "Importing Multi Harga"
        PBVal = 0

        ' The delete is sent before the sheet is read, but it shares one transaction with the
        ' inserts below, so a workbook that cannot be read or a row that fails keeps the old rows.
        strSQL = "Delete FROM Barang_Multi_Harga"
        cmdSqlite.CommandText = strSQL
        ' The command gets its connection here, before the transaction is started on that same
        ' connection, so the delete and every insert below run on it.
        cmdSqlite.Connection = GlobalVariable.CONN.Open
        ' Disposing a SqlTransaction that was never committed rolls it back. Any exception that
        ' leaves this block before Commit therefore undoes the delete and every insert.
        Using trans As SqlTransaction = cmdSqlite.Connection.BeginTransaction()
        ' A SqlCommand whose connection has a pending local transaction must have Transaction set,
        ' or ExecuteNonQuery throws.
        cmdSqlite.Transaction = trans
        cmdSqlite.ExecuteNonQuery()

        GlobalVariable.OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        GlobalVariable.cmdExcel = New OleDbDataAdapter("SELECT * FROM [Barang_Multi_Harga$]", GlobalVariable.OleDB)
        GlobalVariable.cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        GlobalVariable.DsExcel = New DataSet
        GlobalVariable.cmdExcel.Fill(GlobalVariable.DsExcel)
        GlobalVariable.DtExcel = GlobalVariable.DsExcel.Tables("Temp_Excel")

        PBMax = GlobalVariable.DtExcel.Rows.Count
        ' Each row reuses cmdSqlite, so the delete text set above is replaced inside the loop
        ' before the first insert runs.
        For i As Integer = 0 To GlobalVariable.DtExcel.Rows.Count - 1
            PBVal += 1
            With cmdSqlite
                .Parameters.Clear()
                .Parameters.AddWithValue("@Kode", GlobalVariable.DtExcel.Rows(i).Item(0).ToString)
                .Parameters.AddWithValue("@Qty_Min", GlobalVariable.DtExcel.Rows(i).Item(1).ToString)
                .Parameters.AddWithValue("@Harga", GlobalVariable.DtExcel.Rows(i).Item(2).ToString)
                .Parameters.AddWithValue("@Harga_Gab", GlobalVariable.DtExcel.Rows(i).Item(3).ToString)
                .Parameters.AddWithValue("@Margin", GlobalVariable.DtExcel.Rows(i).Item(4).ToString)
                .Parameters.AddWithValue("@Keterangan", GlobalVariable.DtExcel.Rows(i).Item(5).ToString)
                .Parameters.AddWithValue("@Barcode", GlobalVariable.DtExcel.Rows(i).Item(6).ToString)
            End With
            ' A plain INSERT is enough because the table was just emptied. Each sheet row becomes
            ' one new row, and the table's column order must match the seven parameters.
            strSQL = "INSERT INTO Barang_Multi_Harga VALUES " & _
                        "(" & _
                        "@Kode," & _
                        "@Qty_Min," & _
                        "@Harga," & _
                        "@Harga_Gab," & _
                        "@Margin," & _
                        "@Keterangan," & _
                        "@Barcode" & _
                        ")"
            cmdSqlite.CommandText = strSQL
            ' ExecuteNonQuery is called directly rather than through SQL_Safe, so the error
            ' propagates out of the Using block. Because of that, the rollback applies.
            cmdSqlite.ExecuteNonQuery()
            BackgroundImport.ReportProgress(0)
        Next
        ' An empty sheet still reaches Commit, which makes the delete permanent and leaves
        ' Barang_Multi_Harga with no rows.
        trans.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' Upserts Barang_Point keyed on Kode, taking seven columns by position, with Harga_Point from
    ''' the seventh.
    ''' </summary>
    Private Sub ImportBarang_Point()
        Proses = "Importing Barang Point"
        PBVal = 0
        GlobalVariable.OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        GlobalVariable.cmdExcel = New OleDbDataAdapter("SELECT * FROM [Barang_Point$]", GlobalVariable.OleDB)
        GlobalVariable.cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        GlobalVariable.DsExcel = New DataSet
        GlobalVariable.cmdExcel.Fill(GlobalVariable.DsExcel)
        GlobalVariable.DtExcel = GlobalVariable.DsExcel.Tables("Temp_Excel")

        PBMax = GlobalVariable.DtExcel.Rows.Count
        For i As Integer = 0 To GlobalVariable.DtExcel.Rows.Count - 1
            PBVal += 1
            ' The Clear inside the With block below then finds the collection already empty, so a
            ' row's parameters are cleared once in effect.
            cmdSqlite.Parameters.Clear()
            With cmdSqlite
                .Parameters.Clear()
                .Parameters.AddWithValue("@Kode", GlobalVariable.DtExcel.Rows(i).Item(0).ToString)
                .Parameters.AddWithValue("@Nama", GlobalVariable.DtExcel.Rows(i).Item(1).ToString)
                .Parameters.AddWithValue("@Jenis", GlobalVariable.DtExcel.Rows(i).Item(2).ToString)
                .Parameters.AddWithValue("@Satuan", GlobalVariable.DtExcel.Rows(i).Item(3).ToString)
                .Parameters.AddWithValue("@HPP", GlobalVariable.DtExcel.Rows(i).Item(4).ToString)
                .Parameters.AddWithValue("@Harga", GlobalVariable.DtExcel.Rows(i).Item(5).ToString)
                .Parameters.AddWithValue("@Harga_Point", GlobalVariable.DtExcel.Rows(i).Item(6).ToString)
            End With
            ' Matching is on Kode only. A second sheet row with the same Kode overwrites the
            ' first. The INSERT relies on Barang_Point's column order matching the seven
            ' parameters.
            strSQL = "IF EXISTS (SELECT * FROM Barang_Point WHERE Kode=@Kode) " & _
                "BEGIN UPDATE Barang_Point SET " & _
                    "Nama=@Nama," & _
                    "Jenis=@Jenis," & _
                    "Satuan=@Satuan," & _
                    "HPP=@HPP," & _
                    "Harga=@Harga," & _
                    "Harga_Point=@Harga_Point " & _
                    "WHERE Kode=@Kode " & _
                "End Else " & _
                "INSERT INTO Barang_Point VALUES " & _
                    "(" & _
                    "@Kode," & _
                    "@Nama," & _
                    "@Jenis," & _
                    "@Satuan," & _
                    "@HPP," & _
                    "@Harga," & _
                    "@Harga_Point" & _
                    ")"
            cmdSqlite.CommandText = strSQL
            SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            BackgroundImport.ReportProgress(0)
        Next
    End Sub

    ''' <summary>
    ''' Upserts Barang_Stock_Max keyed on KodeBrg, with Maksimum from the second column.
    ''' </summary>
    Private Sub ImportBarang_Stock_Max()
        Proses = "Importing Stock Maximum"
        PBVal = 0
        GlobalVariable.OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        GlobalVariable.cmdExcel = New OleDbDataAdapter("SELECT * FROM [Barang_Stock_Max$]", GlobalVariable.OleDB)
        GlobalVariable.cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        GlobalVariable.DsExcel = New DataSet
        GlobalVariable.cmdExcel.Fill(GlobalVariable.DsExcel)
        GlobalVariable.DtExcel = GlobalVariable.DsExcel.Tables("Temp_Excel")

        PBMax = GlobalVariable.DtExcel.Rows.Count
        For i As Integer = 0 To GlobalVariable.DtExcel.Rows.Count - 1
            PBVal += 1
            cmdSqlite.Parameters.Clear()
            With cmdSqlite
                .Parameters.Clear()
                .Parameters.AddWithValue("@KodeBrg", GlobalVariable.DtExcel.Rows(i).Item(0).ToString)
                .Parameters.AddWithValue("@Maksimum", GlobalVariable.DtExcel.Rows(i).Item(1).ToString)
            End With
            ' With KodeBrg "B01" and Maksimum "40", an existing B01 row has its Maksimum set to
            ' 40, and otherwise the pair is inserted. The INSERT has no column list, so the table
            ' must have exactly these two columns in this order.
            strSQL = "IF EXISTS (SELECT * FROM Barang_Stock_Max WHERE KodeBrg=@KodeBrg) " & _
                "BEGIN UPDATE Barang_Stock_Max SET " & _
                    "Maksimum=@Maksimum " & _
                    "WHERE KodeBrg=@KodeBrg " & _
                "End Else " & _
                "INSERT INTO Barang_Stock_Max VALUES " & _
                    "(" & _
                    "@KodeBrg," & _
                    "@Maksimum" & _
                    ")"
            cmdSqlite.CommandText = strSQL
            SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            BackgroundImport.ReportProgress(0)
        Next
    End Sub

    ''' <summary>
    ''' Upserts the Jenis sheet keyed on KodeJenis, replacing only NamaJenis on a match.
    ''' </summary>
    Private Sub ImportJenis()
        Proses = "Importing Jenis"
        PBVal = 0
        GlobalVariable.OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        GlobalVariable.cmdExcel = New OleDbDataAdapter("SELECT * FROM [Jenis$]", GlobalVariable.OleDB)
        GlobalVariable.cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        GlobalVariable.DsExcel = New DataSet
        GlobalVariable.cmdExcel.Fill(GlobalVariable.DsExcel)
        GlobalVariable.DtExcel = GlobalVariable.DsExcel.Tables("Temp_Excel")

        PBMax = GlobalVariable.DtExcel.Rows.Count
        For i As Integer = 0 To GlobalVariable.DtExcel.Rows.Count - 1
            PBVal += 1
            With cmdSqlite
                .Parameters.Clear()
                .Parameters.AddWithValue("@KodeJenis", GlobalVariable.DtExcel.Rows(i).Item(0).ToString)
                .Parameters.AddWithValue("@NamaJenis", GlobalVariable.DtExcel.Rows(i).Item(1).ToString)
            End With
            ' A sheet row with an empty first cell is sent with KodeJenis as an empty string, so
            ' it matches or creates a row under that empty key rather than being skipped.
            strSQL = "IF EXISTS (SELECT * FROM Jenis WHERE KodeJenis=@KodeJenis) " & _
                "BEGIN UPDATE Jenis SET " & _
                    "NamaJenis=@NamaJenis " & _
                    "WHERE KodeJenis=@KodeJenis " & _
                "End Else " & _
                    "INSERT INTO Jenis VALUES " & _
                "(@KodeJenis,@NamaJenis)"
            cmdSqlite.CommandText = strSQL
            SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            BackgroundImport.ReportProgress(0)
        Next
    End Sub

    ''' <summary>
    ''' Upserts Promo_X_Head keyed on its first column, KP. Kode, Nama and Qty are replaced whenever
    ''' KP already exists.
    ''' </summary>
    Private Sub ImportPromo_X_Head()
        Proses = "Importing Promo"
        PBVal = 0
        GlobalVariable.OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        GlobalVariable.cmdExcel = New OleDbDataAdapter("SELECT * FROM [Promo_X_Head$]", GlobalVariable.OleDB)
        GlobalVariable.cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        GlobalVariable.DsExcel = New DataSet
        GlobalVariable.cmdExcel.Fill(GlobalVariable.DsExcel)
        GlobalVariable.DtExcel = GlobalVariable.DsExcel.Tables("Temp_Excel")

        PBMax = GlobalVariable.DtExcel.Rows.Count
        For i As Integer = 0 To GlobalVariable.DtExcel.Rows.Count - 1
            PBVal += 1
            With cmdSqlite
                .Parameters.Clear()
                .Parameters.AddWithValue("@KP", GlobalVariable.DtExcel.Rows(i).Item(0).ToString)
                .Parameters.AddWithValue("@Kode", GlobalVariable.DtExcel.Rows(i).Item(1).ToString)
                .Parameters.AddWithValue("@Nama", GlobalVariable.DtExcel.Rows(i).Item(2).ToString)
                .Parameters.AddWithValue("@Qty", GlobalVariable.DtExcel.Rows(i).Item(3).ToString)
            End With
            ' The INSERT lists no columns, so Promo_X_Head must hold exactly KP, Kode, Nama and
            ' Qty in that order.
            strSQL = "IF EXISTS (SELECT * FROM Promo_X_Head WHERE KP=@KP) " & _
                "BEGIN UPDATE Promo_X_Head SET " & _
                "Kode=@Kode," & _
                "Nama=@Nama," & _
                "Qty=@Qty " & _
                "WHERE KP=@KP " & _
                "End Else " & _
                    "INSERT INTO Promo_X_Head VALUES " & _
                "(@KP,@Kode,@Nama,@Qty)"
            cmdSqlite.CommandText = strSQL
            SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            BackgroundImport.ReportProgress(0)
        Next
    End Sub

    Private Sub ImportPromo_X_Free()
        ' Proses gets the same text as in ImportPromo_X_Head, so the two promo sheets show the
        ' same label while each runs.
        Proses = "Importing Promo"
        PBVal = 0
        GlobalVariable.OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        GlobalVariable.cmdExcel = New OleDbDataAdapter("SELECT * FROM [Promo_X_Free$]", GlobalVariable.OleDB)
        GlobalVariable.cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        GlobalVariable.DsExcel = New DataSet
        GlobalVariable.cmdExcel.Fill(GlobalVariable.DsExcel)
        GlobalVariable.DtExcel = GlobalVariable.DsExcel.Tables("Temp_Excel")

        PBMax = GlobalVariable.DtExcel.Rows.Count
        For i As Integer = 0 To GlobalVariable.DtExcel.Rows.Count - 1
            PBVal += 1
            With cmdSqlite
                .Parameters.Clear()
                .Parameters.AddWithValue("@KP", GlobalVariable.DtExcel.Rows(i).Item(0).ToString)
                .Parameters.AddWithValue("@Kode_Head", GlobalVariable.DtExcel.Rows(i).Item(1).ToString)
                .Parameters.AddWithValue("@Kode", GlobalVariable.DtExcel.Rows(i).Item(2).ToString)
                .Parameters.AddWithValue("@Nama", GlobalVariable.DtExcel.Rows(i).Item(3).ToString)
                .Parameters.AddWithValue("@Qty", GlobalVariable.DtExcel.Rows(i).Item(4).ToString)
                .Parameters.AddWithValue("@Harga", GlobalVariable.DtExcel.Rows(i).Item(5).ToString)
            End With
            ' The match is on KP alone, so every other column, Kode_Head included, is replaced on
            ' an update. A second sheet row with the same KP overwrites the first row's values.
            strSQL = "IF EXISTS (SELECT * FROM Promo_X_Free WHERE KP=@KP) " & _
                "BEGIN UPDATE Promo_X_Free SET " & _
                    "Kode_Head=@Kode_Head," & _
                    "Kode=@Kode," & _
                    "Nama=@Nama," & _
                    "Qty=@Qty," & _
                    "Harga=@Harga " & _
                    "WHERE KP=@KP " & _
                "End Else " & _
                    "INSERT INTO Promo_X_Free VALUES " & _
                "(@KP,@Kode_Head,@Kode,@Nama,@Qty,@Harga)"
            cmdSqlite.CommandText = strSQL
            SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            BackgroundImport.ReportProgress(0)
        Next
    End Sub

    ''' <summary>
    ''' Upserts the Customer sheet keyed on Kode, with ten columns taken by position from column 0
    ''' (Kode) to column 9 (Limit).
    ''' </summary>
    Private Sub ImportCustomer()
        Proses = "Importing Customer"
        PBVal = 0
        GlobalVariable.OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        GlobalVariable.cmdExcel = New OleDbDataAdapter("SELECT * FROM [Customer$]", GlobalVariable.OleDB)
        GlobalVariable.cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        GlobalVariable.DsExcel = New DataSet
        GlobalVariable.cmdExcel.Fill(GlobalVariable.DsExcel)
        GlobalVariable.DtExcel = GlobalVariable.DsExcel.Tables("Temp_Excel")

        PBMax = GlobalVariable.DtExcel.Rows.Count
        For i As Integer = 0 To GlobalVariable.DtExcel.Rows.Count - 1
            PBVal += 1
            With cmdSqlite
                .Parameters.Clear()
                .Parameters.AddWithValue("@Kode", GlobalVariable.DtExcel.Rows(i).Item(0).ToString)
                .Parameters.AddWithValue("@Nama", GlobalVariable.DtExcel.Rows(i).Item(1).ToString)
                .Parameters.AddWithValue("@Alamat", GlobalVariable.DtExcel.Rows(i).Item(2).ToString)
                .Parameters.AddWithValue("@Region", GlobalVariable.DtExcel.Rows(i).Item(3).ToString)
                .Parameters.AddWithValue("@Telepon", GlobalVariable.DtExcel.Rows(i).Item(4).ToString)
                .Parameters.AddWithValue("@SaldoAwal", GlobalVariable.DtExcel.Rows(i).Item(5).ToString)
                .Parameters.AddWithValue("@Grosir", GlobalVariable.DtExcel.Rows(i).Item(6).ToString)
                .Parameters.AddWithValue("@TipeHarga", GlobalVariable.DtExcel.Rows(i).Item(7).ToString)
                .Parameters.AddWithValue("@NPWP", GlobalVariable.DtExcel.Rows(i).Item(8).ToString)
                .Parameters.AddWithValue("@Limit", GlobalVariable.DtExcel.Rows(i).Item(9).ToString)
            End With
            ' Numeric-looking fields such as SaldoAwal and Limit arrive as strings, and the
            ' database converts them on UPDATE or INSERT. The INSERT has no column list, so
            ' Customer's column order must match these ten parameters.
            strSQL = "IF EXISTS (SELECT * FROM Customer WHERE Kode=@Kode) " & _
                "BEGIN UPDATE Customer SET " & _
                    "Nama=@Nama," & _
                    "Alamat=@Alamat," & _
                    "Region=@Region," & _
                    "Telepon=@Telepon," & _
                    "SaldoAwal=@SaldoAwal," & _
                    "Grosir=@Grosir," & _
                    "TipeHarga=@TipeHarga," & _
                    "NPWP=@NPWP," & _
                    "Limit=@Limit " & _
                 "WHERE Kode=@Kode " & _
                 "End Else " & _
                 "INSERT INTO Customer VALUES " & _
                "(@Kode,@Nama,@Alamat,@Region,@Telepon,@SaldoAwal,@Grosir,@TipeHarga,@NPWP,@Limit)"
            cmdSqlite.CommandText = strSQL
            SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            ' A row is reported only after its statement has been handed to SQL_Safe, so PBVal has
            ' already counted a row that is still being written when that call runs long.
            BackgroundImport.ReportProgress(0)
        Next
    End Sub

End Class
