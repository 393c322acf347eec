' Shows the Jenis table in the grid DGX and serves two roles, chosen by Status before the form
' loads. In "Input Barang" and "Sales Jenis" it is a picker: typing filters the grid and choosing
' a row passes its code back to Barang or Sales_Jenis, then closes. In any other mode it manages
' the table: inserting, updating, deleting, bulk importing from CSV or Excel, and recoding a Jenis
' across the tables that use it. Every grid reload follows the same order: a caller sets
' strSQLJenis, SELECT_Jenis fills dtJenis, DGX_Jenis binds it, and FORMAT_DGX styles the two
' columns that binding created.
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.IO
Public Class Jenis
    Public Status As String '1. Sales Jenis, 2. Input Barang, 3. Kelola Jenis 
    ''' <summary>
    ''' strSQLJenis is shared query text that each caller overwrites just before SELECT_Jenis.
    ''' strSQLInsertJenis is set by btnSave_Click before INSERT_Jenis runs it.
    ''' </summary>
    Dim strSQLInsertJenis, strSQLJenis As String
    Dim cmdJenis As SqlCommand
    Dim daJenis As SqlDataAdapter
    Dim drJenis As SqlDataReader
    ''' <summary>
    ''' One DataTable is refilled for every query. It backs both the grid and, after CEK_Jenis, the
    ''' txtNama binding.
    ''' </summary>
    Dim dtJenis As New DataTable
    Dim dvJenis As DataView
    ''' <summary>
    ''' Resets the form to its starting state. "Kelola Jenis" always hides the code held in
    ''' My.Settings.Jasa. Other modes hide it unless My.Settings.Usaha_Jasa is set. Save and Delete
    ''' stay hidden until a row is chosen or checked.
    ''' </summary>
    Sub FIRST_LOAD()
        txtKode.Select()

        If Status = "Kelola Jenis" Then
            strSQLJenis = "Select * From Jenis Where KodeJenis<> " & My.Settings.Jasa & " Order By KodeJenis"
        Else
            If My.Settings.Usaha_Jasa Then
                strSQLJenis = "Select * From Jenis Order By KodeJenis"
            Else
                strSQLJenis = "Select * From Jenis Where KodeJenis<> " & My.Settings.Jasa & " Order By KodeJenis"
            End If

        End If

        SELECT_Jenis()
        DGX_Jenis()
        FORMAT_DGX()
        btnSave.Text = "Simpan"
        btnSave.Visible = False
        btnDelete.Visible = False

        ' Picker modes search by name first, and manage mode starts at the code box.
        If Status = "Input Barang" Or Status = "Sales Jenis" Then
            txtNama.Select()
        Else
            txtKode.Select()
        End If
    End Sub
    ''' <summary>
    ''' Any failure from DTCreate goes to HandleError, and the grid keeps whatever dtJenis already
    ''' held.
    ''' </summary>
    Sub SELECT_Jenis()
        Try
            DTCreate(strSQLJenis, dtJenis)
        Catch ex As Exception : HandleError(ex, "N/A (Handled by Global)", "", True) : End Try
    End Sub
    Sub DGX_Jenis()
        With DGX
            .DataSource = dtJenis
        End With
    End Sub
    ''' <summary>
    ''' Picker-mode handoff. Column 0 of the current row is the code. "Sales Jenis" writes it into
    ''' Sales_Jenis and has that form check it; every other Status, including "Input Barang", sets
    ''' Barang's combo value and calls Barang.CEK_Jenis. The form then closes.
    ''' </summary>
    Sub GET_KODE()
        If Status = "Sales Jenis" Then
            With Sales_Jenis
                .txtKodeJenis.Text = DGX.Item(0, DGX.CurrentRow.Index).Value()
                .CEK_JENIS()
            End With
        Else
            Barang.cboJenis.SelectedValue = DGX.Item(0, DGX.CurrentRow.Index).Value()
            Barang.CEK_Jenis()
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Must run after DGX_Jenis, because it addresses Columns(0) and Columns(1), which exist only
    ''' once dtJenis is bound. The alternating row color reads Me.BackColor, so the Load handler
    ''' sets that color before calling FIRST_LOAD.
    ''' </summary>
    Sub FORMAT_DGX()
        With DGX
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .AllowUserToAddRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor

            .Columns(0).Width = 50
            .Columns(0).HeaderText = "Kode"

            .Columns(1).Width = 280
            .Columns(1).HeaderText = "Nama"

        End With
    End Sub
    ''' <summary>
    ''' Manage-mode row load. Setting txtKode.Text fires txtKode_TextChanged, which refilters the
    ''' grid to codes containing that value. The buttons then switch to Update and Delete for that
    ''' row.
    ''' </summary>
    Sub DGX_to_TEXT()
        txtKode.Text = DGX.Item(0, DGX.CurrentRow.Index).Value()
        txtNama.Text = DGX.Item(1, DGX.CurrentRow.Index).Value()
        btnSave.Text = "Update"
        btnSave.Visible = True
        btnDelete.Visible = True
    End Sub
    ''' <summary>
    ''' A TextBox accepts only one binding per property, so the old binding must be removed before
    ''' CEK_Jenis adds a new one on "Text".
    ''' </summary>
    Sub CLEAR_Binding()
        txtKode.DataBindings.Clear()
        txtNama.DataBindings.Clear()
    End Sub
    ''' <summary>
    ''' Exact-code lookup, run on Enter in txtKode in manage mode. If a row matches, txtNama is
    ''' bound to its NamaJenis and Save becomes "Update". If none matches, Save stays "Simpan", so
    ''' the next save inserts the typed code.
    ''' </summary>
    Sub CEK_Jenis()
        strSQLJenis = "SELECT * FROM Jenis WHERE KodeJenis='" & Replace(txtKode.Text, "'", "''") & "'"
        SELECT_Jenis()
        If dtJenis.Rows.Count > 0 Then
            CLEAR_Binding()
            txtNama.DataBindings.Add("Text", dtJenis, "NamaJenis")
            btnSave.Visible = True : btnSave.Text = "Update"
            btnDelete.Visible = True
        Else
            btnSave.Visible = True
            btnSave.Text = "Simpan"
        End If
        txtNama.Select()
    End Sub
    Sub INSERT_Jenis()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = strSQLInsertJenis
            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", txtKode.Text)
            .Parameters.AddWithValue("@Nama", txtNama.Text)
            Try
                ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Uploader_INS("Jenis", "KodeJenis", txtKode.Text, "Insert", "", "")
            Catch ex As Exception : HandleError(ex, "N/A (Handled by Global)", "", True) : End Try
        End With
    End Sub
    ''' <summary>
    ''' Emptying txtKode fires its TextChanged handler. The pattern '%%' then matches every code, so
    ''' the grid shows all rows again.
    ''' </summary>
    Sub CLEAR_TEXT()
        txtKode.Text = ""
        txtNama.Text = ""
        txtKodeBaru.Text = ""
    End Sub
    ''' <summary>
    ''' Code "1000" is refused with a message. Any other code is deleted only after OK is pressed in
    ''' the confirmation box.
    ''' </summary>
    Sub DEL_Jenis()
        If txtKode.Text = "1000" Then
            MsgBox("Ini adalah Kode Standard untuk jasa. Kode Jenis ini tidak dapat dihapus.", vbExclamation)
        Else
            Msg = MsgBox("Hapus " & txtKode.Text & "  '" & txtNama.Text & "'..?", vbOKCancel, "Konfirm")
            If Msg = vbOK Then
                Dim cmd As New SqlCommand
                With cmd
                    .CommandText = "DELETE FROM Jenis WHERE KodeJenis=@Kode"
                    .Parameters.AddWithValue("@Kode", txtKode.Text)
                    Try
                        ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                        Uploader_INS("Jenis", "KodeJenis", txtKode.Text, "Delete", "", "")
                    Catch ex As Exception : HandleError(ex, "N/A (Handled by Global)", "", True) : End Try

                End With

                ' These steps sit outside the Try, so the form and Barang's Jenis list reload even
                ' when the delete raised an error.
                CLEAR_TEXT()
                FIRST_LOAD()
                Barang.Populate_Jenis()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Caps the height to the MDI parent's height minus the ribbon, the status strip and 30. For
    ''' example, a parent of 800 with a 150 ribbon and a 25 strip gives a cap of 595. Style values
    ''' outside 0 to 9 keep the designer color, and unknown theme names keep the current background
    ''' image.
    ''' </summary>
    Private Sub Find_Jenis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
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
        If My.Settings.Theme = "Silver" Then
            Me.BackgroundImage = My.Resources.Silver
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            Me.BackgroundImage = My.Resources.Light_Blue
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            Me.BackgroundImage = My.Resources.Green_Doted
            Me.BackgroundImageLayout = ImageLayout.Tile
        ElseIf My.Settings.Theme = "Pink" Then
            Me.BackgroundImage = My.Resources.Pink
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Yellow" Then
            Me.BackgroundImage = My.Resources.Yellow
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Violet" Then
            Me.BackgroundImage = My.Resources.Violet
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "None" Then
            Me.BackgroundImage = Nothing
        End If
        ' Runs last, so the opener has already set Status and the back color is ready for
        ' FORMAT_DGX.
        FIRST_LOAD()
    End Sub
    ''' <summary>
    ''' In picker modes, Enter or Down moves to the grid to make a choice. In manage mode, Enter
    ''' moves to Save only when a name has been typed.
    ''' </summary>
    Private Sub txtNama_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNama.KeyDown
        If Status = "Input Barang" Or Status = "Sales Jenis" Then
            If e.KeyCode = Keys.Enter Then DGX.Focus()
            If e.KeyCode = Keys.Down Then DGX.Focus()
        Else
            If e.KeyCode = Keys.Enter And txtNama.Text <> "" Then btnSave.Focus()
        End If
    End Sub

    Private Sub txtNama_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNama.KeyPress
        ' Blocks the apostrophe from being typed into the name.
        e.Handled = "'".Contains(e.KeyChar.ToString)
    End Sub

    ''' <summary>
    ''' Name filtering runs only in picker modes. In manage mode, txtNama changes, including those
    ''' made by its binding, leave the grid alone.
    ''' </summary>
    Private Sub txtNama_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNama.TextChanged
        If Status = "Input Barang" Or Status = "Sales Jenis" Then
            strSQLJenis = "Select * From Jenis Where NamaJenis Like '%" & Replace(txtNama.Text, "'", "''") & "%' Order By KodeJenis"
            SELECT_Jenis()
            DGX_Jenis()
            FORMAT_DGX()
        End If
    End Sub


    Private Sub DGX_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        If Status = "Input Barang" Or Status = "Sales Jenis" Then
            GET_KODE()
        Else
            DGX_to_TEXT()

        End If

    End Sub

    Private Sub DGX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
        ' A search that found nothing leaves no current row to pick or load.
        If e.KeyCode = Keys.Enter And DGX.CurrentRow IsNot Nothing Then
            If Status = "Input Barang" Or Status = "Sales Jenis" Then
                GET_KODE()
            Else
                DGX_to_TEXT()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The button text decides the statement: "Simpan" inserts, and "Update" rewrites the name of
    ''' the row with that code. Either way the form clears and Barang's Jenis list is rebuilt.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If btnSave.Text = "Simpan" Then
            strSQLInsertJenis = "INSERT INTO Jenis (KodeJenis,NamaJenis) VALUES(@Kode,@Nama)"
            INSERT_Jenis()
        ElseIf btnSave.Text = "Update" Then
            strSQLInsertJenis = "UPDATE Jenis SET KodeJenis=@Kode,NamaJenis=@Nama Where KodeJenis=@Kode"
            INSERT_Jenis()
        End If
        CLEAR_TEXT()
        txtKode.Select()
        Barang.Populate_Jenis()
    End Sub

    Private Sub txtKode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKode.KeyDown
        If Status = "Input Barang" Or Status = "Sales Jenis" Then
            If e.KeyCode = Keys.Enter Then DGX.Focus()
            If e.KeyCode = Keys.Down Then DGX.Focus()
        Else
            If e.KeyCode = Keys.Enter Then CEK_Jenis()
        End If
    End Sub

    ''' <summary>
    ''' Shared by txtKode and txtKodeBaru. Only digits, '.' and backspace (code 8) get through, and
    ''' any other key is replaced by ChrW(0) so it never reaches the box.
    ''' </summary>
    Private Sub txtKode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKode.KeyPress, txtKodeBaru.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 Then
            If Not Asc(e.KeyChar) = 8 Then e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Runs in every mode, so any edit to the code, including CLEAR_TEXT and DGX_to_TEXT, refilters
    ''' the grid by substring. With "12", for example, the pattern is '%12%'.
    ''' </summary>
    Private Sub txtKode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKode.TextChanged
        strSQLJenis = "Select * From Jenis Where KodeJenis Like '%" & Replace(txtKode.Text, "'", "''") & "%' Order By KodeJenis"
        SELECT_Jenis()
        DGX_Jenis()
        FORMAT_DGX()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DEL_Jenis()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnImport_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnImport.MouseClick
        ' Opens the import menu at the click point, relative to the button.
        ContextMenuImport.Show(btnImport, e.Location)
    End Sub

    ''' <summary>
    ''' CSV import only adds codes not already in Jenis. Existing rows are kept unchanged.
    ''' </summary>
    Private Sub ImportFromCSVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportFromCSVToolStripMenuItem.Click
        If CSVImport.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Try
                Dim cmd As New SqlCommand
                With cmd
                    .CommandText = "DELETE FROM Jenis_Temp"
                    ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            Catch ex As Exception : HandleError(ex, "N/A (Handled by Global)", "", True) : End Try
            Try
                Dim cmd As New SqlCommand
                With cmd
                    ' FIRSTROW = 2 skips the header line. The path is resolved by the SQL Server
                    ' process, so the file must be reachable from the database server. Apostrophes
                    ' are doubled so they stay inside the SQL string literal.
                    .CommandText = "BULK INSERT Jenis_Temp FROM '" & Replace(Path.GetDirectoryName(CSVImport.FileName) & "\" & CSVImport.SafeFileName, "'", "''") & "' WITH (FIRSTROW = 2, FIELDTERMINATOR = ',',  ROWTERMINATOR = '\n',KEEPNULLS)"
                    ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            Catch ex As Exception : HandleError(ex, "N/A (Handled by Global)", "", True) : End Try
            Dim countOld As Integer = 0
            Dim countNew As Integer = 0
            Try
                Dim cmd As New SqlCommand
                With cmd
                    ' Despite its name, countOld counts staged rows whose code is not yet in
                    ' Jenis, meaning the rows that will be inserted. It is taken before the
                    ' insert, so it stays valid afterwards.
                    .CommandText = "SELECT Count(KodeJenis) FROM Jenis_Temp WHERE NOT EXISTS(SELECT KodeJenis FROM Jenis WHERE Jenis.KodeJenis = Jenis_Temp.KodeJenis)"
                    Reader = ExecuteReaderSafe(cmd)
                    If Reader.Read Then
                        countOld = Reader.GetValue(0)
                    End If
                End With
            Catch ex As Exception : HandleError(ex, "N/A (Handled by Global)", "", True) : End Try
            Try
                Dim cmd As New SqlCommand
                With cmd
                    .CommandText = "SELECT Count(KodeJenis) FROM Jenis_Temp"
                    Reader = ExecuteReaderSafe(cmd)
                    If Reader.Read Then
                        ' countNew is the remainder, the staged codes that already exist. For
                        ' example, 10 staged rows of which 7 are new give countOld 7 and countNew
                        ' 3.
                        countNew = Reader.GetValue(0) - countOld
                    End If
                End With
            Catch ex As Exception : HandleError(ex, "N/A (Handled by Global)", "", True) : End Try
            Try
                Dim cmd As New SqlCommand
                With cmd
                    .CommandText = "INSERT INTO Jenis SELECT * FROM Jenis_Temp WHERE NOT EXISTS(SELECT KodeJenis FROM Jenis WHERE Jenis.KodeJenis = Jenis_Temp.KodeJenis)"
                    ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    ' With 7 new and 3 duplicates, the first message reports both. With only
                    ' duplicates, the critical message appears. Any other case, including an empty
                    ' file where both counts are 0, shows the success message with countOld.
                    If countNew > 0 And countOld > 0 Then
                        MsgBox("Sukses Import " & countOld & " Unique Entri, Dengan Gagal Import " & countNew & " Entri Duplikat", vbExclamation)
                    ElseIf countNew > 0 And countOld <= 0 Then
                        MsgBox("Gagal Import " & countNew & " Entri Duplikat", vbCritical)
                    Else
                        MsgBox("Sukses Import " & countOld & " Unique Entri", vbInformation)
                    End If

                End With
            Catch ex As Exception : HandleError(ex, "N/A (Handled by Global)", "", True) : End Try
        End If
    End Sub

    ''' <summary>
    ''' Excel import replaces matching codes instead of skipping them. It reads a sheet named Jenis
    ''' through the ACE OLE DB provider and stages the rows in Jenis_Temp.
    ''' </summary>
    Private Sub ImportFromExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportFromExcelToolStripMenuItem.Click
        If ImportFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Try
                Dim cmd As New SqlCommand
                With cmd
                    .CommandText = "DELETE FROM Jenis_Temp"
                    ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            Catch ex As Exception : HandleError(ex, "N/A (Handled by Global)", "", True) : End Try
            Try
                Dim cmd As New SqlCommand
                With cmd
                    ' HDR=YES treats the first row as column names, and IMEX=1 reads mixed-type
                    ' columns as text.
                    OleDB = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
                    cmdExcel = New OleDb.OleDbDataAdapter("SELECT * FROM [Jenis$]", OleDB)
                    cmdExcel.TableMappings.Add("Table", "Temp_Excel")
                    DsExcel = New DataSet
                    cmdExcel.Fill(DsExcel)
                    DtExcel = DsExcel.Tables("Temp_Excel")
                    If DtExcel.Rows.Count > 0 Then
                        ' Without column mappings, SqlBulkCopy matches columns by position, so the
                        ' sheet's column order must follow Jenis_Temp. An empty sheet copies
                        ' nothing, and the later steps then report 0.
                        Using s As New SqlClient.SqlBulkCopy(CNStr)
                            s.DestinationTableName = "Jenis_Temp"
                            s.BatchSize = 10000
                            s.WriteToServer(DtExcel)
                        End Using
                    End If
                    OleDB.Close()

                End With
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                ' A workbook that cannot be read stops the import before any Jenis row is deleted.
                Exit Sub
            End Try
            Dim trans As SqlTransaction = Nothing
            Try
                Dim cmd As New SqlCommand
                With cmd
                    ' Existing rows whose code appears in the Excel file are removed first, so the
                    ' insert below replaces their names with the file's. This is unlike the CSV
                    ' import, which keeps existing rows. The delete, the count and the insert share
                    ' one transaction, so a failed insert leaves Jenis as it was.
                    .CommandText = "Delete Jenis From Jenis Inner Join Jenis_Temp on Jenis.KodeJenis = Jenis_temp.KodeJenis"
                    .Connection = GlobalVariable.CONN.Open
                    trans = .Connection.BeginTransaction()
                    .Transaction = trans
                    .ExecuteNonQuery()
                End With
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                If trans IsNot Nothing Then trans.Dispose()
                Exit Sub
            End Try
            Dim countNew As Integer = 0
            Try
                Dim cmd As New SqlCommand
                With cmd
                    .CommandText = "SELECT Count(KodeJenis) FROM Jenis_Temp WHERE NOT EXISTS(SELECT KodeJenis FROM Jenis WHERE Jenis.KodeJenis = Jenis_Temp.KodeJenis)"
                    ' A connection with an open local transaction needs each command enlisted in
                    ' it. So the count reuses the transaction's connection and the transaction
                    ' itself.
                    .Connection = trans.Connection : .Transaction = trans
                    Reader = .ExecuteReader()
                    If Reader.Read Then
                        ' The matching rows were just deleted, so this counts every staged code.
                        ' For example, with Jenis holding A and B and the file holding B and C, B
                        ' is deleted, the count is 2, and both are inserted.
                        countNew = Reader.GetValue(0)
                    End If
                    ' The reader must close before the insert can run on the same connection.
                    Reader.Close()
                End With
            Catch ex As Exception : HandleError(ex, "N/A (Handled by Global)", "", True) : End Try
            Try
                Dim cmd As New SqlCommand
                With cmd
                    .CommandText = "INSERT INTO Jenis SELECT * FROM Jenis_Temp WHERE NOT EXISTS(SELECT KodeJenis FROM Jenis WHERE Jenis.KodeJenis = Jenis_Temp.KodeJenis)"
                    .Connection = trans.Connection : .Transaction = trans
                    .ExecuteNonQuery()
                    ' Commit comes only after the insert succeeds, and the success message comes
                    ' only after the commit.
                    trans.Commit()
                    MsgBox("Sukses Menggantikan " & countNew & " Entri", vbInformation)
                End With
            Catch ex As Exception : HandleError(ex, "N/A (Handled by Global)", "", True)
            Finally
                ' Rolls back what a failed insert left uncommitted.
                trans.Dispose()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Recodes a Jenis. It does nothing when the old and new codes are equal, and it refuses a new
    ''' code that already exists.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' An empty new code would recode the Jenis and every table that uses it to "".
        If txtKode.Text = "" Or txtKodeBaru.Text = "" Then
            Exit Sub
        End If
        If txtKode.Text = txtKodeBaru.Text Then
            Exit Sub
        End If
        Try
            Dim cmd As New SqlCommand
            With cmd
                .CommandText = "SELECT * FROM Jenis WHERE KodeJenis=@KodeBaru"
                .Parameters.AddWithValue("@KodeBaru", txtKodeBaru.Text)
                Reader = ExecuteReaderSafe(cmd)
                If Reader.Read() Then
                    MsgBox("Kode Baru Sudah Ada, Mohon Periksa Kembali.", vbExclamation)
                Else
                    ' One command is reused for all eight updates. The parameters stay the same
                    ' and only CommandText changes. The Jenis row is renamed first, then each
                    ' table that stores the code in its Jenis column.
                    Dim cmdUpdate As New SqlCommand
                    With cmdUpdate
                        .Parameters.AddWithValue("@KodeBaru", txtKodeBaru.Text)
                        .Parameters.AddWithValue("@Kode", txtKode.Text)
                        .CommandText = "UPDATE Jenis SET KodeJenis=@KodeBaru WHERE KodeJenis=@Kode"
                        ExecuteNonQuerySafe(cmdUpdate, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                        .CommandText = "UPDATE Barang SET Jenis=@KodeBaru WHERE Jenis=@Kode"
                        ExecuteNonQuerySafe(cmdUpdate, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                        .CommandText = "UPDATE Barang_Deleted SET Jenis=@KodeBaru WHERE Jenis=@Kode"
                        ExecuteNonQuerySafe(cmdUpdate, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                        .CommandText = "UPDATE Barang_Point SET Jenis=@KodeBaru WHERE Jenis=@Kode"
                        ExecuteNonQuerySafe(cmdUpdate, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                        .CommandText = "UPDATE JualDetail SET Jenis=@KodeBaru WHERE Jenis=@Kode"
                        ExecuteNonQuerySafe(cmdUpdate, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                        .CommandText = "UPDATE JualDetailTemp SET Jenis=@KodeBaru WHERE Jenis=@Kode"
                        ExecuteNonQuerySafe(cmdUpdate, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                        .CommandText = "UPDATE JualDetailOrder SET Jenis=@KodeBaru WHERE Jenis=@Kode"
                        ExecuteNonQuerySafe(cmdUpdate, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                        .CommandText = "UPDATE PendingDetail SET Jenis=@KodeBaru WHERE Jenis=@Kode"
                        ExecuteNonQuerySafe(cmdUpdate, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    End With
                    ' FIRST_LOAD reloads the grid so it shows the new code.
                    MsgBox("Sukses", vbInformation)
                    CLEAR_TEXT()
                    FIRST_LOAD()
                End If
            End With
        Catch ex As Exception : HandleError(ex, "N/A (Handled by Global)", "", True) : End Try
    End Sub
End Class
