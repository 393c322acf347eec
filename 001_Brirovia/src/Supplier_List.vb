' Shows suppliers from Supplier_Detail in a searchable grid, totals their Saldo and opens related
' forms for the selected row. Load runs the query once into dtSupplier, and SHOW_DATA then wraps
' it in a filtered DataView, formats the grid and recomputes the total. The name and code boxes
' each rebuild the Filter string and call SHOW_DATA, so typing never re-queries the database, and
' only btnPreview reloads it. Context-menu and double-click actions read the first cell of the
' current row and hand it to the Supplier, Reports, Purchase_List or Hutang_List forms.
Imports DevComponents.DotNetBar
Public Class Supplier_List
    Public Kode_S As String
    Dim Filter As String

    Private Sub SHOW_DATA()
        ' Filtering and sorting run in memory on dtSupplier, so the grid reflects the last query
        ' and not live data until SELECT_Supplier runs again. Each call builds a new view from the
        ' current Filter, then reapplies column formatting and the total, because rebinding
        ' replaces the grid's rows.
        dvSupplier = New DataView(dtSupplier, Filter, "Kode ASC", DataViewRowState.CurrentRows)
        DGX.DataSource = dvSupplier
        FORMAT_DGX()
        SUM_DB()
    End Sub

    ''' <summary>
    ''' Must run before SHOW_DATA, since the view is built over the table filled here from whatever
    ''' strSQLSupplier holds at call time.
    ''' </summary>
    Sub SELECT_Supplier()
        Try
            dtSupplier = New DataTable
            Fungsi.DTCreate(strSQLSupplier, dtSupplier)
        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Adds up Saldo over the rows the grid currently shows, so the total follows the active
    ''' filter. For example, visible balances 1000 and 250.5 give 1250.5, shown as "1,250.5" under
    ''' an en-US culture; the trailing ## drops unneeded decimals, so 1000 shows as "1,000".
    ''' </summary>
    Sub SUM_DB()
        Try

            Dim SumDB As Double = 0
            Dim GridVal As Decimal

            For a As Integer = 0 To DGX.RowCount - 1
                ' A null Saldo cannot be converted to Decimal and throws, which sends control to
                ' the Catch and shows 0 for the whole total.
                GridVal = DGX.Rows(a).Cells("Saldo").Value
                SumDB += Convert.ToDouble(GridVal)
            Next

            txtSaldo.Text = Format(CDec(SumDB), "###,##0.##")

        Catch ex As Exception
            txtSaldo.Text = 0
        End Try
    End Sub


    Sub FORMAT_DGX()

        ' Columns are addressed by name, so each one named here must exist in the Supplier_Detail
        ' result or the lookup fails at runtime.
        With DGX
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .AllowUserToAddRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .Columns("Kode").Width = 60
            .Columns("Nama").Width = 220
            .Columns("Alamat").Width = 220
            .Columns("Telepon").Width = 150
            With .Columns("SaldoAwal")
                .Visible = False
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns("Beli")
                .Visible = False
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns("Discount")
                .Visible = False
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns("Bayar")
                .Visible = False
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns("Sisa")
                .Visible = False
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns("Bayar_Hutang")
                .Visible = False
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            ' Saldo is the only money column left visible, and it is the one SUM_DB adds up.
            With .Columns("Saldo")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            .Columns("Margin").Visible = False
            .Columns("CP").Width = 150
            .Columns("Notes").Width = 250
        End With
    End Sub

    Private Sub Find_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Caps the form height at the MDI parent's height minus the ribbon, the status strip and a
        ' 30-pixel margin. With a parent of 800, a ribbon of 150 and a strip of 22, anything
        ' taller than 598 is cut to 598; the width stays the same.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New System.Drawing.Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
        StyleManager.ManagerStyle = My.Settings.Style
        ' Each style number from 0 to 9 gets its own back colour; any other value keeps the colour
        ' set in the designer.
        If My.Settings.Style = 0 Then
            BackColor = Color.FromArgb(194, 217, 247)
        End If
        If My.Settings.Style = 1 Then
            BackColor = Color.FromArgb(202, 205, 214)
        End If
        If My.Settings.Style = 2 Then
            BackColor = Color.FromArgb(125, 125, 125)
        End If
        If My.Settings.Style = 3 Then
            BackColor = Color.FromArgb(238, 243, 250)
        End If
        If My.Settings.Style = 4 Then
            BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 5 Then
            BackColor = Color.FromArgb(207, 221, 238)
        End If
        If My.Settings.Style = 6 Then
            BackColor = Color.FromArgb(211, 211, 211)
        End If
        If My.Settings.Style = 7 Then
            BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 8 Then
            BackColor = Color.FromArgb(208, 215, 226)
        End If
        If My.Settings.Style = 9 Then
            BackColor = Color.White
        End If

        ' A theme name not listed here leaves the background image unchanged, while "None" clears
        ' it.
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
        ' Supplier code '000' is excluded both in the query and again in every filter string.
        strSQLSupplier = "Select * From Supplier_Detail Where Kode<>'000' Order By Kode"
        SELECT_Supplier()
        ' Single quotes are doubled so the text stays inside the quoted Like literal of the
        ' DataView filter. This still matters although KeyPress blocks typed quotes, because
        ' pasted text does not raise KeyPress.
        Filter = "Nama Like '%" + EscapeLike(txtCariNama.Text.Replace("'", "''")) + "%' And Kode<>'000'"
        SHOW_DATA()
    End Sub


    ''' <summary>
    ''' Enter and Down move focus into the grid; Escape and End close the form.
    ''' </summary>
    Private Sub txtCariNama_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCariNama.KeyDown
        If e.KeyCode = Keys.Enter Then
            DGX.Focus()
        End If
        If e.KeyCode = Keys.Down Then
            DGX.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.End Then
            Me.Close()
        End If
    End Sub

    Private Sub txtCariNama_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCariNama.KeyPress
        ' Marks an apostrophe keystroke as handled, so it never reaches the box.
        e.Handled = "'".Contains(e.KeyChar.ToString())
    End Sub

    Private Sub txtCariNama_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCariNama.TextChanged
        ' Assigning Filter replaces any code filter, so only the box edited last limits the list.
        Filter = "Nama Like '%" + EscapeLike(txtCariNama.Text.Replace("'", "''")) + "%' And Kode<>'000'"
        SHOW_DATA()
    End Sub

    Private Sub txtCariKode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCariKode.KeyDown
        If e.KeyCode = Keys.Enter Then
            DGX.Focus()
        End If
        If e.KeyCode = Keys.Down Then
            DGX.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.End Then
            Me.Close()
        End If
    End Sub

    Private Sub txtCariKode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCariKode.KeyPress
        e.Handled = "'".Contains(e.KeyChar.ToString())
    End Sub

    Private Sub txtCariKode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCariKode.TextChanged
        ' Matches the code anywhere in Kode, so typing 12 also finds 0120 or 312.
        Filter = "Kode Like '%" + EscapeLike(txtCariKode.Text.Replace("'", "''")) + "%' And Kode<>'000'"
        SHOW_DATA()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        With Supplier
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' Re-queries the database and always applies the code box filter, even if the name box was
        ' used last.
        strSQLSupplier = "Select * From Supplier_Detail Where Kode<>'000' Order By Kode"
        SELECT_Supplier()
        Filter = "Kode Like '%" + EscapeLike(txtCariKode.Text.Replace("'", "''")) + "%' And Kode<>'000'"
        SHOW_DATA()
    End Sub

    Private Sub DGX_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        ' Only runs when rows exist, so the current row is available for reading its first cell.
        If DGX.RowCount > 0 Then
            With Supplier
                .MdiParent = MDI_Parent
                .Show()
                .Focus()
                ' The code is written into the form's text box before CEK_Supplier is called, so
                ' that call works with this row's code.
                .txtKode.Text = DGX(0, DGX.CurrentRow.Index).Value
                .CEK_Supplier()
            End With
        End If
    End Sub

    Private Sub DGX_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGX.MouseDown
        If DGX.RowCount > 0 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' The menu only opens when rows exist, so its handlers below have a current row to
                ' read.
                ContextMenu.Show(DGX, e.Location)
            End If
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' ReportType is set before the Reports form is shown, and the preview click runs with
        ' dtDari set to the first day of the current month.
        ReportType = "Suppliers"
        With Reports
            .MdiParent = MDI_Parent
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            .dtDari.Value = Fungsi.GetFirstDayOfMonth(Today())
            .Cursor = Cursors.WaitCursor
            .btnPreview.PerformClick()
            .Cursor = Cursors.Default
        End With
    End Sub

    Private Sub EditDataToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditDataToolStripMenuItem1.Click
        With Supplier
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .txtKode.Text = DGX(0, DGX.CurrentRow.Index).Value
            .CEK_Supplier()
        End With
    End Sub

    Private Sub TampilkanPenjualanToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TampilkanPenjualanToolStripMenuItem1.Click
        ' Kode_S is assigned before the refresh click, so anything read from it during that
        ' refresh sees this row's code.
        Kode_S = DGX(0, DGX.CurrentRow.Index).Value
        With Purchase_List
            .MdiParent = MDI_Parent
            .Purchase_State = "From List Supplier"
            .Show()
            .Focus()
            .btnRefresh.PerformClick()
        End With
    End Sub

    Private Sub TampilkanPembayaranPiutangToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TampilkanPembayaranPiutangToolStripMenuItem1.Click
        Kode_S = DGX(0, DGX.CurrentRow.Index).Value
        With Hutang_List
            .MdiParent = MDI_Parent
            ' The state text is set before Show and the refresh click, so both run with the form
            ' already marked as opened from this list.
            .Hutang_State = "From List Supplier"
            .Show()
            .Focus()
            .btnRefresh.PerformClick()
        End With
    End Sub

    Private Sub CetakDetailCustomerIniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CetakDetailCustomerIniToolStripMenuItem.Click
        ReportType = "Supplier_Detail"
        With Reports
            .txtKode.Text = DGX(0, DGX.CurrentRow.Index).Value
            .MdiParent = MDI_Parent
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            Tahun = Format(Date.Today, "yyyy")
            ' Builds January 1 of the current year as text; since day and month are both 01, it
            ' reads the same under day-first or month-first date cultures.
            .dtDari.Value = " 01/01/" & Tahun & ""
            .btnPreview.PerformClick()
        End With
    End Sub

    Private Sub AddToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToolStripMenuItem.Click
        ' Runs the same path as the New button, so both stay in step.
        btnNew.PerformClick()
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Reloads through btnPreview, so it also reapplies the code box filter.
        btnPreview.PerformClick()
    End Sub

End Class
