' Loads master data from named worksheets of the Excel workbook chosen in ImportFileDialog into
' SQL Server tables, one private routine per sheet, each reporting progress through
' BackgroundImport. Every routine reads its sheet through the ACE OLEDB provider into the shared
' DtExcel, then writes the rows through the shared cmdSqlite command. Customer_Extended, Point,
' Supplier, Salesman, Lokasi and Users are merged row by row with an update-or-insert statement.
' Hak_Akses, System and the three Akun tables are instead deleted and reloaded inside one
' transaction. The routines all overwrite Proses, PBVal, PBMax, strSQL and the Excel objects, so
' only one of them can run at a time.
Imports System.ComponentModel
Imports System.Data.SqlClient
Partial Public Class ExportImport
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Merges the Customer_Extended sheet into the table of the same name, keyed on Kode in the
    ''' first column. A Kode already present is updated and a new one is inserted, so importing the
    ''' same workbook twice leaves the same rows. For example, two sheet rows with Kode C1 give one
    ''' insert and then one update, and the table keeps the second row's values.
    ''' </summary>
    Private Sub ImportCustomer_Extended()
        Proses = "Importing Customer_Extended"
        ' PBVal counts the rows done for the current sheet and PBMax, set once the sheet is read,
        ' holds its total; both are class fields reused by every routine.
        PBVal = 0
        ' HDR=YES treats the first sheet row as column names, so that row is never imported;
        ' IMEX=1 makes the provider read mixed-type columns as text.
        OleDB = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        ' A sheet name followed by $ selects the whole worksheet; if the workbook has no sheet of
        ' that name, Fill throws before any row is written.
        cmdExcel = New OleDb.OleDbDataAdapter("SELECT * FROM [Customer_Extended$]", OleDB)
        ' Maps the adapter's default result name Table to Temp_Excel so the Tables lookup below
        ' finds it; a new adapter is built on each call, so the mapping is added only once per
        ' adapter.
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet()
        ' Fill opens the closed OleDb connection itself and closes it again when it finishes.
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")

        ' An empty sheet sets PBMax to zero and the loop below runs no times.
        PBMax = DtExcel.Rows.Count
        For i As Integer = 0 To DtExcel.Rows.Count - 1
            PBVal += 1
            With cmdSqlite
                ' cmdSqlite is shared across rows and routines, so parameters left from the
                ' previous statement are removed before this row's are added.
                .Parameters.Clear()
                ' Cells are taken by position, not by header name, so the sheet's columns must
                ' follow this order. ToString turns a blank cell (DBNull) into an empty string,
                ' and AddWithValue sends every value as text for the server to convert to the
                ' column's type.
                .Parameters.AddWithValue("@Kode", DtExcel.Rows(i).Item(0).ToString)
                .Parameters.AddWithValue("@CP", DtExcel.Rows(i).Item(1).ToString)
                .Parameters.AddWithValue("@email", DtExcel.Rows(i).Item(2).ToString)
                .Parameters.AddWithValue("@KodePos", DtExcel.Rows(i).Item(3).ToString)
                .Parameters.AddWithValue("@Kelurahan", DtExcel.Rows(i).Item(4).ToString)
                .Parameters.AddWithValue("@Kecamatan", DtExcel.Rows(i).Item(5).ToString)
                .Parameters.AddWithValue("@Kab_Kota", DtExcel.Rows(i).Item(6).ToString)
                .Parameters.AddWithValue("@Provinsi", DtExcel.Rows(i).Item(7).ToString)
                .Parameters.AddWithValue("@KTP", DtExcel.Rows(i).Item(8).ToString)
            End With
            ' The INSERT has no column list, so the table must have exactly these nine columns in
            ' this order. Without the IF EXISTS test, a Kode already in the table would be
            ' inserted a second time or rejected, depending on the table's keys.
            strSQL = "IF EXISTS (SELECT * FROM Customer_Extended WHERE Kode=@Kode) BEGIN UPDATE Customer_Extended SET CP=@CP,email=@email,KodePos=@KodePos,Kelurahan=@Kelurahan,Kecamatan=@Kecamatan,Kab_Kota=@Kab_Kota,Provinsi=@Provinsi,KTP=@KTP WHERE Kode=@Kode End Else INSERT INTO Customer_Extended VALUES (@Kode,@CP,@email,@KodePos,@Kelurahan,@Kecamatan,@Kab_Kota,@Provinsi,@KTP)"
            cmdSqlite.CommandText = strSQL
            ' The second argument is this routine's own name, read by reflection, so the same call
            ' line can be copied between routines unchanged.
            ExecuteNonQuerySafe(cmdSqlite, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            ' ReportProgress is passed 0 every time; the per-row count lives in PBVal and PBMax,
            ' not in the percentage argument.
            BackgroundImport.ReportProgress(0)
        Next

    End Sub

    ''' <summary>
    ''' Same update-or-insert merge as ImportCustomer_Extended, applied to the Point sheet, keyed on
    ''' Kode, with five columns read by position.
    ''' </summary>
    Private Sub ImportPoint()
        Proses = "Importing Point"
        PBVal = 0
        OleDB = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        cmdExcel = New OleDb.OleDbDataAdapter("SELECT * FROM [Point$]", OleDB)
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet()
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")

        PBMax = DtExcel.Rows.Count
        For i As Integer = 0 To DtExcel.Rows.Count - 1
            PBVal += 1
            With cmdSqlite
                .Parameters.Clear()
                .Parameters.AddWithValue("@Kode", DtExcel.Rows(i).Item(0).ToString)
                ' Joined and Expired are sent as text, so the server must be able to convert them
                ' to the column's type; a cell the provider returns as a date is formatted by
                ' ToString in the current culture.
                .Parameters.AddWithValue("@Joined", DtExcel.Rows(i).Item(1).ToString)
                .Parameters.AddWithValue("@Expired", DtExcel.Rows(i).Item(2).ToString)
                .Parameters.AddWithValue("@Conversion", DtExcel.Rows(i).Item(3).ToString)
                .Parameters.AddWithValue("@Point", DtExcel.Rows(i).Item(4).ToString)
            End With
            ' Five values with no column list, so Point must have exactly these columns in this
            ' order.
            strSQL = "IF EXISTS (SELECT * FROM Point WHERE Kode=@Kode) BEGIN UPDATE Point SET Joined=@Joined,Expired=@Expired,Conversion=@Conversion,Point=@Point WHERE Kode=@Kode End Else INSERT INTO Point VALUES (@Kode,@Joined,@Expired,@Conversion,@Point)"
            cmdSqlite.CommandText = strSQL
            ExecuteNonQuerySafe(cmdSqlite, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            BackgroundImport.ReportProgress(0)
        Next

    End Sub

    ''' <summary>
    ''' Merges the Supplier sheet on Kode; eight cells are read by position, and SaldoAwal and
    ''' Margin are sent as text like every other cell.
    ''' </summary>
    Private Sub ImportSupplier()
        Proses = "Importing Supplier"
        PBVal = 0
        OleDB = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        cmdExcel = New OleDb.OleDbDataAdapter("SELECT * FROM [Supplier$]", OleDB)
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet()
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")

        PBMax = DtExcel.Rows.Count
        For i As Integer = 0 To DtExcel.Rows.Count - 1
            PBVal += 1
            With cmdSqlite
                .Parameters.Clear()
                .Parameters.AddWithValue("@Kode", DtExcel.Rows(i).Item(0).ToString)
                .Parameters.AddWithValue("@Nama", DtExcel.Rows(i).Item(1).ToString)
                .Parameters.AddWithValue("@Alamat", DtExcel.Rows(i).Item(2).ToString)
                .Parameters.AddWithValue("@Telepon", DtExcel.Rows(i).Item(3).ToString)
                .Parameters.AddWithValue("@SaldoAwal", DtExcel.Rows(i).Item(4).ToString)
                .Parameters.AddWithValue("@Margin", DtExcel.Rows(i).Item(5).ToString)
                .Parameters.AddWithValue("@CP", DtExcel.Rows(i).Item(6).ToString)
                .Parameters.AddWithValue("@Notes", DtExcel.Rows(i).Item(7).ToString)
            End With
            strSQL = "IF EXISTS (SELECT * FROM Supplier WHERE Kode=@Kode) BEGIN UPDATE Supplier SET Nama=@Nama,Alamat=@Alamat,Telepon=@Telepon,SaldoAwal=@SaldoAwal,Margin=@Margin,CP=@CP,Notes=@Notes WHERE Kode=@Kode End Else INSERT INTO Supplier VALUES (@Kode,@Nama,@Alamat,@Telepon,@SaldoAwal,@Margin,@CP,@Notes)"
            cmdSqlite.CommandText = strSQL
            ExecuteNonQuerySafe(cmdSqlite, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            BackgroundImport.ReportProgress(0)
        Next

    End Sub

    ''' <summary>
    ''' Merges the Salesman sheet, keyed on the salesman name in the first column, with Target in
    ''' the second; a name repeated in the sheet keeps the Target from its last row.
    ''' </summary>
    Private Sub ImportSalesman()
        Proses = "Importing Salesman"
        PBVal = 0
        OleDB = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        cmdExcel = New OleDb.OleDbDataAdapter("SELECT * FROM [Salesman$]", OleDB)
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet()
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")

        PBMax = DtExcel.Rows.Count
        For i As Integer = 0 To DtExcel.Rows.Count - 1
            PBVal += 1
            With cmdSqlite
                .Parameters.Clear()
                .Parameters.AddWithValue("@Salesman", DtExcel.Rows(i).Item(0).ToString)
                .Parameters.AddWithValue("@Target", DtExcel.Rows(i).Item(1).ToString)
            End With
            strSQL = "IF EXISTS (SELECT * FROM Salesman WHERE Salesman=@Salesman) BEGIN UPDATE Salesman SET Target=@Target WHERE Salesman=@Salesman End Else INSERT INTO Salesman VALUES (@Salesman,@Target)"
            cmdSqlite.CommandText = strSQL
            ExecuteNonQuerySafe(cmdSqlite, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            BackgroundImport.ReportProgress(0)
        Next

    End Sub

    ''' <summary>
    ''' Merges the Lokasi sheet on Kode; a code already present has only its Nama changed.
    ''' </summary>
    Private Sub ImportLokasi()
        Proses = "Importing Lokasi"
        PBVal = 0
        OleDB = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        cmdExcel = New OleDb.OleDbDataAdapter("SELECT * FROM [Lokasi$]", OleDB)
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet()
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")

        PBMax = DtExcel.Rows.Count
        For i As Integer = 0 To DtExcel.Rows.Count - 1
            PBVal += 1
            With cmdSqlite
                .Parameters.Clear()
                .Parameters.AddWithValue("@Kode", DtExcel.Rows(i).Item(0).ToString)
                .Parameters.AddWithValue("@Nama", DtExcel.Rows(i).Item(1).ToString)
            End With
            strSQL = "IF EXISTS (SELECT * FROM Lokasi WHERE Kode=@Kode) BEGIN UPDATE Lokasi SET Nama=@Nama WHERE Kode=@Kode End Else INSERT INTO Lokasi VALUES (@Kode,@Nama)"
            cmdSqlite.CommandText = strSQL
            ExecuteNonQuerySafe(cmdSqlite, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            BackgroundImport.ReportProgress(0)
        Next

    End Sub

    ''' <summary>
    ''' Merges the Users sheet on User_ID, reading ten cells by position; every column, Password
    ''' included, is copied from the cell text unchanged.
    ''' </summary>
    Private Sub ImportUsers()
        Proses = "Importing Users"
        PBVal = 0
        OleDB = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        cmdExcel = New OleDb.OleDbDataAdapter("SELECT * FROM [Users$]", OleDB)
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet()
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")

        PBMax = DtExcel.Rows.Count

        For i As Integer = 0 To DtExcel.Rows.Count - 1
            PBVal += 1
            With cmdSqlite
                .Parameters.Clear()
                .Parameters.AddWithValue("@User_ID", DtExcel.Rows(i).Item(0).ToString)
                .Parameters.AddWithValue("@UserName", DtExcel.Rows(i).Item(1).ToString)
                .Parameters.AddWithValue("@Password", DtExcel.Rows(i).Item(2).ToString)
                .Parameters.AddWithValue("@Level", DtExcel.Rows(i).Item(3).ToString)
                .Parameters.AddWithValue("@isSales", DtExcel.Rows(i).Item(4).ToString)
                .Parameters.AddWithValue("@IDKomputer", DtExcel.Rows(i).Item(5).ToString)
                .Parameters.AddWithValue("@DefaultKas", DtExcel.Rows(i).Item(6).ToString)
                .Parameters.AddWithValue("@Salesman", DtExcel.Rows(i).Item(7).ToString)
                .Parameters.AddWithValue("@Lokasi", DtExcel.Rows(i).Item(8).ToString)
                .Parameters.AddWithValue("@AndroidAdm", DtExcel.Rows(i).Item(9).ToString)
            End With
            ' A User_ID already present has all nine other columns overwritten, including with
            ' empty strings taken from blank cells.
            strSQL = "IF EXISTS (SELECT * FROM Users WHERE User_ID=@User_ID) BEGIN UPDATE Users SET UserName=@UserName,Password=@Password,Level=@Level,isSales=@isSales,IDKomputer=@IDKomputer,DefaultKas=@DefaultKas,Salesman=@Salesman,Lokasi=@Lokasi,AndroidAdm=@AndroidAdm WHERE User_ID=@User_ID End Else INSERT INTO Users VALUES (@User_ID,@UserName,@Password,@Level,@isSales,@IDKomputer,@DefaultKas,@Salesman,@Lokasi,@AndroidAdm)"
            cmdSqlite.CommandText = strSQL
            ExecuteNonQuerySafe(cmdSqlite, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            BackgroundImport.ReportProgress(0)
        Next

    End Sub

    ''' <summary>
    ''' Loads the Hak_Akses sheet with one SqlBulkCopy instead of a statement per row, so PBVal is
    ''' never advanced and progress is reported once, after the commit.
    ''' </summary>
    Private Sub ImportHak_Akses()
        Proses = "Importing Hak Akses"
        PBVal = 0
        ' Access rights are replaced, not merged. Every existing row is removed before the sheet
        ' is loaded, in one transaction with the copy, so a sheet that cannot be read or copied
        ' keeps the old rights.
        strSQL = "Delete FROM Hak_Akses"
        cmdSqlite.CommandText = strSQL
        cmdSqlite.Connection = CONN.Open
        ' If an exception leaves this Using block before Commit, disposing the transaction rolls
        ' back the delete.
        Using trans As SqlTransaction = cmdSqlite.Connection.BeginTransaction()
        ' SqlClient requires a command on a connection with a pending transaction to carry that
        ' transaction, or ExecuteNonQuery throws.
        cmdSqlite.Transaction = trans
        ' The delete runs before the sheet is read, but it stays uncommitted until Commit below.
        cmdSqlite.ExecuteNonQuery()

        OleDB = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        cmdExcel = New OleDb.OleDbDataAdapter("SELECT * FROM [Hak_Akses$]", OleDB)
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet()
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")

        PBMax = DtExcel.Rows.Count

        ' An empty sheet skips the copy, so the commit below leaves Hak_Akses with no rows.
        If DtExcel.Rows.Count > 0 Then
            ' Bulk copy runs on the transaction's connection. With no column mappings it matches
            ' sheet columns to table columns by position, so the Hak_Akses sheet must list the
            ' table's columns in the same order.
            Using s As New SqlBulkCopy(trans.Connection, SqlBulkCopyOptions.Default, trans)
                s.DestinationTableName = "Hak_Akses"
                ' With an external transaction the batches are not committed one at a time: 25,000
                ' rows go as 10,000, 10,000 and 5,000, and all of them commit or roll back
                ' together at trans.Commit.
                s.BatchSize = 10000
                ' A value that cannot be converted to its destination column's type makes
                ' WriteToServer throw, which leaves the Using blocks before Commit.
                s.WriteToServer(DtExcel)
            End Using
        End If
        trans.Commit()
        End Using
        OleDB.Close()
        BackgroundImport.ReportProgress(0)
    End Sub

    ''' <summary>
    ''' Reloads the System table from the System sheet. Unlike the Akun routines, the INSERT names
    ''' its seven columns, so the table may have further columns, which each insert leaves at their
    ''' defaults.
    ''' </summary>
    Private Sub ImportSystem()
        Proses = "Importing System"
        PBVal = 0
        ' The settings table is emptied first, so after the import it holds exactly one row per
        ' sheet row. The delete and the inserts share one transaction, so a sheet that cannot be
        ' read or a row that fails keeps the old rows.
        strSQL = "Delete FROM System"
        cmdSqlite.CommandText = strSQL
        cmdSqlite.Connection = CONN.Open
        Using trans As SqlTransaction = cmdSqlite.Connection.BeginTransaction()
        ' The delete and every insert below run through this one command and therefore on this one
        ' transaction.
        cmdSqlite.Transaction = trans
        cmdSqlite.ExecuteNonQuery()

        OleDB = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        cmdExcel = New OleDb.OleDbDataAdapter("SELECT * FROM [System$]", OleDB)
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet()
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")

        PBMax = DtExcel.Rows.Count
        Dim txt_Reset_Faktur = ""

        ' An empty sheet leaves System empty after the commit, because the delete above has
        ' already run.
        For i As Integer = 0 To DtExcel.Rows.Count - 1
            PBVal += 1
            Dim txt_NamaPerusahaan = DtExcel.Rows(i).Item(0).ToString
            Dim txt_NPWP = DtExcel.Rows(i).Item(1).ToString
            Dim txt_Deskripsi = DtExcel.Rows(i).Item(2).ToString
            Dim txt_Alamat = DtExcel.Rows(i).Item(3).ToString
            Dim txt_Tlp = DtExcel.Rows(i).Item(4).ToString
            Dim txt_Promo = DtExcel.Rows(i).Item(5).ToString
            txt_Reset_Faktur = DtExcel.Rows(i).Item(6).ToString

            With cmdSqlite
                .Parameters.Clear()
                .Parameters.AddWithValue("@NamaPerusahaan", txt_NamaPerusahaan)
                .Parameters.AddWithValue("@NPWP", txt_NPWP)
                .Parameters.AddWithValue("@Deskripsi", txt_Deskripsi)
                .Parameters.AddWithValue("@Alamat", txt_Alamat)
                .Parameters.AddWithValue("@Tlp", txt_Tlp)
                .Parameters.AddWithValue("@Promo", txt_Promo)
                .Parameters.AddWithValue("@Reset_Faktur", txt_Reset_Faktur)
            End With
            strSQL = "INSERT INTO System (NamaPerusahaan, NPWP, Deskripsi, Alamat, Tlp, Promo, Reset_Faktur) VALUES (@NamaPerusahaan, @NPWP, @Deskripsi, @Alamat, @Tlp, @Promo, @Reset_Faktur)"
            cmdSqlite.CommandText = strSQL
            ' Called directly rather than through ExecuteNonQuerySafe, so a failing row throws out
            ' of the loop, and the Using block rolls back the delete and every earlier insert.
            cmdSqlite.ExecuteNonQuery()
            BackgroundImport.ReportProgress(0)

        Next
        ' Reached only after every sheet row has been inserted.
        trans.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' Reloads Akun_Header from its sheet, where Level comes first and Kode second. Proses carries
    ''' the same label for all three Akun routines, so the label alone does not tell which table is
    ''' loading.
    ''' </summary>
    Private Sub ImportAkun_Header()
        Proses = "Importing Perkiraan Akuntansi"
        PBVal = 0
        ' The chart of accounts is replaced rather than merged. A Kode repeated in the sheet is
        ' inserted twice unless the table forbids it. The delete and the inserts share one
        ' transaction, so a sheet that cannot be read or a row that fails keeps the old rows.
        cmdSqlite.CommandText = "Delete FROM Akun_Header"
        cmdSqlite.Connection = CONN.Open
        Using trans As SqlTransaction = cmdSqlite.Connection.BeginTransaction()
        cmdSqlite.Transaction = trans
        cmdSqlite.ExecuteNonQuery()
        OleDB = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        cmdExcel = New OleDb.OleDbDataAdapter("SELECT * FROM [Akun_Header$]", OleDB)
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet()
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")
        PBMax = DtExcel.Rows.Count

        For i As Integer = 0 To DtExcel.Rows.Count - 1
            PBVal += 1
            cmdSqlite.Parameters.Clear()
            Dim txt_Level As String = DtExcel.Rows(i).Item(0).ToString
            Dim txt_Kode As String = DtExcel.Rows(i).Item(1).ToString
            Dim txt_Nama As String = DtExcel.Rows(i).Item(2).ToString
            Dim txt_Keterangan As String = DtExcel.Rows(i).Item(3).ToString
            cmdSqlite.Parameters.AddWithValue("@Level", txt_Level)
            cmdSqlite.Parameters.AddWithValue("@Kode", txt_Kode)
            cmdSqlite.Parameters.AddWithValue("@Nama", txt_Nama)
            cmdSqlite.Parameters.AddWithValue("@Keterangan", txt_Keterangan)
            ' No column list: Akun_Header must have exactly Level, Kode, Nama and Keterangan, in
            ' that order.
            strSQL = "INSERT INTO Akun_Header VALUES (@Level, @Kode, @Nama, @Keterangan)"
            cmdSqlite.CommandText = strSQL
            cmdSqlite.ExecuteNonQuery()
            BackgroundImport.ReportProgress(0)
        Next
        trans.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' Reloads Akun_Group from its sheet with Kode, Nama and Keterangan read by position; a Kode
    ''' repeated in the sheet is inserted twice unless the table forbids it.
    ''' </summary>
    Private Sub ImportAkun_Group()
        Proses = "Importing Perkiraan Akuntansi"
        PBVal = 0
        ' The delete and the inserts share one transaction, so a sheet that cannot be read or a
        ' row that fails keeps the old rows.
        cmdSqlite.CommandText = "Delete FROM Akun_Group"
        cmdSqlite.Connection = CONN.Open
        Using trans As SqlTransaction = cmdSqlite.Connection.BeginTransaction()
        cmdSqlite.Transaction = trans
        cmdSqlite.ExecuteNonQuery()
        OleDB = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        cmdExcel = New OleDb.OleDbDataAdapter("SELECT * FROM [Akun_Group$]", OleDB)
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet()
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")
        PBMax = DtExcel.Rows.Count

        For i As Integer = 0 To DtExcel.Rows.Count - 1
            PBVal += 1
            cmdSqlite.Parameters.Clear()
            Dim txt_Kode As String = DtExcel.Rows(i).Item(0).ToString
            Dim txt_Nama As String = DtExcel.Rows(i).Item(1).ToString
            Dim txt_Keterangan As String = DtExcel.Rows(i).Item(2).ToString

            cmdSqlite.Parameters.AddWithValue("@Kode", txt_Kode)
            cmdSqlite.Parameters.AddWithValue("@Nama", txt_Nama)
            cmdSqlite.Parameters.AddWithValue("@Keterangan", txt_Keterangan)
            ' Three values with no column list, so Akun_Group must have exactly these columns in
            ' this order.
            strSQL = "INSERT INTO Akun_Group VALUES (@Kode, @Nama, @Keterangan)"
            cmdSqlite.CommandText = strSQL
            cmdSqlite.ExecuteNonQuery()
            BackgroundImport.ReportProgress(0)
        Next
        trans.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' Reloads the account list. The Header and Group cells are copied as text and are not checked
    ''' against Akun_Header or Akun_Group here, so any such link is enforced only by the table, if
    ''' at all.
    ''' </summary>
    Private Sub ImportAkun_Daftar()
        Proses = "Importing Perkiraan Akuntansi"
        PBVal = 0
        ' Deleted and reloaded in full, in one transaction, so a sheet that cannot be read or a
        ' row that fails keeps the old rows. Twelve cells per row are read by position and passed
        ' in the table's column order.
        cmdSqlite.CommandText = "Delete FROM Akun_Daftar"
        cmdSqlite.Connection = CONN.Open
        Using trans As SqlTransaction = cmdSqlite.Connection.BeginTransaction()
        cmdSqlite.Transaction = trans
        cmdSqlite.ExecuteNonQuery()
        OleDB = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        cmdExcel = New OleDb.OleDbDataAdapter("SELECT * FROM [Akun_Daftar$]", OleDB)
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet()
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")
        PBMax = DtExcel.Rows.Count

        For i As Integer = 0 To DtExcel.Rows.Count - 1
            PBVal += 1
            cmdSqlite.Parameters.Clear()
            Dim txt_Kode As String = DtExcel.Rows(i).Item(0).ToString
            Dim txt_Nama As String = DtExcel.Rows(i).Item(1).ToString
            Dim txt_Header As String = DtExcel.Rows(i).Item(2).ToString
            Dim txt_Group As String = DtExcel.Rows(i).Item(3).ToString
            Dim txt_Segment As String = DtExcel.Rows(i).Item(4).ToString
            Dim txt_Jenis As String = DtExcel.Rows(i).Item(5).ToString
            Dim txt_Normal As String = DtExcel.Rows(i).Item(6).ToString
            Dim txt_Mata_Uang As String = DtExcel.Rows(i).Item(7).ToString
            Dim txt_Keterangan As String = DtExcel.Rows(i).Item(8).ToString
            ' Rate and Saldo_Perkiraan are sent as text; a cell the provider returns as a number
            ' is formatted by ToString in the current culture, so the server must accept that
            ' decimal separator.
            Dim txt_Rate As String = DtExcel.Rows(i).Item(9).ToString
            Dim txt_Saldo_Perkiraan As String = DtExcel.Rows(i).Item(10).ToString
            Dim txt_Tanda As String = DtExcel.Rows(i).Item(11).ToString

            cmdSqlite.Parameters.AddWithValue("@Kode", txt_Kode)
            cmdSqlite.Parameters.AddWithValue("@Nama", txt_Nama)
            cmdSqlite.Parameters.AddWithValue("@Header", txt_Header)
            cmdSqlite.Parameters.AddWithValue("@Group", txt_Group)
            cmdSqlite.Parameters.AddWithValue("@Segment", txt_Segment)
            cmdSqlite.Parameters.AddWithValue("@Jenis", txt_Jenis)
            cmdSqlite.Parameters.AddWithValue("@Normal", txt_Normal)
            cmdSqlite.Parameters.AddWithValue("@Mata_Uang", txt_Mata_Uang)
            cmdSqlite.Parameters.AddWithValue("@Keterangan", txt_Keterangan)
            cmdSqlite.Parameters.AddWithValue("@Rate", txt_Rate)
            cmdSqlite.Parameters.AddWithValue("@Saldo_Perkiraan", txt_Saldo_Perkiraan)
            cmdSqlite.Parameters.AddWithValue("@Tanda", txt_Tanda)
            strSQL = "INSERT INTO Akun_Daftar VALUES (@Kode, @Nama, @Header, @Group, @Segment, @Jenis, @Normal, @Mata_Uang, @Keterangan, @Rate, @Saldo_Perkiraan, @Tanda)"
            cmdSqlite.CommandText = strSQL
            cmdSqlite.ExecuteNonQuery()
            BackgroundImport.ReportProgress(0)
        Next
        ' Commit is reached only after all twelve-value inserts succeed; until then the delete at
        ' the start is still pending.
        trans.Commit()
        End Using
    End Sub

End Class
