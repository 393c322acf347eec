' Deletes an item and its rows in related tables, checks whether transactions still reference it,
' and saves per-item opening stock, maximum stock and point data, all keyed by the code in
' txtKodeBrg. Each write goes through ExecuteNonQuerySafe and, once that returns without throwing,
' is recorded with Uploader_INS using the table, the key column, the key value and the action. The
' relation checks do not return values: they set shared Relation flags through the shared Reader
' field, so a caller must run them before reading those flags. The remaining code exports tables
' to CSV and Excel files, removes items whose code occurs more than once, fills the category list,
' and moves focus between input boxes on Enter.
Imports System.Data.SqlClient
Imports tik4net
Imports System.Text.RegularExpressions
Imports ExcelLibrary.BinaryFileFormat
Imports ExcelLibrary.SpreadSheet

Partial Public Class Barang
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "   DELETE      "
    ''' <summary>
    ''' Asks for confirmation showing the item code and name, keeping the answer in the shared Msg
    ''' field, and only a Yes runs the delete. Only the Barang row is removed here; related tables
    ''' have their own delete methods below. The closing message comes after the Try block, so it is
    ''' shown even when the handler was reached.
    ''' </summary>
    Sub DELETE_Barang()
        Msg = MsgBox("Yakin Akan Menghapus " & txtKodeBrg.Text & " " & txtNama.Text & "?", MsgBoxStyle.YesNo)
        If Msg = MsgBoxResult.Yes Then
            Dim cmd As New SqlCommand
            With cmd
                .CommandText = "DELETE FROM Barang WHERE Kode=@Kode"
                .Parameters.Clear()
                .Parameters.AddWithValue("@Kode", txtKodeBrg.Text)
                Try
                    ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    ' Uploader_INS runs only when ExecuteNonQuerySafe returned without throwing,
                    ' because an exception jumps straight to the handler.
                    Uploader_INS("Barang", "Kode", txtKodeBrg.Text, "Delete", "", "")
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
            End With
            MsgBox("Data Terhapus", MsgBoxStyle.Information)
        End If
    End Sub
    ''' <summary>
    ''' Removes every opening stock row for the item across all locations, unlike UPDATE_Stock_Awal,
    ''' which removes only the row for the chosen location.
    ''' </summary>
    Sub DELETE_Stock_Awal()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "DELETE FROM Stock_Awal WHERE KodeBrg=@KodeBrg"
            .Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
            Try
                ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Uploader_INS("Stock_Awal", "KodeBrg", txtKodeBrg.Text, "Delete", "", "")
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Each delete from here on works the same way: every row in one related table whose key column
    ''' matches txtKodeBrg is removed, then that table, column and value are passed to Uploader_INS
    ''' with the action Delete.
    ''' </summary>
    Sub DELETE_CSP()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "DELETE FROM CSP WHERE KodeBrg=@KodeBrg"
            .Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
            Try
                ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Uploader_INS("CSP", "KodeBrg", txtKodeBrg.Text, "Delete", "", "")
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    Sub DELETE_Stock_Max()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "DELETE FROM Barang_Stock_Max WHERE KodeBrg=@KodeBrg"
            .Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
            Try
                ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Uploader_INS("Barang_Stock_Max", "KodeBrg", txtKodeBrg.Text, "Delete", "", "")
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Barang_Point, Barang_Multi_Harga and Barang_Keterangan key on Kode rather than KodeBrg, and
    ''' each time the column name given to Uploader_INS follows the WHERE clause.
    ''' </summary>
    Sub DELETE_Barang_Point()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "DELETE FROM Barang_Point WHERE Kode=@Kode"
            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", txtKodeBrg.Text)
            Try
                ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Uploader_INS("Barang_Point", "Kode", txtKodeBrg.Text, "Delete", "", "")
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    Sub DELETE_Berat_Satuan()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "DELETE FROM Barang_Berat_Satuan WHERE KodeBrg=@KodeBrg"
            .Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
            Try
                ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Uploader_INS("Barang_Berat_Satuan", "KodeBrg", txtKodeBrg.Text, "Delete", "", "")
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    Sub DELETE_Barang_Multi_Harga()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "DELETE FROM Barang_Multi_Harga WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKodeBrg.Text)
            Try
                ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Uploader_INS("Barang_Multi_Harga", "Kode", txtKodeBrg.Text, "Delete", "", "")
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    Sub DELETE_Barang_Keterangan()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "DELETE FROM Barang_Keterangan WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKodeBrg.Text)
            Try
                ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Uploader_INS("Barang_Keterangan", "Kode", txtKodeBrg.Text, "Delete", "", "")
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
#End Region

#Region "   CEK RELATION    "
    ''' <summary>
    ''' Sets RelationJual to True when at least one sales detail row uses the item code and to False
    ''' when none does; only the first row is read. The shared Reader field is replaced, and if the
    ''' query throws, the empty Catch leaves RelationJual at whatever value it held before.
    ''' </summary>
    Sub CEK_Jual()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "Select * From JualDetail Where KodeBrg=@KodeBrg"
            .Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
            Try
                Reader = ExecuteReaderSafe(cmd)
                If Reader.Read Then
                    RelationJual = True
                Else
                    RelationJual = False
                End If
            Catch ex As Exception
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Same pattern as CEK_Jual, applied to purchase detail rows and setting RelationBeli.
    ''' </summary>
    Sub Cek_Beli()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "Select * From BeliDetail Where KodeBrg=@KodeBrg"
            .Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
            Try
                Reader = ExecuteReaderSafe(cmd)
                If Reader.Read Then
                    RelationBeli = True
                Else
                    RelationBeli = False
                End If
            Catch ex As Exception
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Same pattern as CEK_Jual, applied to sales return rows and setting RelationReturJual.
    ''' </summary>
    Sub CEK_Retur_Jual()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "Select * From ReturJual Where KodeBrg=@KodeBrg"
            .Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
            Try
                Reader = ExecuteReaderSafe(cmd)
                If Reader.Read Then
                    RelationReturJual = True
                Else
                    RelationReturJual = False
                End If
            Catch ex As Exception
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Same pattern as CEK_Jual, applied to purchase return rows and setting RelationReturBeli.
    ''' </summary>
    Sub CEK_Retur_Beli()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "Select * From ReturBeli Where KodeBrg=@KodeBrg"
            .Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
            Try
                Reader = ExecuteReaderSafe(cmd)
                If Reader.Read Then
                    RelationReturBeli = True
                Else
                    RelationReturBeli = False
                End If
            Catch ex As Exception
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Same pattern as CEK_Jual, applied to stock adjustment rows in AturStock and setting
    ''' RelationPenyesuaianStok.
    ''' </summary>
    Sub CEK_Penyesuaian_Stock()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "Select * From AturStock Where KodeBrg=@KodeBrg"
            .Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
            Try
                Reader = ExecuteReaderSafe(cmd)
                If Reader.Read Then
                    RelationPenyesuaianStok = True
                Else
                    RelationPenyesuaianStok = False
                End If
            Catch ex As Exception
            End Try
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Replaces the opening stock of the chosen location with the number in txtStock_A, then
    ''' refreshes through CEK_Stock. The command lives in the shared cmdStock field. Example: item
    ''' A01, location L1 and a box holding 12 delete the A01/L1 row and insert (A01, L1, 12).
    ''' </summary>
    Sub UPDATE_Stock_Awal()
        cmdStock = New SqlCommand
        Try
            With cmdStock
                .Parameters.Clear()
                .Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
                .Parameters.AddWithValue("@Lokasi", cboLocation.Text)
                ' The old opening stock for this item and location is deleted first. An empty box
                ' therefore leaves no opening stock row for the location. If the text is not a
                ' number, Convert.ToDecimal throws before the delete runs.
                Dim stockA As Decimal = If(txtStock_A.Text <> "", Convert.ToDecimal(txtStock_A.Text), 0D)
                .CommandText = "DELETE FROM Stock_Awal WHERE KodeBrg=@KodeBrg And Lokasi=@Lokasi"
                ExecuteNonQuerySafe(cmdStock, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                If txtStock_A.Text <> "" Then
                    .Parameters.AddWithValue("@Stock", stockA)
                    .Parameters.AddWithValue("@Stock_A", stockA)
                    ' The INSERT names no columns, so it depends on Stock_Awal holding exactly
                    ' item code, location and stock in that order.
                    .CommandText = "INSERT INTO Stock_Awal Values(@KodeBrg,@Lokasi,@Stock_A)"
                    ExecuteNonQuerySafe(cmdStock, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Else
                    .Parameters.AddWithValue("@Stock", 0)
                End If
                ' The upload entry uses the action Insert and the location as a second key, even
                ' when the box was empty and only the delete ran.
                Uploader_INS("Stock_Awal", "KodeBrg", txtKodeBrg.Text, "Insert", "Lokasi", cboLocation.Text)
            End With
            CEK_Stock()
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites name, category, unit, cost and price of the point row whose code equals txtKodeBrg.
    ''' HPP and Harga must parse as decimals: a blank or non-numeric box throws before the UPDATE,
    ''' so nothing is written or uploaded.
    ''' </summary>
    Sub UPDATE_Barang_Point()
        Try
            Dim cmd As New SqlCommand
            With cmd
                .Parameters.Clear()
                If txtKodeBaru.Text = "" Then .Parameters.AddWithValue("@Kode", txtKodeBrg.Text) Else .Parameters.AddWithValue("@Kode", txtKodeBaru.Text)
                .Parameters.AddWithValue("@Nama", txtNama.Text)
                .Parameters.AddWithValue("@Jenis", cboJenis.SelectedValue)
                .Parameters.AddWithValue("@Satuan", txtSatuan.Text)
                .Parameters.AddWithValue("@HPP", Convert.ToDecimal(txtHPP.Text))
                .Parameters.AddWithValue("@Harga", Convert.ToDecimal(txtHarga.Text))
                .Parameters.AddWithValue("@KodeLama", txtKodeBrg.Text)
                .CommandText = "UPDATE Barang_Point SET Nama=@Nama,Jenis=@Jenis,Satuan=@Satuan,HPP=@HPP,Harga=@Harga WHERE Kode=@KodeLama"
                ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            Uploader_INS("Barang_Point", "Kode", txtKodeBrg.Text, "Update", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Keeps one maximum-stock row per item by deleting before inserting. A blank box is first set
    ''' to 0 in the form itself, so both the saved maximum and the box afterwards show 0.
    ''' </summary>
    Sub SAVE_Stock_Max()
        If txtMax.Text = "" Then txtMax.Text = 0
        Try
            Dim cmd As New SqlCommand
            With cmd
                .Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
                ' @Max is added before the delete, which uses @KodeBrg alone. The INSERT
                ' relies on the table's column order of item code, then maximum.
                .Parameters.AddWithValue("@Max", Convert.ToDecimal(txtMax.Text))
                .CommandText = "DELETE FROM Barang_Stock_Max WHERE KodeBrg=@KodeBrg"
                ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "INSERT INTO Barang_Stock_Max VALUES (@KodeBrg,@Max)"
                ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            Uploader_INS("Barang_Stock_Max", "KodeBrg", txtKodeBrg.Text, "Insert", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the category combo from Jenis sorted by name. Unless the Usaha_Jasa setting is on, the
    ''' category with code 1000 is left out. SelectedIndex -1 leaves no category chosen after
    ''' binding.
    ''' </summary>
    Sub Populate_Jenis()
        Try
            Dim j As String
            If My.Settings.Usaha_Jasa Then
                j = "Select * From Jenis Order By NamaJenis ASC"
            Else
                j = "Select * From Jenis WHERE KodeJenis<>1000 Order By NamaJenis ASC"
            End If
            DTCreate(j, dtJenis)
            With cboJenis
                .DataSource = dtJenis
                .DisplayMember = "NamaJenis"
                .ValueMember = "KodeJenis"
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the table as comma-separated text: a header line of column names, then one line per
    ''' row. The path argument is replaced by the CSVPath field, so callers set CSVPath first.
    ''' Values are unquoted and DBNull becomes an empty field; with columns Kode, Nama, Harga and a
    ''' null Nama the line reads A01,,5000. A value that contains a comma would add a column, which
    ''' is why Export replaces commas in names first.
    ''' </summary>
    Sub CreateCSVFile(ByVal dt As DataTable, ByVal strFilePath As String)
        ' Create the CSV file to which grid data will be exported.
        strFilePath = CSVPath
        ' False overwrites any existing file instead of appending to it.
        Dim sw As New IO.StreamWriter(strFilePath, False)
        ' First we will write the headers.
        Dim iColCount As Integer = dt.Columns.Count
        For i As Integer = 0 To iColCount - 1
            sw.Write(dt.Columns(i))
            ' The separator goes only between columns, so no line ends with a comma.
            If i < iColCount - 1 Then
                sw.Write(",")
            End If
        Next
        sw.Write(sw.NewLine)
        ' Now write all the rows.
        For Each dr As DataRow In dt.Rows
            For i As Integer = 0 To iColCount - 1
                If Not Convert.IsDBNull(dr(i)) Then
                    sw.Write(dr(i).ToString)
                End If
                If i < iColCount - 1 Then
                    sw.Write(",")
                End If
            Next
            sw.Write(sw.NewLine)
        Next
        sw.Close()
    End Sub
    ''' <summary>
    ''' Exports Barang, Jenis and Barang_Stock_Max to one CSV and one XLS file each, under CSV and
    ''' Excel subfolders of the folder the user picks. Nothing happens if the dialog is cancelled.
    ''' </summary>
    Sub Export()
        Dim output As DialogResult = ExportFolder.ShowDialog()
        If output = DialogResult.OK Then
            Try
                If Not System.IO.Directory.Exists(ExportFolder.SelectedPath & "\CSV") Then
                    System.IO.Directory.CreateDirectory(ExportFolder.SelectedPath & "\CSV")
                End If
                If Not System.IO.Directory.Exists(ExportFolder.SelectedPath & "\Excel") Then
                    System.IO.Directory.CreateDirectory(ExportFolder.SelectedPath & "\Excel")
                End If
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            Dim m As New SqlCommand
            With m
                ' Commas in item and category names are replaced by dots in the database itself so
                ' the unquoted CSV lines keep their column count; the change remains after the
                ' export.
                .CommandText = "UPDATE Barang SET Nama=REPLACE(Nama, ',', '.');"
                Try : ExecuteNonQuerySafe(m, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True) : Catch ex As Exception : HandleError(ex, "N/A (Handled by Global)", "", True) : End Try
            End With
            With m
                .CommandText = "UPDATE Jenis SET NamaJenis=REPLACE(NamaJenis, ',', '.');"
                Try : ExecuteNonQuerySafe(m, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True) : Catch ex As Exception : HandleError(ex, "N/A (Handled by Global)", "", True) : End Try
            End With

            ' Each table is exported in its own Try, so a failure on one still lets the others
            ' run, and the success message is shown regardless. CSVPath and ExcelPath are shared
            ' fields that are overwritten for each table.
            Try
                Dim DT_Barang As New DataTable
                DTCreate("SELECT * FROM Barang", DT_Barang)
                Dim ds As New DataSet
                ds.Tables.Add(DT_Barang)
                CSVPath = ExportFolder.SelectedPath & "\CSV\Barang.csv"
                ExcelPath = ExportFolder.SelectedPath & "\Excel\Barang.xls"
                CreateCSVFile(DT_Barang, System.IO.Path.GetDirectoryName(CSVPath) & System.IO.Path.GetFileName(CSVPath))
                WriteXLSFile(ExcelPath, ds, "Barang")
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            Try
                Dim DT_Jenis As New DataTable
                DTCreate("SELECT * FROM Jenis", DT_Jenis)
                Dim ds As New DataSet
                ds.Tables.Add(DT_Jenis)
                CSVPath = ExportFolder.SelectedPath & "\CSV\Jenis.csv"
                ExcelPath = ExportFolder.SelectedPath & "\Excel\Jenis.xls"
                CreateCSVFile(DT_Jenis, System.IO.Path.GetDirectoryName(CSVPath) & System.IO.Path.GetFileName(CSVPath))
                WriteXLSFile(ExcelPath, ds, "Jenis")
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            Try
                Dim DT_Stok_Max As New DataTable
                DTCreate("SELECT * FROM Barang_Stock_Max", DT_Stok_Max)
                Dim ds As New DataSet
                ds.Tables.Add(DT_Stok_Max)
                CSVPath = ExportFolder.SelectedPath & "\CSV\Stock Max.csv"
                ExcelPath = ExportFolder.SelectedPath & "\Excel\Stock Max.xls"
                CreateCSVFile(DT_Stok_Max, System.IO.Path.GetDirectoryName(CSVPath) & System.IO.Path.GetFileName(CSVPath))
                WriteXLSFile(ExcelPath, ds, "Stock Max")
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            MsgBox("Export Data Sukses", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Moves every item whose code appears more than once out of Barang into Barang_Deleted, then
    ''' adds a primary key on Kode so codes must stay unique from then on.
    ''' </summary>
    Sub RemoveDuplikat()
        Dim a As Integer
        Dim cmd As New SqlCommand
        With cmd
            Try
                Application.DoEvents()
                ' Barang_Duplicate is emptied first so it holds only the current duplicated codes
                ' with their row counts.
                .CommandText = "DELETE FROM Barang_Duplicate"
                ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "INSERT INTO Barang_Duplicate SELECT Kode,Count(*) FROM Barang GROUP BY Kode HAVING Count(*) > 1"
                ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
        Try
            DTCreate("SELECT * From Barang_Duplicate", dtDuplicate)
            a = 0
            ' All rows with a duplicated code are copied and then deleted, so none of them stays
            ' in Barang. a sums the counts: a code with 3 rows and another with 2 give a = 5.
            For Each r As DataRow In dtDuplicate.Rows
                ' Application.DoEvents lets the form process pending messages between items,
                ' keeping it responsive during a long run.
                Application.DoEvents()
                With cmd
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Kode", r(0))
                    ' Copying before deleting keeps the rows in Barang_Deleted; SELECT * requires
                    ' both tables to have the same columns in the same order.
                    .CommandText = "INSERT INTO Barang_Deleted SELECT * FROM Barang WHERE Kode=@Kode"
                    ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    .CommandText = "DELETE FROM Barang Where Kode=@Kode"
                    ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    a += r(1)
                End With
            Next
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        Dim dr As New SqlCommand
        With dr
            ' The ALTER TABLE reaches the handler if the constraint already exists or duplicate
            ' codes are still present.
            .CommandText = "ALTER TABLE Barang ADD CONSTRAINT PK_Barang PRIMARY KEY (Kode)"
            Try
                ExecuteNonQuerySafe(dr, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
        ' The message reports a, the number of rows removed, which is 0 when no code repeats;
        ' btnDeleted is clicked only when a is above 0.
        MsgBox("Sukses Membersihkan " & a & " Entri Duplikat", MsgBoxStyle.Information)
        If a > 0 Then btnDeleted.PerformClick()
    End Sub

    ''' <summary>
    ''' Enter moves to the unit box only once a name has been typed.
    ''' </summary>
    Private Sub txtNama_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNama.KeyDown
        If e.KeyCode = Keys.Enter And txtNama.Text <> "" Then
            txtSatuan.Select()
        End If
    End Sub
    ''' <summary>
    ''' Enter looks up the typed category with CEK_Jenis. F5 opens the Jenis form as a child of
    ''' MDI_Parent with Status set to Input Barang.
    ''' </summary>
    Private Sub txtKodeJenis_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            CEK_Jenis()
        End If
        If e.KeyCode = Keys.F5 Then
            With Jenis
                .MdiParent = MDI_Parent
                .Status = "Input Barang"
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Enter on a filled unit box sets a blank txtSatuan_G to 0, then moves to txtIndikasi when the
    ''' Apotek setting is on, otherwise to txtHPP.
    ''' </summary>
    Private Sub txtSatuan_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSatuan.KeyDown
        If e.KeyCode = Keys.Enter And txtSatuan.Text <> "" Then
            If txtSatuan_G.Text = "" Then txtSatuan_G.Text = 0
            If My.Settings.Apotek Then
                txtIndikasi.Select()
            Else
                txtHPP.Select()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The condition tests txtSatuan, not txtIndikasi, so Enter moves on even when the indication
    ''' box is empty.
    ''' </summary>
    Private Sub txtIndikasi_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIndikasi.KeyDown
        If e.KeyCode = Keys.Enter And txtSatuan.Text <> "" Then
            txtHPP.Select()
        End If
    End Sub

    ''' <summary>
    ''' When txtHPP is disabled, focus skips straight to the price box.
    ''' </summary>
    Private Sub txtSatuan_G_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSatuan_G.KeyDown
        If e.KeyCode = Keys.Enter And txtSatuan_G.Text <> "" Then
            If txtHPP.Enabled Then
                txtHPP.Select()
            Else
                txtHarga.Select()
            End If
        End If
    End Sub
End Class
