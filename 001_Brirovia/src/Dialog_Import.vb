' Imports item rows from an Excel sheet or a CSV file into the Barang table, using one of three
' modes picked on the dialog: replace the whole table, add only the rows whose Kode is new, or
' replace just the rows whose Kode appears in the file. btnImport_Click picks the routine from the
' Methode field and the radio buttons. When chkDuplikat is ticked, it first drops the PK_Barang
' constraint and afterwards calls Barang.RemoveDuplikat. Apart from Excel_Replace, every routine
' empties Barang_Temp, loads the file into it, rewrites 'TRUE'/'FALSE' text as 1/0 and then moves
' rows from Barang_Temp into Barang with INSERT ... SELECT *. Each stage runs in its own Try
' block: a failed load or conversion ends the routine, while a failed clearing of the staging
' table or a failed count is reported and the routine carries on. The routines share the OleDb
' objects, the reader and the message result through GlobalVariable fields rather than locals.
Imports System.Data.SqlClient
Imports System.IO
Imports DevComponents.DotNetBar


''' <summary>
''' Dialog that holds the import options (the three mode radio buttons and the duplicate check box)
''' and the two file pickers, ImportFileDialog for Excel and CSVImport for CSV.
''' </summary>
Public Class Dialog_Import

    ''' <summary>
    ''' Selects the file kind in btnImport_Click, which compares it with "Excel" and "CSV". Any
    ''' other value imports nothing, though a ticked chkDuplikat still drops the constraint and runs
    ''' RemoveDuplikat.
    ''' </summary>
    Public Methode As String

    ''' <summary>
    ''' Reads the chosen workbook into memory before touching Barang, then empties Barang and
    ''' bulk-copies the sheet into it on a single connection. Unlike the other two replace routines,
    ''' it does not clear or use Barang_Temp.
    ''' </summary>
    Public Sub Excel_Replace()
        ' The Yes/No answer is kept in GlobalVariable.Msg. Any answer other than Yes returns
        ' before the file dialog opens, so cancelling costs nothing.
        GlobalVariable.Msg = MsgBox("Perhatian. Semua Data Barang Yang Ada Saat Ini Akan Dihapus dan Digantikan dengan Data Barang yang akan diimport. Lanjutkan?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo)
        If GlobalVariable.Msg <> vbYes Then Exit Sub

        ' Cancelling the file dialog skips the whole import without a message.
        If ImportFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Try

                ' This command gets no connection until the transaction is opened below. Only the
                ' DELETE runs through it.
                Dim _cmd As New SqlCommand
               
                ' Full Excel replace empties Barang once the sheet has been read. The sheet is then copied straight into
                ' Barang, skipping the Barang_Temp staging and the TRUE/FALSE conversion used by
                ' the other imports.


                Dim strKonek As String
                ' The workbook path is placed straight into the ACE OLE DB connection string.
                ' HDR=YES makes the first sheet row supply column names instead of data, and
                ' IMEX=1 has the provider read mixed-type columns as text.
                strKonek = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1"""
                GlobalVariable.OleDB = New System.Data.OleDb.OleDbConnection(strKonek)
                ' Reads the whole worksheet named Barang, so a workbook without a sheet of that
                ' name fails at Fill and the catch reports it before Barang is touched.
                GlobalVariable.cmdExcel = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM [Barang$]", GlobalVariable.OleDB)
                ' Maps the default result name "Table" to "Temp_Excel", so Fill creates the
                ' DataTable under the name that the Tables lookup below asks for. Without the
                ' mapping, that lookup would return Nothing.
                GlobalVariable.cmdExcel.TableMappings.Add("Table", "Temp_Excel")
                GlobalVariable.DsExcel = New DataSet
                GlobalVariable.cmdExcel.Fill(GlobalVariable.DsExcel)
                GlobalVariable.DtExcel = GlobalVariable.DsExcel.Tables("Temp_Excel")

                ' The delete and the copy share one transaction, so a failed copy leaves Barang as it was.
                _cmd.Connection = GlobalVariable.CONN.Open
                ' Leaving the Using block without reaching Commit disposes the open transaction,
                ' which rolls back the DELETE.
                Using trans As SqlTransaction = _cmd.Connection.BeginTransaction()
                _cmd.Transaction = trans
                _cmd.CommandText = "DELETE FROM Barang"
                _cmd.ExecuteNonQuery()
                _cmd = Nothing

                ' A sheet with a header row and no data still gets this far, so Barang is emptied
                ' and the empty table is committed.
                If GlobalVariable.DtExcel.Rows.Count > 0 Then
                    ' The bulk copy is bound to the same connection and transaction as the DELETE,
                    ' so its rows commit or roll back together with it. No ColumnMappings are set,
                    ' so sheet columns are matched to Barang columns by position and must follow
                    ' Barang's column order.
                    Using bulkCopy As SqlBulkCopy = New SqlBulkCopy(trans.Connection, SqlBulkCopyOptions.Default, trans)
                        bulkCopy.DestinationTableName = "Barang"
                        ' Rows are sent in batches of 10,000. For example, 25,000 rows go as three
                        ' batches, all inside the one transaction.
                        bulkCopy.BatchSize = 10000
                        bulkCopy.WriteToServer(GlobalVariable.DtExcel)
                    End Using
                End If
                trans.Commit()
                End Using

                GlobalVariable.OleDB.Close()
                MsgBox("Import Sukses", MsgBoxStyle.Information)

            Catch ex As Exception
                ' Reached when reading the workbook, the DELETE or the copy fails. Any uncommitted
                ' delete has already been rolled back by the Using block, and the success message
                ' is not shown.
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Replaces only the Barang rows whose Kode is in the sheet and keeps the rest, without asking
    ''' for confirmation first. The delete, the count and the insert run on one transaction that is
    ''' carried across three Try blocks in the local trans.
    ''' </summary>
    Public Sub Excel_Partial_Replace()
        If ImportFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Try
                Dim _cmd As New SqlCommand
                
                ' Staging must start empty, because the later steps treat every Barang_Temp row as
                ' coming from this file. If this step fails, the error is reported and loading
                ' goes on anyway.
                _cmd.CommandText = "DELETE FROM Barang_Temp"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            Try
                Dim _cmd As New SqlCommand
                Dim strKonek As String
                strKonek = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1"""
                GlobalVariable.OleDB = New System.Data.OleDb.OleDbConnection(strKonek)
                GlobalVariable.cmdExcel = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM [Barang$]", GlobalVariable.OleDB)
                GlobalVariable.cmdExcel.TableMappings.Add("Table", "Temp_Excel")
                GlobalVariable.DsExcel = New DataSet
                GlobalVariable.cmdExcel.Fill(GlobalVariable.DsExcel)
                GlobalVariable.DtExcel = GlobalVariable.DsExcel.Tables("Temp_Excel")

                If GlobalVariable.DtExcel.Rows.Count > 0 Then
                    ' This bulk copy opens its own connection from GlobalVariable.CNStr and uses
                    ' no transaction, so batches already sent stay in Barang_Temp if a later batch
                    ' fails. Columns are again matched by position.
                    Using bulkCopy As SqlBulkCopy = New SqlBulkCopy(GlobalVariable.CNStr)
                        bulkCopy.DestinationTableName = "Barang_Temp"
                        bulkCopy.BatchSize = 10000
                        bulkCopy.WriteToServer(GlobalVariable.DtExcel)
                    End Using
                End If

                GlobalVariable.OleDB.Close()
                _cmd = Nothing

            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
                ' Leaving here stops the conversion and the Barang changes from running against a
                ' staging table that failed to load.
                Exit Sub
            End Try

            Try
                Dim _cmd As New SqlCommand
                ' Boolean cells arrive in staging as the text 'TRUE' or 'FALSE'. Each pair of
                ' updates rewrites them as 1 and 0 before the rows are copied into Barang, and the
                ' same _cmd is reused with new text for each statement.
                _cmd.CommandText = "Update Barang_Temp SET Status=1 WHERE Status='TRUE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET Status=0 WHERE Status='FALSE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET Stocked=1 WHERE Stocked='TRUE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET Stocked=0 WHERE Stocked='FALSE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET BKP=1 WHERE BKP='TRUE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET BKP=0 WHERE BKP='FALSE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                ' Only the 'FALSE' values of Point_Enabled are rewritten. A 'TRUE' there is left
                ' as it is.
                _cmd.CommandText = "Update Barang_Temp SET Point_Enabled=0 WHERE Point_Enabled='FALSE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd = Nothing

            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
                Exit Sub
            End Try

            ' Declared outside the Try blocks so that the count and the insert below can join the
            ' transaction this block opens.
            Dim trans As SqlTransaction = Nothing
            Try
                Dim _cmd As New SqlCommand
                ' Every Barang row whose Kode also appears in the staged file is removed. Its
                ' place is taken by the insert below. The delete, the count and the insert share
                ' one transaction, so a failed insert leaves Barang as it was.
                _cmd.CommandText = "Delete Barang From Barang Inner Join Barang_Temp on Barang.Kode = Barang_temp.Kode"
                _cmd.Connection = GlobalVariable.CONN.Open
                trans = _cmd.Connection.BeginTransaction()
                _cmd.Transaction = trans
                _cmd.ExecuteNonQuery()
                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
                ' If the DELETE fails, disposing the transaction rolls back whatever it did, and
                ' the routine stops before counting or inserting.
                If trans IsNot Nothing Then trans.Dispose()
                Exit Sub
            End Try

            ' Counted after the delete, inside the transaction. For example, with Barang holding
            ' A, B and C and a file holding B and D, the delete removes B, and then both B and D
            ' are absent from Barang, so the count is 2. That number is both the rows inserted and
            ' the figure shown in the message. Rows whose Kode is NULL are not counted by
            ' Count(Kode).
            Dim jumlahgantidata As Integer = 0

            Try
                Dim _cmd As New SqlCommand
                _cmd.CommandText = "SELECT Count(Kode) FROM Barang_Temp WHERE NOT EXISTS(SELECT Kode FROM Barang WHERE Barang.Kode = Barang_Temp.Kode)"
                ' The connection has a pending local transaction, so SqlClient refuses to run a
                ' command on it unless the command's Transaction is set as well.
                _cmd.Connection = trans.Connection : _cmd.Transaction = trans
                GlobalVariable.Reader = _cmd.ExecuteReader()

                If GlobalVariable.Reader.Read Then
                    jumlahgantidata = GlobalVariable.Reader.GetValue(0)
                End If
                ' The reader must be closed before the INSERT runs on the same connection, because
                ' a connection allows only one open reader at a time unless multiple active result
                ' sets are enabled.
                GlobalVariable.Reader.Close()
                _cmd = Nothing
            Catch ex As Exception
                ' If the count fails, jumlahgantidata stays 0 and the insert still runs on the
                ' open transaction.
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            Try
                Dim _cmd As New SqlCommand
                ' SELECT * copies Barang_Temp columns into Barang by position, so the two tables
                ' must have the same column order and compatible types.
                _cmd.CommandText = "INSERT INTO Barang SELECT * FROM Barang_Temp WHERE NOT EXISTS(SELECT Kode FROM Barang WHERE Barang.Kode = Barang_Temp.Kode)"
                _cmd.Connection = trans.Connection : _cmd.Transaction = trans
                _cmd.ExecuteNonQuery()
                ' The commit comes before the message, so the count is reported only once the
                ' delete and the insert are both saved.
                trans.Commit()
                MsgBox("Sukses Menggantikan " & jumlahgantidata & " Entri", MsgBoxStyle.Information)
                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            Finally
                ' Rolls back what a failed insert left uncommitted.
                trans.Dispose()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Adds only the staged rows whose Kode is not already in Barang and reports how many were
    ''' added and how many were skipped. None of its statements share a transaction.
    ''' </summary>
    Public Sub Excel_Add()

        If ImportFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Try
                Dim _cmd As New SqlCommand
                _cmd.CommandText = "DELETE FROM Barang_Temp"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            Try
                Dim _cmd As New SqlCommand
                Dim strKonek As String
                strKonek = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1"""
                GlobalVariable.OleDB = New System.Data.OleDb.OleDbConnection(strKonek)
                GlobalVariable.cmdExcel = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM [Barang$]", GlobalVariable.OleDB)
                GlobalVariable.cmdExcel.TableMappings.Add("Table", "Temp_Excel")
                GlobalVariable.DsExcel = New DataSet
                GlobalVariable.cmdExcel.Fill(GlobalVariable.DsExcel)
                GlobalVariable.DtExcel = GlobalVariable.DsExcel.Tables("Temp_Excel")

                If GlobalVariable.DtExcel.Rows.Count > 0 Then
                    Using bulkCopy As SqlBulkCopy = New SqlBulkCopy(GlobalVariable.CNStr)
                        bulkCopy.DestinationTableName = "Barang_Temp"
                        bulkCopy.BatchSize = 10000
                        bulkCopy.WriteToServer(GlobalVariable.DtExcel)
                    End Using
                End If

                GlobalVariable.OleDB.Close()
                _cmd = Nothing

            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
                Exit Sub
            End Try

            Try
                Dim _cmd As New SqlCommand
                _cmd.CommandText = "Update Barang_Temp SET Status=1 WHERE Status='TRUE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET Status=0 WHERE Status='FALSE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET Stocked=1 WHERE Stocked='TRUE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET Stocked=0 WHERE Stocked='FALSE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET BKP=1 WHERE BKP='TRUE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET BKP=0 WHERE BKP='FALSE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET Point_Enabled=0 WHERE Point_Enabled='FALSE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
                Exit Sub
            End Try

            ' Both counts stay 0 if their queries fail, and the message then reflects those zeros.
            Dim total_unique_records As Integer = 0
            Dim total_skipped_records As Integer = 0

            Try
                Dim _cmd As New SqlCommand
                ' Counts the staged rows whose Kode is absent from Barang. For example, with
                ' Barang holding A and B and a file holding A, C and D, the result is 2. Two
                ' staged rows that share a new code are both counted here.
                _cmd.CommandText = "SELECT Count(Kode) FROM Barang_Temp WHERE NOT EXISTS(SELECT Kode FROM Barang WHERE Barang.Kode = Barang_Temp.Kode)"
                GlobalVariable.Reader = SQL_Safe.ExecuteReaderSafe(_cmd)

                If GlobalVariable.Reader.Read Then
                    total_unique_records = GlobalVariable.Reader.GetValue(0)
                End If
                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            Try
                Dim _cmd As New SqlCommand
                ' Total staged rows with a non-NULL Kode, minus the unique count, gives the
                ' skipped count. In the example, 3 − 2 = 1 row is skipped (A).
                _cmd.CommandText = "SELECT Count(Kode) FROM Barang_Temp"
                GlobalVariable.Reader = SQL_Safe.ExecuteReaderSafe(_cmd)

                If GlobalVariable.Reader.Read Then
                    total_skipped_records = GlobalVariable.Reader.GetValue(0) - total_unique_records
                End If
                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            Try
                Dim _cmd As New SqlCommand
                ' Runs outside any transaction, with the same NOT EXISTS filter as the count, so
                ' the rows inserted are the ones counted as unique.
                _cmd.CommandText = "INSERT INTO Barang SELECT * FROM Barang_Temp WHERE NOT EXISTS(SELECT Kode FROM Barang WHERE Barang.Kode = Barang_Temp.Kode)"
                ' A failed insert was already reported and imported nothing, so no count is shown.
                If Not SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True) Then Exit Sub

                ' Both counts above zero gives a warning (2 added, 1 duplicate in the example).
                ' Only skipped rows gives an error. Any other case, including an empty file, shows
                ' the information message with the unique count, which may be 0.
                If total_skipped_records > 0 And total_unique_records > 0 Then
                    MsgBox("Sukses Import " & total_unique_records & " Unique Entri, Dengan Gagal Import " & total_skipped_records & " Entri Duplikat", MsgBoxStyle.Exclamation)
                ElseIf total_skipped_records > 0 And total_unique_records <= 0 Then
                    MsgBox("Gagal Import " & total_skipped_records & " Entri Duplikat", MsgBoxStyle.Critical)
                Else
                    MsgBox("Sukses Import " & total_unique_records & " Unique Entri", MsgBoxStyle.Information)
                End If

                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' After confirmation, stages the CSV file and converts it like the other CSV routines, then
    ''' empties Barang and copies every staged row into it in one transaction. Nothing in Barang
    ''' changes if staging or conversion fails.
    ''' </summary>
    Public Sub CSV_Replace()
        GlobalVariable.Msg = MsgBox("Perhatian. Semua Data Barang Yang Ada Saat Ini Akan Dihapus dan Digantikan dengan Data Barang yang akan diimport. Lanjutkan?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo)
        If GlobalVariable.Msg <> vbYes Then Exit Sub

        If CSVImport.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Try
                Dim _cmd As New SqlCommand
                _cmd.CommandText = "DELETE FROM Barang_Temp"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            Try
                Dim _cmd As New SqlCommand
                ' BULK INSERT runs on the SQL Server, so the path is opened by the server and must
                ' be reachable from the server machine as written. Single quotes are doubled so
                ' that a quote in the path cannot end the string literal. FIRSTROW = 2 skips the
                ' header line, fields are split at every comma, and KEEPNULLS stores empty fields
                ' as NULL instead of column defaults.
                _cmd.CommandText = "BULK INSERT Barang_Temp FROM '" & Replace(Path.GetDirectoryName(CSVImport.FileName) & "\" & CSVImport.SafeFileName, "'", "''") & "' WITH (FIRSTROW = 2, FIELDTERMINATOR = ',',  ROWTERMINATOR = '\n',KEEPNULLS)"
                ' The load runs on its own, outside any transaction, and a failure here ends the
                ' routine with Barang untouched.
                _cmd.Connection = GlobalVariable.CONN.Open
                _cmd.ExecuteNonQuery()
                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
                Exit Sub
            End Try

            Try
                Dim _cmd As New SqlCommand
                _cmd.CommandText = "Update Barang_Temp SET Status=1 WHERE Status='TRUE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET Status=0 WHERE Status='FALSE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET Stocked=1 WHERE Stocked='TRUE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET Stocked=0 WHERE Stocked='FALSE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET BKP=1 WHERE BKP='TRUE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET BKP=0 WHERE BKP='FALSE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET Point_Enabled=0 WHERE Point_Enabled='FALSE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
                Exit Sub
            End Try

            Try
                Dim _cmd As New SqlCommand
                ' Barang is emptied only after staging succeeded, so the insert below can copy
                ' every staged row, including repeated codes when the key was dropped. The delete
                ' and the insert share one transaction, so a failed insert leaves Barang as it was.
                _cmd.Connection = GlobalVariable.CONN.Open
                Using trans As SqlTransaction = _cmd.Connection.BeginTransaction()
                _cmd.Transaction = trans
                _cmd.CommandText = "DELETE FROM Barang"
                _cmd.ExecuteNonQuery()
                ' No Kode filter is applied here, so each staged row is copied, including rows
                ' that repeat a code.
                _cmd.CommandText = "INSERT INTO Barang SELECT * FROM Barang_Temp"
                _cmd.ExecuteNonQuery()
                trans.Commit()
                End Using
                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
                Exit Sub
            End Try
            ' Reached only when the transaction has committed, because every failure above leaves
            ' the routine first.
            MsgBox("Import Sukses", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' CSV partial replace stages the file the same way as CSV_Add. It then removes the Barang rows
    ''' whose codes are in the file, counts, and inserts the staged rows in their place.
    ''' </summary>
    Public Sub CSV_Partial_Replace()
        If CSVImport.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Try
                Dim _cmd As New SqlCommand
                _cmd.CommandText = "DELETE FROM Barang_Temp"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            Try
                Dim _cmd As New SqlCommand
                _cmd.CommandText = "BULK INSERT Barang_Temp FROM '" & Replace(Path.GetDirectoryName(CSVImport.FileName) & "\" & CSVImport.SafeFileName, "'", "''") & "' WITH (FIRSTROW = 2, FIELDTERMINATOR = ',',  ROWTERMINATOR = '\n',KEEPNULLS)"
                _cmd.Connection = GlobalVariable.CONN.Open
                _cmd.ExecuteNonQuery()
                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
                Exit Sub
            End Try

            Try
                Dim _cmd As New SqlCommand
                _cmd.CommandText = "Update Barang_Temp SET Status=1 WHERE Status='TRUE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET Status=0 WHERE Status='FALSE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET Stocked=1 WHERE Stocked='TRUE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET Stocked=0 WHERE Stocked='FALSE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET BKP=1 WHERE BKP='TRUE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET BKP=0 WHERE BKP='FALSE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET Point_Enabled=0 WHERE Point_Enabled='FALSE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
                Exit Sub
            End Try

            ' Every Barang row whose Kode also appears in the staged file is removed. Its place is
            ' taken by the insert below. The delete, the counts and the insert share one
            ' transaction, so a failed insert leaves Barang as it was.
            Dim trans As SqlTransaction = Nothing
            Try
                Dim _cmd As New SqlCommand
                _cmd.CommandText = "Delete Barang From Barang Inner Join Barang_Temp on Barang.Kode = Barang_temp.Kode"
                _cmd.Connection = GlobalVariable.CONN.Open
                trans = _cmd.Connection.BeginTransaction()
                _cmd.Transaction = trans
                _cmd.ExecuteNonQuery()
                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
                If trans IsNot Nothing Then trans.Dispose()
                Exit Sub
            End Try

            ' These counts run inside the transaction, after the delete.
            Dim total_unique_records As Integer = 0
            Dim total_skipped_records As Integer = 0

            Try
                Dim _cmd As New SqlCommand
                ' The delete has already removed every Barang row whose Kode is staged, so each
                ' staged non-NULL code is now absent. For example, with Barang holding A, B and C
                ' and a file holding B and D, B is deleted, the unique count is 2, the total is 2
                ' and the skipped count is 0, so the information message is shown.
                _cmd.CommandText = "SELECT Count(Kode) FROM Barang_Temp WHERE NOT EXISTS(SELECT Kode FROM Barang WHERE Barang.Kode = Barang_Temp.Kode)"
                _cmd.Connection = trans.Connection : _cmd.Transaction = trans
                GlobalVariable.Reader = _cmd.ExecuteReader()

                If GlobalVariable.Reader.Read Then
                    total_unique_records = GlobalVariable.Reader.GetValue(0)
                End If
                GlobalVariable.Reader.Close()
                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            Try
                Dim _cmd As New SqlCommand
                _cmd.CommandText = "SELECT Count(Kode) FROM Barang_Temp"
                _cmd.Connection = trans.Connection : _cmd.Transaction = trans
                GlobalVariable.Reader = _cmd.ExecuteReader()

                If GlobalVariable.Reader.Read Then
                    total_skipped_records = GlobalVariable.Reader.GetValue(0) - total_unique_records
                End If
                GlobalVariable.Reader.Close()
                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            Try
                Dim _cmd As New SqlCommand
                _cmd.CommandText = "INSERT INTO Barang SELECT * FROM Barang_Temp WHERE NOT EXISTS(SELECT Kode FROM Barang WHERE Barang.Kode = Barang_Temp.Kode)"
                _cmd.Connection = trans.Connection : _cmd.Transaction = trans
                _cmd.ExecuteNonQuery()
                trans.Commit()

                If total_skipped_records > 0 And total_unique_records > 0 Then
                    MsgBox("Sukses Import " & total_unique_records & " Unique Entri, Dengan Gagal Import " & total_skipped_records & " Entri Duplikat", MsgBoxStyle.Exclamation)
                ElseIf total_skipped_records > 0 And total_unique_records <= 0 Then
                    MsgBox("Gagal Import " & total_skipped_records & " Entri Duplikat", MsgBoxStyle.Critical)
                Else
                    MsgBox("Sukses Import " & total_unique_records & " Unique Entri", MsgBoxStyle.Information)
                End If

                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            Finally
                ' Rolls back what a failed insert left uncommitted.
                trans.Dispose()
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Same flow as Excel_Add, except that the file is loaded into staging by a server-side BULK
    ''' INSERT instead of SqlBulkCopy.
    ''' </summary>
    Public Sub CSV_Add()


        ' Unlike CSV_Replace, this routine asks for no confirmation, because existing Barang rows
        ' are never deleted here.
        If CSVImport.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

            Try
                Dim _cmd As New SqlCommand
                _cmd.CommandText = "DELETE FROM Barang_Temp"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            Try
                Dim _cmd As New SqlCommand
                _cmd.CommandText = "BULK INSERT Barang_Temp FROM '" & Replace(Path.GetDirectoryName(CSVImport.FileName) & "\" & CSVImport.SafeFileName, "'", "''") & "' WITH (FIRSTROW = 2, FIELDTERMINATOR = ',',  ROWTERMINATOR = '\n',KEEPNULLS)"
                _cmd.Connection = GlobalVariable.CONN.Open
                _cmd.ExecuteNonQuery()
                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
                Exit Sub
            End Try

            Try
                Dim _cmd As New SqlCommand
                _cmd.CommandText = "Update Barang_Temp SET Status=1 WHERE Status='TRUE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET Status=0 WHERE Status='FALSE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET Stocked=1 WHERE Stocked='TRUE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET Stocked=0 WHERE Stocked='FALSE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET BKP=1 WHERE BKP='TRUE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET BKP=0 WHERE BKP='FALSE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd.CommandText = "Update Barang_Temp SET Point_Enabled=0 WHERE Point_Enabled='FALSE'"
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
                Exit Sub
            End Try

            Dim total_unique_records As Integer = 0
            Dim total_skipped_records As Integer = 0

            Try
                Dim _cmd As New SqlCommand
                _cmd.CommandText = "SELECT Count(Kode) FROM Barang_Temp WHERE NOT EXISTS(SELECT Kode FROM Barang WHERE Barang.Kode = Barang_Temp.Kode)"
                GlobalVariable.Reader = SQL_Safe.ExecuteReaderSafe(_cmd)

                If GlobalVariable.Reader.Read Then
                    total_unique_records = GlobalVariable.Reader.GetValue(0)
                End If
                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            Try
                Dim _cmd As New SqlCommand
                _cmd.CommandText = "SELECT Count(Kode) FROM Barang_Temp"
                GlobalVariable.Reader = SQL_Safe.ExecuteReaderSafe(_cmd)

                If GlobalVariable.Reader.Read Then
                    total_skipped_records = GlobalVariable.Reader.GetValue(0) - total_unique_records
                End If
                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            Try
                Dim _cmd As New SqlCommand
                _cmd.CommandText = "INSERT INTO Barang SELECT * FROM Barang_Temp WHERE NOT EXISTS(SELECT Kode FROM Barang WHERE Barang.Kode = Barang_Temp.Kode)"
                ' A failed insert was already reported and imported nothing, so no count is shown.
                If Not SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True) Then Exit Sub

                If total_skipped_records > 0 And total_unique_records > 0 Then
                    MsgBox("Sukses Import " & total_unique_records & " Unique Entri, Dengan Gagal Import " & total_skipped_records & " Entri Duplikat", MsgBoxStyle.Exclamation)
                ElseIf total_skipped_records > 0 And total_unique_records <= 0 Then
                    MsgBox("Gagal Import " & total_skipped_records & " Entri Duplikat", MsgBoxStyle.Critical)
                Else
                    MsgBox("Sukses Import " & total_unique_records & " Unique Entri", MsgBoxStyle.Information)
                End If

                _cmd = Nothing
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The dispatch runs only one routine, chosen from Methode and the first checked radio button.
    ''' If no radio button is checked, no import happens.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        If chkDuplikat.Checked = True Then
            Dim _cmd As New SqlCommand
            ' Dropping the PK_Barang constraint lets Barang hold rows with repeated values in its
            ' key. A failure here is reported, and the import still goes ahead with the constraint
            ' in place.
            _cmd.CommandText = "ALTER TABLE Barang DROP CONSTRAINT PK_Barang"
            Try
                SQL_Safe.ExecuteNonQuerySafe(_cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End If

        If Methode = "Excel" Then
            If rdoReplace.Checked Then
                Excel_Replace()
            ElseIf rdoAdd.Checked Then
                Excel_Add()
            ElseIf rdoPartialReplace.Checked Then
                Excel_Partial_Replace()
            End If
        ElseIf Methode = "CSV" Then
            If rdoReplace.Checked Then
                CSV_Replace()
            ElseIf rdoAdd.Checked Then
                CSV_Add()
            ElseIf rdoPartialReplace.Checked Then
                CSV_Partial_Replace()
            End If
        End If

        ' Runs after the import whether or not it succeeded. The dialog is closed first, and then
        ' RemoveDuplikat is called on Barang.
        If chkDuplikat.Checked = True Then
            Me.Close()
            Barang.RemoveDuplikat()
        End If

    End Sub

    ''' <summary>
    ''' Sets the defaults each time the dialog opens (Add mode, duplicates not allowed) and matches
    ''' the background to the saved DotNetBar style.
    ''' </summary>
    Private Sub Dialog_Import_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rdoAdd.Checked = True
        ' Applies the style saved in My.Settings to the DotNetBar controls. The checks below give
        ' the form a matching background color, and a style not listed keeps the default color.
        StyleManager.ManagerStyle = My.Settings.Style

        If My.Settings.Style = eStyle.Office2007Blue Then
            MyBase.BackColor = Color.FromArgb(194, 217, 247)
        End If
        If My.Settings.Style = eStyle.Office2007Silver Then
            MyBase.BackColor = Color.FromArgb(202, 205, 214)
        End If
        If My.Settings.Style = eStyle.Office2007Black Then
            MyBase.BackColor = Color.FromArgb(125, 125, 125)
        End If
        If My.Settings.Style = eStyle.Office2007VistaGlass Then
            MyBase.BackColor = Color.FromArgb(238, 243, 250)
        End If
        If My.Settings.Style = eStyle.Office2010Silver Then
            MyBase.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = eStyle.Office2010Blue Then
            MyBase.BackColor = Color.FromArgb(207, 221, 238)
        End If
        If My.Settings.Style = eStyle.Office2010Black Then
            MyBase.BackColor = Color.FromArgb(211, 211, 211)
        End If
        If My.Settings.Style = eStyle.Windows7Blue Then
            MyBase.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = eStyle.VisualStudio2010Blue Then
            MyBase.BackColor = Color.FromArgb(208, 215, 226)
        End If
        If My.Settings.Style = eStyle.Metro Then
            MyBase.BackColor = Color.White
        End If


        ' Setting Checked to False raises CheckedChanged only if the box was checked, and that
        ' handler warns only when the box is being checked, so no warning appears on load.
        chkDuplikat.Checked = False
    End Sub

    ''' <summary>
    ''' Shows a critical warning each time the box is ticked, before any import runs. The warning
    ''' says that duplicate entries in the imported data will all be deleted, which matches the
    ''' RemoveDuplikat call in btnImport_Click.
    ''' </summary>
    Private Sub chkDuplikat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDuplikat.CheckedChanged
        If chkDuplikat.Checked = True Then
            MsgBox("PERHATIAN !!!!! DENGAN MENCENTANG IZINKAN ENTRI DUPLIKAT, MAKA JIKA TERDAPAT ENTRI DUPLIKAT PADA DATA YANG AKAN DIIMPORT, MAKA SEMUA ENTRI DUPLIKAT AKAN TERHAPUS.", MsgBoxStyle.Critical)
        End If
    End Sub
End Class
