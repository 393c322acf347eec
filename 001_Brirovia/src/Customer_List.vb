' Shows the customer master list in a grid and acts as the hub for customer tasks such as editing,
' reports, Excel export and online sync. On load, SELECT_Customer fills dtCustomer from
' strSQLCustomer, and SHOW_DATA wraps it in a DataView filtered by the shared Filter string.
' SHOW_DATA then binds the grid, formats its columns and totals the Saldo and Point of the rows
' shown. The name and code search boxes rebuild Filter on each change and call SHOW_DATA again.
' Sync copies the loaded table and sends each row online from a BackgroundWorker, which
' FormClosing cancels if it is still running.
Imports DevComponents.DotNetBar
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Data.SqlClient

Public Class Customer_List
    ''' <summary>
    ''' Must run after dtCustomer is loaded and Filter is set. The view is rebuilt on each call,
    ''' sorted by Kode, and excludes deleted rows. Formatting runs before the sum so the grid has no
    ''' placeholder new row when SUM_DB counts rows.
    ''' </summary>
    Private Sub SHOW_DATA()
        dvCustomer = New DataView(dtCustomer, Filter, "Kode ASC", DataViewRowState.CurrentRows)
        DGX_Customer()
        FORMAT_DGX()
        SUM_DB()
    End Sub
    Public Sub SELECT_Customer()
        Try
            ' Any failure goes to the global error handler, and dtCustomer keeps whatever it held
            ' before.
            DTCreate(strSQLCustomer, dtCustomer)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Public Sub DGX_Customer()
        With DGX
            .DataSource = dvCustomer
        End With
    End Sub
    ''' <summary>
    ''' Totals only the rows currently visible in the grid, so the totals follow the active search
    ''' filter rather than the whole table.
    ''' </summary>
    Public Sub SUM_DB()
        Try
            Dim Saldo_Tot As Double = 0
            Dim Point_Tot As Double = 0
            Dim intCount As Integer
            For intCount = 0 To DGX.RowCount - 1
                Saldo_Tot = Saldo_Tot + Convert.ToDecimal(DGX.Rows(intCount).Cells("Saldo").Value)
                Point_Tot = Point_Tot + Convert.ToDecimal(DGX.Rows(intCount).Cells("Point").Value)
            Next

            ' The "0" keeps at least one integer digit, so 1234.5 shows as "1,234.5" and a zero
            ' total shows as "0".
            txtSaldo.Text = Format(Convert.ToDecimal(Saldo_Tot), "###,##0.##")
            txtPoint.Text = Format(Convert.ToDecimal(Point_Tot), "###,##0.##")
        Catch ex As Exception
            ' A value that cannot be converted, or a missing Saldo or Point column, drops both
            ' totals to zero instead of showing a partial sum.
            txtSaldo.Text = 0
            txtPoint.Text = 0
        End Try
    End Sub
    Public Sub FORMAT_DGX()
        With DGX
            ' Cells can only change from code, so double-clicking a row opens the customer form
            ' rather than editing the cell.
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .AllowUserToAddRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .Columns("Kode").Width = 80
            .Columns("Nama").Width = 190
            .Columns("Alamat").Width = 190
            ' Hidden columns stay in the DataView, so filters and code can still reach them. Every
            ' name used here must exist in Customer_Detail, or the indexer fails.
            .Columns("Region").Visible = False
            .Columns("Telepon").Width = 80
            .Columns("SaldoAwal").Visible = False
            .Columns("Jual").Visible = False
            .Columns("Discount").Visible = False
            .Columns("Bayar").Visible = False
            .Columns("Sisa").Visible = False
            .Columns("Bayar_Piutang").Visible = False
            With .Columns("Saldo")
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###.##"
            End With
            With .Columns("Point")
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###.##"
            End With
            .Columns("Expired").Width = 70

            .Columns("Grosir").Visible = False
            .Columns("NPWP").Visible = False
            With .Columns("Limit")
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###.##"
            End With
            With .Columns("Sisa_Limit")
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###.##"
            End With
            .Columns("Joined").Visible = False
            With .Columns("Conversion")
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###.##"
            End With

        End With
    End Sub
    Private Sub Customer_List_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' CancelAsync only sets a request. The worker stops before its next row, so a row it is
        ' already sending still completes.
        If Me.BackgroundInsert.IsBusy Then
            ' Stop the backgroundworker if it's still running...
            If Me.BackgroundInsert.WorkerSupportsCancellation Then
                ' Stops the backgroundworker.
                Me.BackgroundInsert.CancelAsync()
            End If
        End If
    End Sub

    Private Sub Find_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Caps the form height to the MDI parent's height minus its ribbon, its status strip and a
        ' 30-pixel margin. For example, a parent 800 high with a 150-high ribbon and a 22-high
        ' status strip caps the form at 598. The width is left unchanged.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New System.Drawing.Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        ' Style values 0 through 9 each pick a back colour matching the style. Any other value
        ' leaves the designer colour in place.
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

        ' A theme name matching none of these branches leaves the designer background image as it
        ' is.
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

        txtCariNama.Select()
        strSQLCustomer = "Select * From Customer_Detail Where Kode<>'000' Order By Kode"
        ' Lets the form paint before the query blocks the UI thread.
        System.Windows.Forms.Application.DoEvents()
        ' The data must be loaded and Filter built before SHOW_DATA, because the view is built
        ' from both.
        SELECT_Customer()
        ' Single quotes and the Like wildcard characters are escaped for the RowFilter expression,
        ' so a % or * typed by the user matches literally.
        Filter = "Nama Like '%" + EscapeLike(txtCariNama.Text.Replace("'", "''")) + "%' And Kode<>'000'"
        SHOW_DATA()

        ' The sync, progress and download controls appear only when the online database setting
        ' holds an http address.
        If My.Settings.Online_Database.Contains("http://") Then
            btnSync.Visible = True
            PB.Visible = True
            btnDownload.Visible = True
        Else
            btnSync.Visible = False
            PB.Visible = False
            btnDownload.Visible = False

        End If
    End Sub

    Private Sub txtCariNama_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCariNama.KeyDown
        ' Enter reapplies the same filter that TextChanged already applies on each edit. Down
        ' moves focus into the grid, and Escape or End closes the form.
        If e.KeyCode = Keys.Enter Then
            Filter = "Nama Like '%" + EscapeLike(txtCariNama.Text.Replace("'", "''")) + "%' And Kode<>'000'"
            SHOW_DATA()
        End If
        If e.KeyCode = Keys.Down Then DGX.Focus()
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.End Then Me.Close()
    End Sub

    Private Sub txtCariNama_TextChanged(sender As Object, e As EventArgs) Handles txtCariNama.TextChanged
        ' Runs on every keystroke, so each edit rebuilds the view, rebinds the grid and recomputes
        ' the totals.
        Filter = "Nama Like '%" + EscapeLike(txtCariNama.Text.Replace("'", "''")) + "%' And Kode<>'000'"
        SHOW_DATA()
    End Sub

    Private Sub txtCariKode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCariKode.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Only single quotes are doubled here. The text is not passed through EscapeLike, so %
            ' or * typed in the code box keep their pattern meaning.
            Filter = "Kode Like '%" + txtCariKode.Text.Replace("'", "''") + "%' And Kode<>'000'"
            SHOW_DATA()
        End If
        If e.KeyCode = Keys.Down Then DGX.Focus()
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.End Then Me.Close()
    End Sub

    Private Sub txtCariKode_TextChanged(sender As Object, e As EventArgs) Handles txtCariKode.TextChanged
        Filter = "Kode Like '%" + txtCariKode.Text.Replace("'", "''") + "%' And Kode<>'000'"
        SHOW_DATA()
    End Sub

    ''' <summary>
    ''' The RowFilter expression shared by the search handlers and SHOW_DATA. Every filter built
    ''' here also excludes customer code '000'.
    ''' </summary>
    Dim Filter As String
    ''' <summary>
    ''' Counts rows handed to the worker. The progress bar itself advances through ProgressChanged,
    ''' not through this value.
    ''' </summary>
    Dim Progress As Integer = 0
    ''' <summary>
    ''' Holds the code of the selected customer, set just before the sales or receivables list opens
    ''' in "From List Customer" mode.
    ''' </summary>
    Public Kode_C As String

    Private Sub btnNew_Click(sender As System.Object, e As System.EventArgs) Handles btnNew.Click
        With Customer
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Reloads the table and rebinds the existing dvCustomer instead of calling SHOW_DATA, so the
    ''' view is not rebuilt with the current Filter.
    ''' </summary>
    Private Sub btnPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        strSQLCustomer = "Select * From Customer_Detail Where Kode<>'000' Order By Kode"
        strSQLSumCustomer = "Select Sum(Saldo),SUM(Point) From Customer_Detail Where Kode<>'000'"
        System.Windows.Forms.Application.DoEvents()
        SELECT_Customer()
        DGX_Customer()
        FORMAT_DGX()
        SUM_DB()
    End Sub

    Private Sub DGX_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        ' Column index 0 of the current row is taken as the customer code. The form is shown
        ' before the code is filled in and CEK_Customer is called.
        If DGX.RowCount > 0 Then
            With Customer
                .MdiParent = MDI_Parent
                .Show()
                .Focus()
                .txtKode.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
                .CEK_Customer()
            End With

        End If
    End Sub

    Private Sub DGX_MouseDown(sender As Object, e As MouseEventArgs) Handles DGX.MouseDown
        ' The context menu opens only when rows exist. Its item handlers read DGX.CurrentRow
        ' without a guard of their own.
        If DGX.RowCount > 0 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ContextMenu.Show(DGX, e.Location)
            End If

        End If
    End Sub

    Private Sub EditDataToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EditDataToolStripMenuItem1.Click
        With Customer
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .txtKode.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
            .CEK_Customer()
        End With
    End Sub

    Private Sub TampilkanPembayaranPiutangToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TampilkanPembayaranPiutangToolStripMenuItem1.Click
        Kode_C = DGX.Item(0, DGX.CurrentRow.Index).Value
        With Piutang_List
            .MdiParent = MDI_Parent
            .Piutang_State = "From List Customer"
            .Show()
            .Focus()
            .btnRefresh.PerformClick()
        End With
    End Sub

    Private Sub TampilkanPenjualanToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TampilkanPenjualanToolStripMenuItem1.Click
        Kode_C = DGX.Item(0, DGX.CurrentRow.Index).Value
        With Sales_List
            .Sales_List_State = "From List Customer"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        ' ReportType is set before the report form opens, and the start date defaults to the first
        ' day of the current month.
        ReportType = "Customers"
        With Reports
            .MdiParent = MDI_Parent
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            .dtDari.Value = GetFirstDayOfMonth(DateTime.Today.Date)
        End With
    End Sub

    Private Sub CetakDetailCustomerIniToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CetakDetailCustomerIniToolStripMenuItem.Click
        ReportType = "Customers_Detail"
        With Reports
            ' The code is written before the report form is shown, so it is already in place when
            ' the form appears.
            .txtKode.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
            .MdiParent = MDI_Parent
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            .dtDari.Value = GetFirstDayOfMonth(DateTime.Today.Date)
        End With
    End Sub

    Private Sub AddToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AddToolStripMenuItem.Click
        btnNew.PerformClick()
    End Sub

    Private Sub AddEditSpecialPriceToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AddEditSpecialPriceToolStripMenuItem.Click
        With CSP
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .txtKode.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
            .CEK_Customer()
        End With
    End Sub


    Private Sub btnExport_Click(sender As System.Object, e As System.EventArgs) Handles btnExport.Click
        Dim Dr As DialogResult = ExportFolder.ShowDialog()
        If Dr = Windows.Forms.DialogResult.OK Then
            Dim excmd As New System.Data.SqlClient.SqlCommand
            Try
                With excmd
                    ' These updates rewrite commas in the stored Customer rows themselves, not
                    ' just in the export: commas in Nama and Region become dots, and commas in
                    ' Alamat become dashes.
                    .CommandText = "UPDATE Customer SET Nama=REPLACE(Nama, ',', '.');"
                    ExecuteNonQuerySafe(excmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    .CommandText = "UPDATE Customer SET Alamat=REPLACE(Alamat, ',', '-');"
                    ExecuteNonQuerySafe(excmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    .CommandText = "UPDATE Customer SET Region=REPLACE(Region, ',', '.');"
                    ExecuteNonQuerySafe(excmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With

            Catch ex As Exception
                ' If an update fails, it is reported and the export still goes ahead with whatever
                ' data is stored.
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            Dim dtExcel As New DataTable
            ' Adds the extended contact and address fields through a left join, so customers with
            ' no extended record are still listed, with '-' in those columns. Rows are sorted by
            ' name.
            Dim strSQLExcel As String = "SELECT dbo.Customer_Detail.*, ISNULL(dbo.Customer_Extended.CP, N'-') AS CP, ISNULL(dbo.Customer_Extended.email, N'-') AS email, ISNULL(dbo.Customer_Extended.KodePos, N'-') " & _
                                        "AS [Kode Pos], ISNULL(dbo.Customer_Extended.Kelurahan, N'-') AS Kelurahan, ISNULL(dbo.Customer_Extended.Kecamatan, N'-') AS Kecamatan, " & _
                                        "ISNULL(dbo.Customer_Extended.Kab_Kota, N'-') AS [Kab. Kota], ISNULL(dbo.Customer_Extended.Provinsi, N'-') AS Provinsi, ISNULL(dbo.Customer_Extended.KTP, N'-') AS KTP " & _
                                        "FROM dbo.Customer_Detail LEFT OUTER JOIN dbo.Customer_Extended ON dbo.Customer_Detail.Kode = dbo.Customer_Extended.Kode " & _
                                        "WHERE dbo.Customer_Detail.Kode<>'000' Order By dbo.Customer_Detail.Nama ASC"
            DTCreate(strSQLExcel, dtExcel)

            Try
                ' Clears any table left from an earlier export so dtExcel is the only table at
                ' index 0. The exception raised when Ds is empty is ignored.
                Ds.Tables.RemoveAt(0)
            Catch ex As Exception
            End Try
            Ds.Tables.Add(dtExcel)
            ' The file name is always Customer.xls inside the chosen folder.
            ExcelPath = ExportFolder.SelectedPath + "\Customer.xls"
            WriteXLSFile(ExcelPath, Ds, "Customer")
        End If

    End Sub

    Private ExcelPath As String

    Private Sub DaftarAturPointToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DaftarAturPointToolStripMenuItem.Click
        With Customer_Point
            .MdiParent = MDI_Parent
            .txtKode.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnMember_Click(sender As System.Object, e As System.EventArgs) Handles btnMember.Click
        With Member_Generator
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub InformasiTambahanToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles InformasiTambahanToolStripMenuItem.Click
        If DGX.RowCount > 0 Then
            With Customer_Extended
                .MdiParent = MDI_Parent
                .txtKode.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
                .CEK_Customer()
                .Show()
                .Focus()
            End With
        End If
    End Sub

    Private Sub btnSync_Click(sender As System.Object, e As System.EventArgs) Handles btnSync.Click
        ' The button stays disabled until RunWorkerCompleted, so only one sync runs at a time.
        btnSync.Enabled = False
        PB.Value = 0

        Dim excmd As New System.Data.SqlClient.SqlCommand
        With excmd
            ' Empty values and the placeholder '0' are normalised to '-' in the database before
            ' the table is reloaded for upload.
            .CommandText = "UPDATE Customer SET Telepon='-' WHERE Telepon='0' OR Telepon=''"
            ExecuteNonQuerySafe(excmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            .CommandText = "UPDATE Customer SET Alamat='-' WHERE Alamat='0' OR Alamat=''"
            ExecuteNonQuerySafe(excmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        End With

        strSQLCustomer = "Select * From Customer_Detail Where Kode<>'000' Order By Kode"
        SELECT_Customer()

        ' One bar step per row, matching the one ReportProgress call per row in DoWork, so the bar
        ' fills when every row has been sent.
        PB.Maximum = dtCustomer.Rows.Count

        ' Lets FormClosing's CancelAsync stop the loop in BackgroundInsert_DoWork.
        BackgroundInsert.WorkerSupportsCancellation = True
        ' Passes a copy, so the worker never reads the table that the UI thread may reload.
        BackgroundInsert.RunWorkerAsync(dtCustomer.Copy())

    End Sub

    Private Sub btnDownload_Click(sender As System.Object, e As System.EventArgs) Handles btnDownload.Click
        Me.Cursor = Cursors.WaitCursor
        ' Runs on the UI thread, so the form stays unresponsive until the call returns.
        Call Online_MySQL.Get_New_Customer()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BackgroundInsert_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundInsert.DoWork
        ' This runs on a worker thread and enumerates a copy of dtCustomer, so reloading that
        ' table from the UI during the loop does not affect it.
        For Each Row As DataRow In DirectCast(e.Argument, DataTable).Rows
            ' Checked before each row, so cancellation takes effect between rows.
            If BackgroundInsert.CancellationPending Then
                e.Cancel = True
                Exit For
            End If
            Progress += 1
            ' Saldo and Point are sent as text with two decimals, for example 12.5 as "12.50", and
            ' Expired as year-month-day with dashes.
            Call Online_MySQL.Insert_Customer(Row("Kode"), Row("Nama"), Row("Alamat"), Row("Telepon"), Format(Row("Saldo"), "0.#0"), Format(Row("Point"), "0.#0"), Format(Row("Expired"), "yyyy-MM-dd"))
            ' The percentage is ignored. The call only raises ProgressChanged on the UI thread,
            ' where the bar advances by one.
            BackgroundInsert.ReportProgress(0)
        Next
    End Sub

    Private Sub BackgroundInsert_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundInsert.ProgressChanged
        ' Runs on the UI thread, which makes it safe to update the ProgressBar here.
        PB.Value += 1
    End Sub

    Private Sub BackgroundInsert_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundInsert.RunWorkerCompleted
        ' Runs whether the loop finished, was cancelled or threw, so the button is always enabled
        ' again.
        btnSync.Enabled = True
    End Sub

    Private Sub btnMultiPayment_Click(sender As System.Object, e As System.EventArgs) Handles btnMultiPayment.Click
        With Customer_MultiPayment
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
End Class
