' Upgrades the application's SQL Server database by running SQL script files found under the "DB
' Upgrade" folder next to the executable, from a form with a progress bar and a log view. The
' Start button launches a BackgroundWorker whose DoWork runs a fixed sequence: legacy Optimize
' scripts and a cleanup of leftover tables and views (each step only when the stored database
' version is 21.27 or lower), then every versioned script between the database and application
' versions, and finally the version stamp. The steps share the ErrorCount field and the LOG file,
' and every command goes through the connection returned by GlobalVariable.CONN.Open. The version
' stamp is written only when ErrorCount is still zero, so a run with counted errors leaves DB_Ver
' unchanged and the next run repeats the same version range.
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Text
Imports System.IO
Imports System.Globalization

Public Class DB_Upgrade
    Dim con As SqlConnection
    Dim cmd As SqlCommand

    ''' <summary>
    ''' Per-run upgrade log: DoWork deletes it at the start of each run, LogUpgradeError and the
    ''' script steps append to it, and RunWorkerCompleted shows its contents in RT2.
    ''' </summary>
    Dim LOG As String = Application.StartupPath & "\DB Upgrade\Log.txt"
    ''' <summary>
    ''' The file name is fixed from the date on which the form instance is created, in yyyy-MM-dd
    ''' form; this class only deletes the file and tests whether it exists.
    ''' </summary>
    Dim eLOG As String = Application.StartupPath & "\LOG\" & Date.Today.ToString("yyyy-MM-dd") & ".log"
    ''' <summary>
    ''' The trailing backslash is relied on by concatenations such as SQLFile &amp;
    ''' "Optimize\Stock.sql" and by the folder scans in ApplyVersionedUpgrades.
    ''' </summary>
    Dim SQLFile As String = Application.StartupPath & "\DB Upgrade\"
    ''' <summary>
    ''' Reset to 0 by StartButton_Click before each run; any non-zero value makes UPDATE_VER skip
    ''' the version stamp and changes the final message box.
    ''' </summary>
    Dim ErrorCount As Integer
    ''' <summary>
    ''' A copy taken when the form is created: every legacy guard and the lower bound in
    ''' ApplyVersionedUpgrades use this snapshot, so a later change to GlobalVariable.DBVer during
    ''' the same form's life is not seen.
    ''' </summary>
    Dim DBVer As Double = GlobalVariable.DBVer

#Region "Update SQL"
    ' LEGACY ROUTINES (for versions <= 21.27)
    Private Sub createTable()
        ' Legacy steps run only for databases at version 21.27 or lower; for example, DBVer 21.30
        ' returns here at once and the step does nothing.
        If DBVer > 21.27 Then Return

        Try
            Dim SQLScript As String = IO.File.ReadAllText(SQLFile & "Optimize\createTable.sql")
            ' GO is a client-side batch separator, not T-SQL, so the script is split on lines that
            ' hold only GO (any case, surrounding whitespace allowed) before sending;
            ' "A\r\nGO\r\nB" gives the batches "A" and "B", while a line such as "GO -- end" is
            ' not treated as a separator.
            Dim SQLBatch() As String = System.Text.RegularExpressions.Regex.Split(SQLScript, "^\s*GO\s*$", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Multiline)
            Dim SQLCommand As New SqlClient.SqlCommand
            ' One command object is reused for every batch, and only CommandText changes between
            ' executions.
            SQLCommand.Connection = GlobalVariable.CONN.Open
            Dim fLine As String
            For Each fLine In SQLBatch
                Dim sqlBath = fLine.Trim
                ' Skips blank segments, such as the one after a trailing GO at the end of the
                ' file.
                If sqlBath <> "" Then
                    Try
                        SQLCommand.CommandText = sqlBath
                        SQLCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        ' A failed batch is logged and the loop moves on to the next one;
                        ' ErrorCount is not raised here, so batch failures in legacy steps do not
                        ' block UPDATE_VER. Only a failure outside the loop, such as an unreadable
                        ' file, is counted.
                        LogUpgradeError("createTable executing SQL", ex)
                    End Try
                End If
            Next
        Catch ex As Exception
            ErrorCount += 1
            HandleError(ex, "N/A (Handled by Global)", "", False)
            LogUpgradeError("createTable", ex)
        End Try

    End Sub

    ''' <summary>
    ''' Unlike the other legacy routines, this one sends the file one line at a time, so each
    ''' non-blank line that does not start with "--" must hold a whole statement on its own.
    ''' </summary>
    Public Sub updateTable()
        If DBVer > 21.27 Then Return

        ' Define the path to the SQL file
        Dim sqlFilePath As String = SQLFile & "\Optimize\updateTable.sql"

        ' A missing file shows a message and returns without raising ErrorCount, so the rest of
        ' the upgrade still runs and can still stamp the version.
        If Not File.Exists(sqlFilePath) Then
            MsgBox("File SQL tidak ditemukan di: " & sqlFilePath)
            Return
        End If

        ' Create a new SQL command for executing the queries
        Dim SQLCommand As New SqlCommand()

        Try
            ' Open the database connection
            SQLCommand.Connection = GlobalVariable.CONN.Open()

            ' Read the SQL file line by line using File.ReadAllLines
            Dim sqlStatements As String() = File.ReadAllLines(sqlFilePath)
            Dim successCount As Integer = 0 ' Counter for successful commands
            Dim failCount As Integer = 0 ' Counter for errors

            ' Execute each SQL statement
            For Each line As String In sqlStatements
                ' Check if the line is not null, empty, or a comment
                If line IsNot Nothing AndAlso line.Trim() <> "" AndAlso Not line.Trim().StartsWith("--") Then
                    Try
                        ' SQL Server refuses to alter a column that an index depends on, so
                        ' IX_Jual_Stock on JualDetail is dropped first whenever a line contains
                        ' both [QTY] and ALTER COLUMN in any case, whichever table that line
                        ' names. For example, "ALTER TABLE JualDetail ALTER COLUMN [Qty]
                        ' DECIMAL(18,2)" triggers the drop.
                        If line.ToUpper().Contains("[QTY]") AndAlso line.ToUpper().Contains("ALTER COLUMN") Then
                            SQLCommand.CommandText = "IF EXISTS (SELECT * FROM sys.indexes WHERE name = 'IX_Jual_Stock' AND object_id = OBJECT_ID('JualDetail')) DROP INDEX [IX_Jual_Stock] ON [JualDetail]"
                            SQLCommand.ExecuteNonQuery()
                        End If
                        SQLCommand.CommandText = line.Trim()
                        SQLCommand.ExecuteNonQuery()
                        successCount += 1 ' Count a successful SQL execution
                    Catch ex As Exception
                        ' Errors whose message contains "already" (for example, an object that
                        ' already exists) are treated as a change applied on an earlier run and
                        ' are not logged. Every other error is logged, and the first one also
                        ' writes a header naming this method.
                        If Not ex.Message.ToLower().Contains("already") Then
                            failCount += 1
                            If failCount = 1 Then
                                File.AppendAllText(LOG, vbCrLf & vbCr & MethodBase.GetCurrentMethod().Name & vbCrLf)
                            End If
                            LogUpgradeError("updateTable executing SQL", ex)
                        End If
                    End Try
                End If
            Next

            ' Runs after the loop even when some lines failed; an exception here goes to the outer
            ' handler and is counted in ErrorCount.
            SQLCommand.CommandText = "UPDATE Barang SET Gambar ='' WHERE Gambar IS NULL"
            SQLCommand.ExecuteNonQuery()

        Catch ex As Exception
            ' Handle any general errors
            ErrorCount += 1
            HandleError(ex, "N/A (Handled by Global)", "", False)
            LogUpgradeError("updateTable", ex)

        End Try
    End Sub

    ''' <summary>
    ''' Same read, split on GO and execute pattern as createTable, applied to
    ''' Optimize\createTrigger.sql, with the same rule that only failures outside the batch loop are
    ''' counted.
    ''' </summary>
    Private Sub createTrigger()
        If DBVer > 21.27 Then Return

        Try
            Dim SQLScript As String = IO.File.ReadAllText(SQLFile & "Optimize\createTrigger.sql")
            Dim SQLBatch() As String = System.Text.RegularExpressions.Regex.Split(SQLScript, "^\s*GO\s*$", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Multiline)
            Dim SQLCommand As New SqlClient.SqlCommand
            SQLCommand.Connection = GlobalVariable.CONN.Open
            Dim fLine As String
            For Each fLine In SQLBatch
                Dim sqlBath = fLine.Trim
                If sqlBath <> "" Then
                    Try
                        SQLCommand.CommandText = sqlBath
                        SQLCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogUpgradeError("createTrigger executing SQL", ex)
                    End Try
                End If
            Next

        Catch ex As Exception
            ErrorCount += 1
            HandleError(ex, "N/A (Handled by Global)", "", False)
            LogUpgradeError("createTrigger", ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as createTable, for Optimize\createView.sql; DoWork calls it before
    ''' createTrigger.
    ''' </summary>
    Private Sub createView()
        If DBVer > 21.27 Then Return

        Try
            Dim SQLScript As String = IO.File.ReadAllText(SQLFile & "Optimize\createView.sql")
            Dim SQLBatch() As String = System.Text.RegularExpressions.Regex.Split(SQLScript, "^\s*GO\s*$", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Multiline)
            Dim SQLCommand As New SqlClient.SqlCommand
            SQLCommand.Connection = GlobalVariable.CONN.Open
            Dim fLine As String
            For Each fLine In SQLBatch
                Dim sqlBath = fLine.Trim
                If sqlBath <> "" Then
                    Try
                        SQLCommand.CommandText = sqlBath
                        SQLCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogUpgradeError("createView executing SQL", ex)
                    End Try
                End If
            Next
        Catch ex As Exception
            ErrorCount += 1
            HandleError(ex, "N/A (Handled by Global)", "", False)
            LogUpgradeError("createView", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as createTable, for Optimize\Stock.sql.
    ''' </summary>
    Private Sub optimizeStock()
        If DBVer > 21.27 Then Return

        Try
            Dim SQLScript As String = IO.File.ReadAllText(SQLFile & "Optimize\Stock.sql")
            Dim SQLBatch() As String = System.Text.RegularExpressions.Regex.Split(SQLScript, "^\s*GO\s*$", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Multiline)
            Dim SQLCommand As New SqlClient.SqlCommand
            SQLCommand.Connection = GlobalVariable.CONN.Open
            Dim fLine As String
            For Each fLine In SQLBatch
                Dim sqlBath = fLine.Trim
                If sqlBath <> "" Then
                    Try
                        SQLCommand.CommandText = sqlBath
                        SQLCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogUpgradeError("optimizeStock executing SQL", ex)
                    End Try
                End If
            Next
        Catch ex As Exception
            ErrorCount += 1
            HandleError(ex, "N/A (Handled by Global)", "", False)
            LogUpgradeError("optimizeStock", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as createTable, for Optimize\Customer.sql.
    ''' </summary>
    Private Sub optimizeCustomer()
        If DBVer > 21.27 Then Return

        Try
            Dim SQLScript As String = IO.File.ReadAllText(SQLFile & "Optimize\Customer.sql")
            Dim SQLBatch() As String = System.Text.RegularExpressions.Regex.Split(SQLScript, "^\s*GO\s*$", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Multiline)
            Dim SQLCommand As New SqlClient.SqlCommand
            SQLCommand.Connection = GlobalVariable.CONN.Open
            Dim fLine As String
            For Each fLine In SQLBatch
                Dim sqlBath = fLine.Trim
                If sqlBath <> "" Then
                    Try
                        SQLCommand.CommandText = sqlBath
                        SQLCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogUpgradeError("optimizeCustomer executing SQL", ex)
                    End Try
                End If
            Next
        Catch ex As Exception
            ErrorCount += 1
            HandleError(ex, "N/A (Handled by Global)", "", False)
            LogUpgradeError("optimizeCustomer", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as createTable, for Optimize\Supplier.sql.
    ''' </summary>
    Private Sub optimizeSupplier()
        If DBVer > 21.27 Then Return

        Try
            Dim SQLScript As String = IO.File.ReadAllText(SQLFile & "Optimize\Supplier.sql")
            Dim SQLBatch() As String = System.Text.RegularExpressions.Regex.Split(SQLScript, "^\s*GO\s*$", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Multiline)
            Dim SQLCommand As New SqlClient.SqlCommand
            SQLCommand.Connection = GlobalVariable.CONN.Open
            Dim fLine As String
            For Each fLine In SQLBatch
                Dim sqlBath = fLine.Trim
                If sqlBath <> "" Then
                    Try
                        SQLCommand.CommandText = sqlBath
                        SQLCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        LogUpgradeError("optimizeSupplier executing SQL", ex)
                    End Try
                End If
            Next
        Catch ex As Exception
            ErrorCount += 1
            HandleError(ex, "N/A (Handled by Global)", "", False)
            LogUpgradeError("optimizeSupplier", ex)
        End Try
    End Sub
    ' END OF LEGACY ROUTINES
    ' =========================================================================================================================
#End Region

    Public Sub CleanupUnusedObjects()
        ' This guard returns before the Try, so when the step is skipped the Finally below does
        ' not close the shared connection.
        If DBVer > 21.27 Then Return
        Dim sqlFolder As String = Application.StartupPath & "\DB Upgrade\"
        ' One cleanup log per calendar day, opened in append mode, so several runs on the same day
        ' add to the same file.
        Dim logPath As String = sqlFolder & "Cleanup_Log_" & DateTime.Now.ToString("yyyyMMdd") & ".txt"

        Try
            If Not Directory.Exists(sqlFolder) Then Directory.CreateDirectory(sqlFolder)

            ' Ambil info Tabel dan View sekaligus
            Dim dtObjects As New DataTable
            ' In LIKE, _ matches any single character, so each underscore is written as [_] to
            ' match only a literal underscore. Every table or view they match is dropped.
            Dim queryObjects As String = "SELECT TABLE_NAME, TABLE_TYPE FROM INFORMATION_SCHEMA.TABLES " &
                                         "WHERE (TABLE_NAME LIKE '%Lokasi[_]Qty%' OR TABLE_NAME LIKE '%[_]AfterPeriod%' OR " &
                                         "TABLE_NAME LIKE '%[_]InPeriod%' OR TABLE_NAME LIKE '%Qty[_]%' OR " &
                                         "TABLE_NAME LIKE '%Lokasi[_]Barang[_]Table%' OR " &
                                         "TABLE_NAME LIKE '%Lokasi[_]Stock[_]Periodic[_]Table%' OR " &
                                         "TABLE_NAME LIKE '%Lokasi[_]Stock[_]Periodic[_]Unempty[_]Table%' OR " &
                                         "TABLE_NAME LIKE '%Lokasi[_]Stock[_]Table%' OR TABLE_NAME LIKE '%Stock[_]Table%' OR " &
                                         "TABLE_NAME LIKE '%Stock[_]Kritis%' OR TABLE_NAME LIKE '%[_]Before%') " &
                                         "AND TABLE_TYPE IN ('BASE TABLE', 'VIEW')"
            ' Every table or view whose name matches any pattern is fetched; for example, both
            ' "Stock_Table" and "Lokasi_Stock_Table_2" match '%Stock[_]Table%'.
            Dim daObjects As New SqlDataAdapter(queryObjects, GlobalVariable.CONN.Open)
            daObjects.Fill(dtObjects)

            ' 2. Jika ada data, catat ke Log File
            If dtObjects.Rows.Count > 0 Then
                ' The cleanup log is created only when at least one object matched.
                Using sw As New StreamWriter(logPath, True)
                    sw.WriteLine("======================================================")
                    sw.WriteLine("PEMBERSIHAN MULTI-OBJECT: " & DateTime.Now.ToString("dd-MM-yyyy HH:mm:ss"))
                    sw.WriteLine("======================================================")

                    For Each row As DataRow In dtObjects.Rows
                        Dim objName As String = row("TABLE_NAME").ToString()
                        Dim objType As String = row("TABLE_TYPE").ToString()
                        Dim dropCmd As String = ""

                        ' Tentukan apakah harus DROP TABLE atau DROP VIEW
                        If objType = "BASE TABLE" Then
                            ' The IF EXISTS check with type 'U' or 'V' means an object that is
                            ' gone by the time its turn comes is skipped without an error, and the
                            ' DROP statement is chosen from TABLE_TYPE.
                            dropCmd = $"IF EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[{objName}]') AND type = 'U') DROP TABLE [{objName}]"
                        Else
                            ' Harus 'V' meskipun View Biasa untuk View Index
                            dropCmd = $"IF EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[{objName}]') AND type = 'V') DROP VIEW [{objName}]"
                        End If

                        ' Each drop has its own Try, so one failure is written to the cleanup log
                        ' and the loop continues; these failures are not counted in ErrorCount.
                        Try
                            Dim cmd As New SqlClient.SqlCommand()
                            With cmd
                                .Connection = GlobalVariable.CONN.Open
                                .CommandText = dropCmd
                                .ExecuteNonQuery()
                            End With

                            ' Catat Sukses ke File
                            sw.WriteLine($"[{DateTime.Now:HH:mm:ss}] DROP SUCCESS: {objType} -> {objName}")

                        Catch ex As Exception
                            ' Catat Gagal ke File
                            sw.WriteLine($"[{DateTime.Now:HH:mm:ss}] DROP FAILED : {objName} | Error: {ex.Message}")
                        End Try
                    Next
                    sw.WriteLine("--- Selesai ---" & vbCrLf)
                End Using
            End If
        Catch ex As Exception
            ' A failure of the query or of the log file ends the whole cleanup step without
            ' raising ErrorCount.
            HandleError(ex, "N/A (Handled by Global)", "", True)
        Finally
            ' Closes the shared connection whatever the outcome, so later steps obtain it again
            ' through GlobalVariable.CONN.Open.
            GlobalVariable.CONN.Close()
        End Try
    End Sub

    Private Function IsSqlOnlyCommentsOrEmpty(ByVal sql As String) As Boolean
        If sql Is Nothing OrElse sql.Trim() = "" Then Return True

        ' Remove block comments /* ... */
        Dim withoutBlockComments = System.Text.RegularExpressions.Regex.Replace(sql, "/\*.*?\*/", "", System.Text.RegularExpressions.RegexOptions.Singleline)

        ' Split and check all lines
        Dim lines = withoutBlockComments.Split(New String() {vbCrLf, vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        For Each line In lines
            Dim trimmed = line.Trim

            ' Skip empty lines
            If trimmed = String.Empty Then Continue For

            ' Skip line comments
            If trimmed.StartsWith("--") Then Continue For

            If trimmed.Length > 0 Then Return False ' Found something that is not a comment
        Next

        ' If no valid SQL content was found
        Return True
    End Function

    ' Legacy-style SQL error logger for DB_Upgrade
    Private Sub LogUpgradeError(ByVal context As String, ByVal ex As Exception, Optional ByVal sql As String = "")
        ' Builds one error block and appends it to LOG; any exception while writing is swallowed,
        ' so a logging failure never stops an upgrade step.
        Try
            ' The "File" entry written below is the path of the log file itself.
            Dim fileContent As String = LOG

            Dim sb As New System.Text.StringBuilder()

            sb.AppendLine("===== DB UPGRADE ERROR =====")
            sb.AppendLine("Time : " & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"))
            If fileContent IsNot Nothing AndAlso fileContent <> "" Then
                sb.AppendLine("File : " & fileContent)
            End If

            If Not context Is Nothing AndAlso context <> "" Then
                sb.AppendLine("Context : " & context)
            End If

            If Not ex Is Nothing Then
                sb.AppendLine("Error : " & ex.Message)
                ' Only one level of inner exception is recorded.
                If Not ex.InnerException Is Nothing Then
                    sb.AppendLine("Inner : " & ex.InnerException.Message)
                End If
            End If

            sb.AppendLine("============================")
            sb.AppendLine()

            System.IO.File.AppendAllText(LOG, sb.ToString())
        Catch
            ' ignore logging failure
        End Try
    End Sub

    Private Sub UPDATE_VER()
        ' Leaves DB_Ver unchanged after any counted error, so the next run starts from the old
        ' version and repeats every script in that range.
        If ErrorCount > 0 Then Return

        Try
            Dim cmd As New SqlClient.SqlCommand
            With cmd

                ' Extra step run only when the application version is exactly 21.34.
                If GlobalVariable.AppVer = 21.34 Then
                    ' Doubling "]" keeps the database name inside the bracketed identifier; for
                    ' example, "My]DB" becomes [My]]DB].
                    .CommandText = "ALTER DATABASE [" & My.Settings.DBName.Replace("]", "]]") & "] SET ARITHABORT ON"
                    ExecuteNonQuerySafe(cmd, MethodBase.GetCurrentMethod().Name, False, True)
                End If

                ' Has no WHERE clause, so every row of Ver receives the new version.
                .CommandText = "UPDATE Ver SET DB_Ver = @DBVer"
                ' The version is passed as a parameter holding its string form rather than being
                ' concatenated into the SQL text.
                .Parameters.AddWithValue("@DBVer", CStr(GlobalVariable.AppVer))
                ExecuteNonQuerySafe(cmd, MethodBase.GetCurrentMethod().Name, False, True)
            End With
        Catch ex As Exception
            ' Use the helper function for logging error
            ErrorCount += 1
            ' A failure here counts as an error, which the completion handler reports.
            LogUpgradeError("UPDATE_VER executing SQL", ex)
        End Try
    End Sub

#Region "Upgrade Script (21.27 ke atas)"
    ''' <summary>
    ''' Auto-apply all version folders &amp; sql files whose version lies between DBVersion and AppVersion.
    ''' 
    ''' Naming Convention:
    ''' - Folder: "21.43" (just version number); every .sql file inside it is executed
    ''' - Root file: "21.43.sql"
    ''' 
    ''' Execution order: all items sorted by version; files inside a folder sorted alphabetically by path.
    ''' </summary>

    Public Sub ApplyVersionedUpgrades(Optional ByVal AutoUpgrade As Boolean = False)
        ' Each version number is converted to its invariant string and parsed back as a Decimal,
        ' so a Double such as 21.34 compares as exactly 21.34 against folder and file names parsed
        ' the same way.
        Try
            Dim SQLDir As String() = {SQLFile}

            ' If the application version cannot be parsed, the upper bound stays at
            ' Decimal.MaxValue and no script is excluded for being too new.
            Dim AppVersion As Decimal = Decimal.MaxValue
            Dim parsedApp As Decimal = 0
            If Decimal.TryParse(Convert.ToString(GlobalVariable.AppVer, CultureInfo.InvariantCulture), NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, parsedApp) Then
                AppVersion = parsedApp
            End If

            Dim DBVersion As Decimal = 0
            ' If the database version cannot be parsed, the lower bound is 0, so every versioned
            ' script up to AppVersion runs.
            If Not Decimal.TryParse(Convert.ToString(DBVer, CultureInfo.InvariantCulture), NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, DBVersion) Then
                DBVersion = 0
            End If

            '=====================================================
            ' ENUMERATE ALL FOLDERS & SQL FILES
            '=====================================================
            ' Collect all subfolders (filtered by version name below)
            Dim folderList As New List(Of String)
            For Each dirBase In SQLDir
                If IO.Directory.Exists(dirBase) Then
                    ' AllDirectories lists nested folders as well as top-level ones; only those
                    ' whose own name parses as a decimal become items below.
                    folderList.AddRange(IO.Directory.GetDirectories(dirBase, "*", IO.SearchOption.AllDirectories))
                End If
            Next

            '=====================================================
            ' FILTER & PREPARE UPGRADE ITEMS
            '=====================================================
            ' Create a unified list of upgrade items with their Version and Path
            ' This allows us to sort everything (Folders and Files) by Version chronologically

            ' Store as KeyValuePair(Of Decimal Version, String Path)
            Dim allItems As New List(Of KeyValuePair(Of Decimal, String))

            ' 1. Process Folders
            For Each itemPath In folderList
                Dim itemName As String = IO.Path.GetFileName(itemPath).Trim
                Dim parsedVer As Decimal = Nothing
                ' The name is read as a decimal number, not as a version with parts: "21.43" gives
                ' 21.43, "Optimize" and "v21.43" are skipped, and "21.10" gives 21.1, which sorts
                ' before "21.9" and ties with "21.1".
                If Decimal.TryParse(itemName, NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, parsedVer) Then
                    allItems.Add(New KeyValuePair(Of Decimal, String)(parsedVer, itemPath))
                End If
            Next

            ' 2. Process Root SQL Files (e.g., 21.43.sql)
            Try
                ' Only files directly in the root folder are considered; "21.43.sql" gives 21.43,
                ' while "21.43.1.sql" fails to parse and is ignored.
                Dim rootFiles As String() = IO.Directory.GetFiles(SQLFile, "*.sql")
                For Each frootFile In rootFiles
                    ' Expecting "21.43" for "21.43.sql" -> Parse "21.43"
                    Dim fileNameNoExt As String = IO.Path.GetFileNameWithoutExtension(frootFile).Trim()
                    Dim parsedFileVer As Decimal = Nothing
                    If Decimal.TryParse(fileNameNoExt, NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, parsedFileVer) Then
                        allItems.Add(New KeyValuePair(Of Decimal, String)(parsedFileVer, frootFile))
                    End If
                Next
            Catch ex As Exception
                ' A failure listing root files is logged but not counted, and the folder items
                ' collected above still run.
                LogUpgradeError("reading root files", ex)
            End Try

            '=====================================================
            ' SORT / FILTER / EXECUTE
            '=====================================================
            For Each kvp In allItems.OrderBy(Function(k) k.Key)
                ' Items are visited in ascending version order. OrderBy is stable, so at equal
                ' versions folders come before root files. The filter below keeps versions from
                ' DBVersion to AppVersion inclusive: with DB 21.40 and App 21.43, items 21.40
                ' through 21.43 run and 21.39 and 21.44 are skipped. Scripts at exactly the
                ' current database version therefore run again.
                Dim strVer As Decimal = kvp.Key
                Dim strSrc As String = kvp.Value

                ' Version filter
                If strVer < DBVersion OrElse strVer > AppVersion Then Continue For

                Dim searchedFiles As New List(Of String)

                ' A root .sql item runs as a single file; a folder item contributes every .sql
                ' file under it, at any depth.
                If IO.Path.GetExtension(strSrc).ToLower() = ".sql" Then
                    searchedFiles.Add(strSrc)
                Else
                    ' This is a folder -> Scan for all .SQL files
                    searchedFiles.AddRange(IO.Directory.GetFiles(strSrc, "*.*", IO.SearchOption.AllDirectories).Where(Function(f) f.ToLower().EndsWith(".sql")))
                End If

                Dim filesToDelete As New List(Of String)
                For Each filePath In searchedFiles
                    Dim fName As String = IO.Path.GetFileName(filePath)
                    Dim parentDir As String = IO.Path.GetFileName(IO.Path.GetDirectoryName(filePath))

                    ' A file named barang_multi_harga.sql (in any letter case) whose immediate
                    ' parent folder is named exactly "21.29" is deleted from disk before
                    ' execution, so it never runs.
                    If fName.ToLower() = "barang_multi_harga.sql" AndAlso parentDir = "21.29" Then
                        filesToDelete.Add(filePath)
                    End If
                Next

                For Each delPath In filesToDelete
                    Try
                        If IO.File.Exists(delPath) Then
                            IO.File.Delete(delPath)
                            ' The path leaves the execution list only after the delete succeeds;
                            ' if the delete throws, the file stays in the list and is executed.
                            searchedFiles.Remove(delPath)
                            IO.File.AppendAllText(LOG, "PRE-PROCESS DELETE: " & delPath & " berhasil dihapus." & vbCrLf)
                        End If
                    Catch ex As Exception
                        LogUpgradeError("Gagal menghapus file: " & delPath, ex)
                    End Try
                Next

                ' Execute SQL
                For Each sqlFilePath As String In searchedFiles.OrderBy(Function(f) f)
                    ' Files run in sorted order of their full path using the default string
                    ' comparison, so name prefixes set the order; for example, "10_x.sql" sorts
                    ' before "2_y.sql", while "02_y.sql" sorts before it.
                    Try
                        Dim SQLScript As String = IO.File.ReadAllText(sqlFilePath)
                        ' Split SQL by GO statements
                        Dim SQLBatch() As String = System.Text.RegularExpressions.Regex.Split(SQLScript, "^\s*GO\s*$", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Multiline)

                        ' Disposing the command at the end of each file does not close the
                        ' connection it was given.
                        Using SQLCommand As New SqlClient.SqlCommand()
                            SQLCommand.Connection = GlobalVariable.CONN.Open()

                            ' Execute each batch
                            For Each batch In SQLBatch
                                Dim trimmedBatch As String = batch.Trim()
                                ' Skip empty batches OR batches containing only comments
                                If String.IsNullOrEmpty(trimmedBatch) Then Continue For
                                ' Skips batches with no executable text, such as a header comment
                                ' block placed between two GO lines.
                                If IsSqlOnlyCommentsOrEmpty(trimmedBatch) Then Continue For

                                Try
                                    SQLCommand.CommandText = trimmedBatch
                                    SQLCommand.ExecuteNonQuery()
                                Catch ex As Exception
                                    ' Unlike in the legacy routines, each failed batch is counted
                                    ' here, so a single failure blocks the version stamp.
                                    ErrorCount += 1
                                    LogUpgradeError("executing SQL in " & IO.Path.GetFileName(sqlFilePath), ex)
                                End Try
                            Next
                        End Using
                        ' Log success if desired
                        If Not AutoUpgrade Then
                            ' AutoUpgrade only suppresses these success lines; errors are still
                            ' logged. DoWork calls this method with the default of False.
                            File.AppendAllText(LOG, "Successfully processed: " & IO.Path.GetFileName(sqlFilePath) & " (Ver: " & strVer & ")" & vbCrLf)
                        End If
                    Catch ex As Exception
                        ' Counts a file that cannot be read or prepared; the other files and
                        ' versions still run.
                        ErrorCount += 1
                        LogUpgradeError("reading file " & sqlFilePath, ex)
                    End Try
                Next
            Next

        Catch ex As Exception
            ErrorCount += 1
            ' Only an exception outside every inner handler reaches this point, and it stops all
            ' remaining versioned items.
            MsgBox("Top Level Error: " & ex.Message, MsgBoxStyle.Critical)
            LogUpgradeError("ApplyVersionedUpgrades top-level", ex, "")
        End Try
    End Sub

#End Region

#Region "Background Worker"
    ''' <summary>
    ''' Created with the form; WithEvents lets the Handles clauses below attach DoWork,
    ''' ProgressChanged and RunWorkerCompleted.
    ''' </summary>
    Private WithEvents bgwUpgrade As New System.ComponentModel.BackgroundWorker

    Private Sub StartButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartButton.Click
        ' Tampilkan dialog konfirmasi
        Msg = MsgBox("Lanjutkan Proses Upgrade?", MsgBoxStyle.YesNo)

        ' Periksa respons pengguna
        If Msg = MsgBoxResult.Yes Then
            ' Mulai BackgroundWorker
            bgwUpgrade.WorkerReportsProgress = True
            ' Resets the bar and the error count so that each run is judged on its own.
            PB.Value = 0
            ErrorCount = 0
            ' Disabling the button prevents a second RunWorkerAsync while the worker is busy,
            ' which would throw; RunWorkerCompleted enables it again.
            StartButton.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            bgwUpgrade.RunWorkerAsync()
        End If
    End Sub

    Private Sub bgwUpgrade_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwUpgrade.DoWork
        ' Removes the previous run's logs so that RT2 shows only this run at the end.
        File.Delete(LOG)
        File.Delete(eLOG)
        File.AppendAllText(LOG, String.Format("{0}{1}", Environment.NewLine, "Proses Upgrade Database : " & Now & vbCrLf & vbCrLf & ""))

        ' Each report is currentStep / 11 * 100 rounded by CInt: step 1 gives 9, step 5 gives 45
        ' and step 11 gives 100, the value OKButton_Click treats as finished.
        Dim totalSteps As Integer = 11 ' Total number of steps (loops + subroutines)
        Dim currentStep As Integer = 0

        ' Subroutine 1
        Call createTable()
        ' Progress is reported after each step whether or not that step succeeded.
        currentStep += 1
        bgwUpgrade.ReportProgress(CInt((currentStep / totalSteps) * 100))

        Call updateTable()
        currentStep += 1
        bgwUpgrade.ReportProgress(CInt((currentStep / totalSteps) * 100))

        Call createView()
        currentStep += 1
        bgwUpgrade.ReportProgress(CInt((currentStep / totalSteps) * 100))

        Call createTrigger()
        currentStep += 1
        bgwUpgrade.ReportProgress(CInt((currentStep / totalSteps) * 100))

        ' Advances the bar by one step without calling any routine.
        currentStep += 1
        bgwUpgrade.ReportProgress(CInt((currentStep / totalSteps) * 100))

        ' Subroutine 2
        Call optimizeStock()
        currentStep += 1
        bgwUpgrade.ReportProgress(CInt((currentStep / totalSteps) * 100))

        ' Subroutine 3
        Call optimizeCustomer()
        currentStep += 1
        bgwUpgrade.ReportProgress(CInt((currentStep / totalSteps) * 100))

        ' Subroutine 4
        Call optimizeSupplier()
        currentStep += 1
        bgwUpgrade.ReportProgress(CInt((currentStep / totalSteps) * 100))

        ' Subroutine 5
        Call CleanupUnusedObjects()
        currentStep += 1
        bgwUpgrade.ReportProgress(CInt((currentStep / totalSteps) * 100))

        ' Runs with AutoUpgrade False, so each processed file is also noted in LOG.
        ApplyVersionedUpgrades()
        currentStep += 1
        bgwUpgrade.ReportProgress(CInt((currentStep / totalSteps) * 100))

        ' Subroutine 6
        Call UPDATE_VER()
        currentStep += 1
        bgwUpgrade.ReportProgress(CInt((currentStep / totalSteps) * 100))
    End Sub

    Private Sub bgwUpgrade_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwUpgrade.ProgressChanged
        ' BackgroundWorker raises ProgressChanged on the thread that started it, here the UI
        ' thread, so the bar can be set directly.
        PB.Value = e.ProgressPercentage
    End Sub

    Private Sub bgwUpgrade_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwUpgrade.RunWorkerCompleted
        StartButton.Enabled = True
        Me.Cursor = Cursors.Default

        Try
            ' Runs after every upgrade, whether or not it succeeded; a failure here is counted in
            ' the result shown below.
            CreateDSN.SQL()
        Catch ex As Exception
            ErrorCount += 1
            LogUpgradeError("CreateDSN.SQL", ex)
        End Try

        ' e.Error holds any exception that escaped DoWork, for example one from deleting or
        ' writing the log files, which stops the remaining steps.
        If e.Error IsNot Nothing Then
            ErrorCount += 1
            LogUpgradeError("bgwUpgrade_DoWork", e.Error)
        End If

        ' ErrorCount combines counted failures from the steps, from CreateDSN.SQL and from DoWork
        ' itself.
        If ErrorCount = 0 Then
            MsgBox("Upgrade Database Sukses ", MsgBoxStyle.Information)
        Else
            MsgBox("Upgrade Database Sukses dengan " & ErrorCount & " Error. Cek LOG Untuk Detail Error", MsgBoxStyle.Exclamation)
        End If

        ' Clear the RichTextBox and display log content
        RT2.Clear()
        ' Menampilkan isi dari file log
        If File.Exists(LOG) Then
            ' Shows the full upgrade log as written during this run.
            RT2.AppendText(File.ReadAllText(LOG))
        End If

        ' Menambahkan garis tengah dengan spasi jika file log dan file eLOG ada
        If File.Exists(LOG) AndAlso File.Exists(eLOG) Then
            ' When both log files exist, only a separator line is added; the eLOG text itself is
            ' not appended here.
            RT2.AppendText(Environment.NewLine & "-----------------------------------" & Environment.NewLine)
        End If

        ' Automatically scroll to the end
        RT2.SelectionStart = RT2.Text.Length
        ' Moves the caret to the end so that the latest entries are visible.
        RT2.ScrollToCaret()

        ' ---------------------------------------------------------------

        Try
            ' Closes the shared connection after the run, ignoring any error from doing so.
            GlobalVariable.CONN.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        ' The form closes only before a run starts (0) or after the last step has reported 100, so
        ' this button cannot close it mid-upgrade.
        If PB.Value = 0 Or PB.Value = 100 Then
            Me.Close()
        End If
    End Sub
#End Region
End Class
