' Copies ten worksheets of an Excel workbook into database tables of the same names, with one
' method per sheet. Every method follows the same path. It opens the file chosen in
' ImportFileDialog through the ACE OLE DB provider and fills a DataSet table mapped as Temp_Excel.
' Then, for each row, it deletes any stored record with the same key and inserts the row again,
' using cmdSqlite and SQL_Safe.ExecuteNonQuerySafe. The methods share form-level fields (OleDB,
' cmdExcel, DsExcel, DtExcel, cmdSqlite, Proses, PBVal, PBMax) and each overwrites them, so they
' must run one after another and never at the same time.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class ExportImport
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Imports the Stock_Transfer_Head sheet, keyed by its first column. A sheet row whose No_Trx
    ''' already exists replaces that record, and if the sheet holds the same No_Trx twice, the later
    ''' row wins. The SQL touches only this head table; Stock_Transfer lines are handled by
    ''' ImportStock_Transfer.
    ''' </summary>
    Private Sub ImportStock_Transfer_Head()
        Proses = "Importing Stock_Transfer_Head"
        PBVal = 0
        ' HDR=YES makes the first sheet row the column headers, so data starts at the second row.
        ' IMEX=1 makes the provider read mixed-type columns as text. Excel 8.0 selects the Excel
        ' 97-2003 workbook format. The path is pasted straight into the string, so
        ' ImportFileDialog must already hold the chosen file.
        OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        ' The trailing $ names a worksheet. If the workbook has no sheet by this name, Fill throws
        ' and nothing from this sheet is imported.
        cmdExcel = New OleDbDataAdapter("SELECT * FROM [Stock_Transfer_Head$]", OleDB)
        ' Fill names its first result table "Table" by default, and this mapping renames it so the
        ' next lines can fetch it as Temp_Excel. A new adapter is built on every call, so the
        ' mapping is added only once per adapter.
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet
        ' Fill opens and closes the connection by itself, which is why OleDB is never opened
        ' explicitly.
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")
        ' PBMax is the count of data rows, with the header excluded. With 3 data rows, PBMax is 3
        ' and PBVal climbs 1, 2, 3. An empty sheet gives 0, and the loop does not run.
        PBMax = DtExcel.Rows.Count
        For x = 0 To DtExcel.Rows.Count - 1
            PBVal += 1
            ' The command is shared across rows, so the previous row's parameters must be removed
            ' before this row's values are added.
            cmdSqlite.Parameters.Clear()
            ' Columns are read by position, not by header name. Inserting or reordering a column
            ' in the sheet shifts every later value into the wrong field.
            Dim NoTrx As String = DtExcel.Rows(x).Item(0).ToString
            ' Parsed with the current culture, and .Date drops any time part. An empty cell gives
            ' an empty string, which, like any unreadable text, makes Date.Parse throw. That ends
            ' this sheet's import at that row, after the earlier rows have already gone through
            ' SQL_Safe.
            Dim Tgl As Date = Date.Parse(DtExcel.Rows(x).Item(1).ToString).Date
            Dim SL As String = DtExcel.Rows(x).Item(2).ToString
            Dim SG As String = DtExcel.Rows(x).Item(3).ToString
            Dim Ket As String = DtExcel.Rows(x).Item(4).ToString

            With cmdSqlite
                ' Delete followed by insert acts as an upsert by No_Trx, so importing the same
                ' workbook again does not duplicate head records.
                .CommandText = "Delete FROM Stock_Transfer_Head WHERE No_Trx=@NoTrx"
                .Parameters.AddWithValue("@NoTrx", NoTrx)
                ' The current method's name is taken by reflection and passed along, so renaming
                ' the method changes what SQL_Safe receives.
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                ' VALUES names no columns, so the values must follow the table's column order, and
                ' the table must have exactly five columns. @NoTrx is not added again because it
                ' is still on the command from the delete. For that reason the parameters are not
                ' cleared between the two statements.
                .CommandText = "INSERT INTO Stock_Transfer_Head VALUES (@NoTrx ,@Tgl ,@SL ,@SG ,@Ket)"
                ' CStr of a Date with no time part gives the current culture's short date string,
                ' so the stored text depends on the machine's regional settings.
                .Parameters.AddWithValue("@Tgl", CStr(Tgl))
                .Parameters.AddWithValue("@SL", SL)
                .Parameters.AddWithValue("@SG", SG)
                .Parameters.AddWithValue("@Ket", Ket)
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            ' The percentage argument is always 0. The count reached is kept in PBVal and the
            ' total in PBMax. ReportProgress throws unless the BackgroundWorker has
            ' WorkerReportsProgress enabled.
            BackgroundImport.ReportProgress(0)
        Next
    End Sub
    ''' <summary>
    ''' Imports the Stock_Transfer line sheet, keyed by No_Trx plus Idx. One transaction can hold
    ''' several lines, and only the line with the same pair is replaced. For example, a sheet row
    ''' (T1, 2) overwrites the stored (T1, 2) but leaves (T1, 1) and (T1, 3) untouched.
    ''' </summary>
    Private Sub ImportStock_Transfer()
        Proses = "Importing Stock_Transfer"
        PBVal = 0
        OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        cmdExcel = New OleDbDataAdapter("SELECT * FROM [Stock_Transfer$]", OleDB)
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")
        PBMax = DtExcel.Rows.Count
        For x = 0 To DtExcel.Rows.Count - 1
            PBVal += 1
            cmdSqlite.Parameters.Clear()
            Dim NoTrx As String = DtExcel.Rows(x).Item(0).ToString
            Dim Tgl As Date = Date.Parse(DtExcel.Rows(x).Item(1).ToString).Date
            Dim Brg As String = DtExcel.Rows(x).Item(2).ToString
            Dim QLiter As String = DtExcel.Rows(x).Item(3).ToString
            Dim Ket As String = DtExcel.Rows(x).Item(4).ToString
            Dim HNett As String = DtExcel.Rows(x).Item(5).ToString
            Dim HBeli As String = DtExcel.Rows(x).Item(6).ToString
            ' Here Idx is the last of eight columns, whereas in the return line sheets it is the
            ' third.
            Dim Idx As String = DtExcel.Rows(x).Item(7).ToString

            With cmdSqlite
                ' Both @NoTrx and @Idx are added now, and the insert below reuses them unchanged.
                .CommandText = "Delete FROM Stock_Transfer WHERE No_Trx=@NoTrx AND Idx=@Idx"
                .Parameters.AddWithValue("@NoTrx", NoTrx)
                .Parameters.AddWithValue("@Idx", Idx)
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                ' Idx is the eighth value, matching its place as the last column read. QLiter,
                ' HNett and HBeli are passed as strings, since IMEX=1 and ToString deliver text,
                ' and no numeric check is made on them here.
                .CommandText = "INSERT INTO Stock_Transfer VALUES (@NoTrx ,@Tgl ,@Brg ,@QLiter ,@Ket ,@HNett ,@HBeli ,@Idx )"
                .Parameters.AddWithValue("@Tgl", CStr(Tgl))
                .Parameters.AddWithValue("@Brg", Brg)
                .Parameters.AddWithValue("@QLiter", QLiter)
                .Parameters.AddWithValue("@Ket", Ket)
                .Parameters.AddWithValue("@HNett", HNett)
                .Parameters.AddWithValue("@HBeli", HBeli)
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            BackgroundImport.ReportProgress(0)
        Next
    End Sub
    ''' <summary>
    ''' Imports the ReturJualHead sheet: eleven columns, keyed by NoTrx. These tables spell the key
    ''' column NoTrx, whereas the stock-transfer tables use No_Trx.
    ''' </summary>
    Private Sub ImportReturJualHead()
        Proses = "Importing Retur Jual"
        PBVal = 0
        OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        cmdExcel = New OleDbDataAdapter("SELECT * FROM [ReturJualHead$]", OleDB)
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")
        PBMax = DtExcel.Rows.Count
        For x = 0 To DtExcel.Rows.Count - 1
            PBVal += 1
            cmdSqlite.Parameters.Clear()
            Dim NoTrx As String = DtExcel.Rows(x).Item(0).ToString
            ' As in every sheet, the second column must hold a parseable date in each row, or the
            ' loop stops at that row.
            Dim Tgl As Date = Date.Parse(DtExcel.Rows(x).Item(1).ToString).Date
            Dim Cust As String = DtExcel.Rows(x).Item(2).ToString
            Dim SL As String = DtExcel.Rows(x).Item(3).ToString
            Dim SG As String = DtExcel.Rows(x).Item(4).ToString
            Dim NoF As String = DtExcel.Rows(x).Item(5).ToString
            Dim TanpaPajak As String = DtExcel.Rows(x).Item(6).ToString
            Dim SubTot As String = DtExcel.Rows(x).Item(7).ToString
            Dim PPN As String = DtExcel.Rows(x).Item(8).ToString
            Dim HNett As String = DtExcel.Rows(x).Item(9).ToString
            ' Ket is the eleventh column. ReturBeliHead has the same first ten columns but no Ket.
            Dim Ket As String = DtExcel.Rows(x).Item(10).ToString

            With cmdSqlite
                ' Deleting by NoTrx alone removes only the head row. ReturJual lines with the same
                ' NoTrx are left for ImportReturJual.
                .CommandText = "Delete FROM ReturJualHead WHERE NoTrx=@NoTrx"
                .Parameters.AddWithValue("@NoTrx", NoTrx)
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                .CommandText = "INSERT INTO ReturJualHead VALUES (@NoTrx ,@Tgl ,@Cust ,@SL ,@SG ,@NoF ,@TanpaPajak ,@SubTot ,@PPN ,@HNett ,@Ket)"
                .Parameters.AddWithValue("@Tgl", CStr(Tgl))
                .Parameters.AddWithValue("@Cust", Cust)
                .Parameters.AddWithValue("@SL", SL)
                .Parameters.AddWithValue("@SG", SG)
                .Parameters.AddWithValue("@NoF", NoF)
                .Parameters.AddWithValue("@TanpaPajak", TanpaPajak)
                .Parameters.AddWithValue("@SubTot", SubTot)
                .Parameters.AddWithValue("@PPN", PPN)
                .Parameters.AddWithValue("@HNett", HNett)
                .Parameters.AddWithValue("@Ket", Ket)
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            BackgroundImport.ReportProgress(0)
        Next
    End Sub
    ''' <summary>
    ''' Imports the ReturJual line sheet, keyed by NoTrx and Idx. Idx is read from the third column
    ''' and inserted third, so the sheet's column order must match the table's order exactly.
    ''' </summary>
    Private Sub ImportReturJual()
        Proses = "Importing Retur Jual"
        PBVal = 0
        OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        cmdExcel = New OleDbDataAdapter("SELECT * FROM [ReturJual$]", OleDB)
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")
        PBMax = DtExcel.Rows.Count
        For x = 0 To DtExcel.Rows.Count - 1
            PBVal += 1
            cmdSqlite.Parameters.Clear()
            Dim NoTrx As String = DtExcel.Rows(x).Item(0).ToString
            Dim Tgl As Date = Date.Parse(DtExcel.Rows(x).Item(1).ToString).Date
            Dim Idx As String = DtExcel.Rows(x).Item(2).ToString
            Dim Brg As String = DtExcel.Rows(x).Item(3).ToString
            Dim SL As String = DtExcel.Rows(x).Item(4).ToString
            Dim SG As String = DtExcel.Rows(x).Item(5).ToString
            Dim Qty As String = DtExcel.Rows(x).Item(6).ToString
            Dim Unit As String = DtExcel.Rows(x).Item(7).ToString
            Dim Harga As String = DtExcel.Rows(x).Item(8).ToString
            ' Disc and SubTot are copied as given. SubTot is not recomputed from Qty, Harga and
            ' Disc, so a sheet with inconsistent totals is stored that way.
            Dim Disc As String = DtExcel.Rows(x).Item(9).ToString
            Dim SubTot As String = DtExcel.Rows(x).Item(10).ToString
            ' Item(11) requires at least twelve columns in the sheet; a row from a narrower sheet
            ' throws IndexOutOfRangeException here.
            Dim Ket As String = DtExcel.Rows(x).Item(11).ToString
            With cmdSqlite
                .CommandText = "Delete FROM ReturJual WHERE NoTrx=@NoTrx AND Idx=@Idx"
                .Parameters.AddWithValue("@NoTrx", NoTrx)
                .Parameters.AddWithValue("@Idx", Idx)
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                .CommandText = "INSERT INTO ReturJual VALUES (@NoTrx ,@Tgl ,@Idx ,@Brg ,@SL ,@SG ,@Qty ,@Unit ,@Harga ,@Disc ,@SubTot ,@Ket)"
                .Parameters.AddWithValue("@Tgl", CStr(Tgl))
                .Parameters.AddWithValue("@Brg", Brg)
                .Parameters.AddWithValue("@SL", SL)
                .Parameters.AddWithValue("@SG", SG)
                .Parameters.AddWithValue("@Qty", Qty)
                .Parameters.AddWithValue("@Unit", Unit)
                .Parameters.AddWithValue("@Harga", Harga)
                .Parameters.AddWithValue("@Disc", Disc)
                .Parameters.AddWithValue("@SubTot", SubTot)
                .Parameters.AddWithValue("@Ket", Ket)
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            BackgroundImport.ReportProgress(0)
        Next
    End Sub
    ''' <summary>
    ''' Imports ReturBeliHead, which has the same layout as ReturJualHead minus the trailing Ket:
    ''' ten columns read and ten values inserted.
    ''' </summary>
    Private Sub ImportReturBeliHead()
        Proses = "Importing Retur Beli"
        PBVal = 0
        OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        cmdExcel = New OleDbDataAdapter("SELECT * FROM [ReturBeliHead$]", OleDB)
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")
        PBMax = DtExcel.Rows.Count
        For x = 0 To DtExcel.Rows.Count - 1
            PBVal += 1
            cmdSqlite.Parameters.Clear()
            Dim NoTrx As String = DtExcel.Rows(x).Item(0).ToString
            Dim Tgl As Date = Date.Parse(DtExcel.Rows(x).Item(1).ToString).Date
            Dim Cust As String = DtExcel.Rows(x).Item(2).ToString
            Dim SL As String = DtExcel.Rows(x).Item(3).ToString
            Dim SG As String = DtExcel.Rows(x).Item(4).ToString
            Dim NoF As String = DtExcel.Rows(x).Item(5).ToString
            Dim TanpaPajak As String = DtExcel.Rows(x).Item(6).ToString
            Dim SubTot As String = DtExcel.Rows(x).Item(7).ToString
            Dim PPN As String = DtExcel.Rows(x).Item(8).ToString
            Dim HNett As String = DtExcel.Rows(x).Item(9).ToString

            With cmdSqlite
                .CommandText = "Delete FROM ReturBeliHead WHERE NoTrx=@NoTrx"
                .Parameters.AddWithValue("@NoTrx", NoTrx)
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                .CommandText = "INSERT INTO ReturBeliHead VALUES (@NoTrx ,@Tgl ,@Cust ,@SL ,@SG ,@NoF ,@TanpaPajak ,@SubTot ,@PPN ,@HNett)"
                .Parameters.AddWithValue("@Tgl", CStr(Tgl))
                .Parameters.AddWithValue("@Cust", Cust)
                .Parameters.AddWithValue("@SL", SL)
                .Parameters.AddWithValue("@SG", SG)
                .Parameters.AddWithValue("@NoF", NoF)
                .Parameters.AddWithValue("@TanpaPajak", TanpaPajak)
                .Parameters.AddWithValue("@SubTot", SubTot)
                .Parameters.AddWithValue("@PPN", PPN)
                .Parameters.AddWithValue("@HNett", HNett)
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            BackgroundImport.ReportProgress(0)
        Next
    End Sub
    ''' <summary>
    ''' Imports ReturBeli lines keyed by NoTrx and Idx. There is no Disc or Ket column, so SubTot is
    ''' the tenth and last value.
    ''' </summary>
    Private Sub ImportReturBeli()
        Proses = "Importing Retur Beli"
        PBVal = 0
        OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        cmdExcel = New OleDbDataAdapter("SELECT * FROM [ReturBeli$]", OleDB)
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")
        PBMax = DtExcel.Rows.Count
        For x = 0 To DtExcel.Rows.Count - 1
            PBVal += 1
            cmdSqlite.Parameters.Clear()
            Dim NoTrx As String = DtExcel.Rows(x).Item(0).ToString
            Dim Tgl As Date = Date.Parse(DtExcel.Rows(x).Item(1).ToString).Date
            Dim Idx As String = DtExcel.Rows(x).Item(2).ToString
            Dim Brg As String = DtExcel.Rows(x).Item(3).ToString
            Dim SL As String = DtExcel.Rows(x).Item(4).ToString
            Dim SG As String = DtExcel.Rows(x).Item(5).ToString
            Dim Qty As String = DtExcel.Rows(x).Item(6).ToString
            Dim Unit As String = DtExcel.Rows(x).Item(7).ToString
            Dim Harga As String = DtExcel.Rows(x).Item(8).ToString
            Dim SubTot As String = DtExcel.Rows(x).Item(9).ToString
            With cmdSqlite
                .CommandText = "Delete FROM ReturBeli WHERE NoTrx=@NoTrx AND Idx=@Idx"
                .Parameters.AddWithValue("@NoTrx", NoTrx)
                .Parameters.AddWithValue("@Idx", Idx)
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                .CommandText = "INSERT INTO ReturBeli VALUES (@NoTrx ,@Tgl ,@Idx ,@Brg ,@SL ,@SG ,@Qty ,@Unit ,@Harga ,@SubTot)"
                .Parameters.AddWithValue("@Tgl", CStr(Tgl))
                .Parameters.AddWithValue("@Brg", Brg)
                .Parameters.AddWithValue("@SL", SL)
                .Parameters.AddWithValue("@SG", SG)
                .Parameters.AddWithValue("@Qty", Qty)
                .Parameters.AddWithValue("@Unit", Unit)
                .Parameters.AddWithValue("@Harga", Harga)
                .Parameters.AddWithValue("@SubTot", SubTot)
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            BackgroundImport.ReportProgress(0)
        Next
    End Sub
    ''' <summary>
    ''' Imports Piutang, keyed by the NoFaktur column, whose value comes from the first sheet column
    ''' into NoF. Both the delete and the insert use it.
    ''' </summary>
    Private Sub ImportPiutang()
        Proses = "Importing Piutang"
        PBVal = 0
        OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        cmdExcel = New OleDbDataAdapter("SELECT * FROM [Piutang$]", OleDB)
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")
        PBMax = DtExcel.Rows.Count
        For x = 0 To DtExcel.Rows.Count - 1
            PBVal += 1
            cmdSqlite.Parameters.Clear()
            Dim NoF As String = DtExcel.Rows(x).Item(0).ToString
            Dim Tgl As Date = Date.Parse(DtExcel.Rows(x).Item(1).ToString).Date
            Dim SL As String = DtExcel.Rows(x).Item(2).ToString
            Dim SG As String = DtExcel.Rows(x).Item(3).ToString
            Dim CustKode As String = DtExcel.Rows(x).Item(4).ToString
            Dim TotPiut As String = DtExcel.Rows(x).Item(5).ToString
            Dim TotDbt As String = DtExcel.Rows(x).Item(6).ToString
            Dim TotKrdt As String = DtExcel.Rows(x).Item(7).ToString
            ' Sisa is stored as read. It is not checked against TotPiut, TotDbt and TotKrdt, so
            ' the sheet's value is kept even when those totals disagree with it.
            Dim Sisa As String = DtExcel.Rows(x).Item(8).ToString
            Dim Ket As String = DtExcel.Rows(x).Item(9).ToString

            With cmdSqlite
                ' The delete matches on column NoFaktur through parameter @NoF, and the insert
                ' below reuses that same @NoF.
                .CommandText = "Delete FROM Piutang WHERE NoFaktur=@NoF"
                .Parameters.AddWithValue("@NoF", NoF)
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                .CommandText = "INSERT INTO Piutang VALUES (@NoF ,@Tgl ,@SL ,@SG ,@CustKode ,@TotPiut ,@TotDbt ,@TotKrdt ,@Sisa ,@Ket)"
                .Parameters.AddWithValue("@Tgl", CStr(Tgl))
                .Parameters.AddWithValue("@SL", SL)
                .Parameters.AddWithValue("@SG", SG)
                .Parameters.AddWithValue("@CustKode", CustKode)
                .Parameters.AddWithValue("@TotPiut", TotPiut)
                .Parameters.AddWithValue("@TotDbt", TotDbt)
                .Parameters.AddWithValue("@TotKrdt", TotKrdt)
                .Parameters.AddWithValue("@Sisa", Sisa)
                .Parameters.AddWithValue("@Ket", Ket)
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            BackgroundImport.ReportProgress(0)
        Next
    End Sub
    ''' <summary>
    ''' Imports Hutang, which has Piutang's layout minus Ket: nine columns keyed by NoFaktur. The
    ''' local names TotPiut, TotDbt and TotKrdt are carried over from ImportPiutang. Because VALUES
    ''' is positional, only the order of the values matters, not their names.
    ''' </summary>
    Private Sub ImportHutang()
        Proses = "Importing Hutang"
        PBVal = 0
        OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        cmdExcel = New OleDbDataAdapter("SELECT * FROM [Hutang$]", OleDB)
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")
        PBMax = DtExcel.Rows.Count
        For x = 0 To DtExcel.Rows.Count - 1
            PBVal += 1
            cmdSqlite.Parameters.Clear()
            Dim NoF As String = DtExcel.Rows(x).Item(0).ToString
            Dim Tgl As Date = Date.Parse(DtExcel.Rows(x).Item(1).ToString).Date
            Dim SL As String = DtExcel.Rows(x).Item(2).ToString
            Dim SG As String = DtExcel.Rows(x).Item(3).ToString
            Dim CustKode As String = DtExcel.Rows(x).Item(4).ToString
            Dim TotPiut As String = DtExcel.Rows(x).Item(5).ToString
            Dim TotDbt As String = DtExcel.Rows(x).Item(6).ToString
            Dim TotKrdt As String = DtExcel.Rows(x).Item(7).ToString
            Dim Sisa As String = DtExcel.Rows(x).Item(8).ToString

            With cmdSqlite
                .CommandText = "Delete FROM Hutang WHERE NoFaktur=@NoF"
                .Parameters.AddWithValue("@NoF", NoF)
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                .CommandText = "INSERT INTO Hutang VALUES (@NoF ,@Tgl ,@SL ,@SG ,@CustKode ,@TotPiut ,@TotDbt ,@TotKrdt ,@Sisa)"
                .Parameters.AddWithValue("@Tgl", CStr(Tgl))
                .Parameters.AddWithValue("@SL", SL)
                .Parameters.AddWithValue("@SG", SG)
                .Parameters.AddWithValue("@CustKode", CustKode)
                .Parameters.AddWithValue("@TotPiut", TotPiut)
                .Parameters.AddWithValue("@TotDbt", TotDbt)
                .Parameters.AddWithValue("@TotKrdt", TotKrdt)
                .Parameters.AddWithValue("@Sisa", Sisa)
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            BackgroundImport.ReportProgress(0)
        Next
    End Sub
    ''' <summary>
    ''' Imports PStockHead: six columns keyed by NoTrx. Proses is given the same text as in
    ''' ImportPStockDetail, so both sheets show the same label while running.
    ''' </summary>
    Private Sub ImportPStockHead()
        Proses = "Importing Penggunaan Stock"
        PBVal = 0
        OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        cmdExcel = New OleDbDataAdapter("SELECT * FROM [PStockHead$]", OleDB)
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")
        PBMax = DtExcel.Rows.Count
        For x = 0 To DtExcel.Rows.Count - 1
            PBVal += 1
            cmdSqlite.Parameters.Clear()
            Dim NoTrx As String = DtExcel.Rows(x).Item(0).ToString
            Dim Tgl As Date = Date.Parse(DtExcel.Rows(x).Item(1).ToString).Date
            Dim SL As String = DtExcel.Rows(x).Item(2).ToString
            Dim SG As String = DtExcel.Rows(x).Item(3).ToString
            ' NamaUser is stored exactly as the sheet gives it; no lookup against other tables
            ' happens here.
            Dim NamaUser As String = DtExcel.Rows(x).Item(4).ToString
            Dim Ket As String = DtExcel.Rows(x).Item(5).ToString
            With cmdSqlite
                .CommandText = "Delete FROM PStockHead WHERE NoTrx=@NoTrx"
                .Parameters.AddWithValue("@NoTrx", NoTrx)
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                .CommandText = "INSERT INTO PStockHead VALUES (@NoTrx ,@Tgl ,@SL ,@SG ,@NamaUser ,@Ket)"
                .Parameters.AddWithValue("@Tgl", CStr(Tgl))
                .Parameters.AddWithValue("@SL", SL)
                .Parameters.AddWithValue("@SG", SG)
                .Parameters.AddWithValue("@NamaUser", NamaUser)
                .Parameters.AddWithValue("@Ket", Ket)
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            BackgroundImport.ReportProgress(0)
        Next
    End Sub
    ''' <summary>
    ''' Imports PStockDetail, keyed by NoTrx and Idx. Unlike the other line sheets, Idx is the
    ''' second column and the date the third, and the insert follows that order.
    ''' </summary>
    Private Sub ImportPStockDetail()
        Proses = "Importing Penggunaan Stock"
        PBVal = 0
        OleDB = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        cmdExcel = New OleDbDataAdapter("SELECT * FROM [PStockDetail$]", OleDB)
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")
        PBMax = DtExcel.Rows.Count
        For x = 0 To DtExcel.Rows.Count - 1
            PBVal += 1
            cmdSqlite.Parameters.Clear()
            Dim NoTrx As String = DtExcel.Rows(x).Item(0).ToString
            Dim Idx As String = DtExcel.Rows(x).Item(1).ToString
            ' The date is read from Item(2) here, not Item(1). Swapping the two indexes would make
            ' Date.Parse read Idx and throw.
            Dim Tgl As Date = Date.Parse(DtExcel.Rows(x).Item(2).ToString).Date
            Dim SL As String = DtExcel.Rows(x).Item(3).ToString
            Dim SG As String = DtExcel.Rows(x).Item(4).ToString
            Dim Brg As String = DtExcel.Rows(x).Item(5).ToString
            Dim Qty As String = DtExcel.Rows(x).Item(6).ToString
            Dim Unit As String = DtExcel.Rows(x).Item(7).ToString
            Dim Reff As String = DtExcel.Rows(x).Item(8).ToString
            Dim Ket As String = DtExcel.Rows(x).Item(9).ToString
            With cmdSqlite
                .CommandText = "Delete FROM PStockDetail WHERE Notrx=@NoTrx AND Idx=@Idx"
                .Parameters.AddWithValue("@NoTrx", NoTrx)
                .Parameters.AddWithValue("@Idx", Idx)
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                ' Ten values in the order NoTrx, Idx, Tgl and so on, which must match the
                ' PStockDetail table's column order.
                .CommandText = "INSERT INTO PStockDetail VALUES (@NoTrx ,@Idx ,@Tgl ,@SL ,@SG ,@Brg ,@Qty ,@Unit ,@Reff ,@Ket)"
                .Parameters.AddWithValue("@Tgl", CStr(Tgl))
                .Parameters.AddWithValue("@SL", SL)
                .Parameters.AddWithValue("@SG", SG)
                .Parameters.AddWithValue("@Brg", Brg)
                .Parameters.AddWithValue("@Qty", Qty)
                .Parameters.AddWithValue("@Unit", Unit)
                .Parameters.AddWithValue("@Reff", Reff)
                .Parameters.AddWithValue("@Ket", Ket)
                SQL_Safe.ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            ' After the last row, PBVal equals PBMax. The next import method resets PBVal to 0 and
            ' reuses the same shared fields.
            BackgroundImport.ReportProgress(0)
        Next
    End Sub

End Class
