' Lets the user pick a supplier from a searchable grid and hands the chosen supplier to whichever
' form opened it. Load sizes and themes the window, then fills dtSuppliers once from
' Supplier_Detail. Typing in either search box rebuilds a DataView over that same table with a new
' Filter. Double-click or Enter on a row runs GET_KODE, which uses the public Status to choose the
' target form. The caller must set Status before showing this form.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Metro
Imports System.Data.SqlClient

Public Class Find_Supplier
    ''' <summary>
    ''' Set by the caller to one of the literals tested in GET_KODE; any other value makes a row
    ''' pick do nothing, and the window stays open.
    ''' </summary>
    Public Status As String
    Dim strSQLSuppliers As String
    Dim strSQLInsertSuppliers As String
    Dim cmdSuppliers As SqlCommand
    Dim daSuppliers As SqlDataAdapter
    Dim drSuppliers As SqlDataReader
    ''' <summary>
    ''' Filled once in Load and never reloaded; each search only filters this table in memory.
    ''' </summary>
    Dim dtSuppliers As New DataTable
    Dim dvSuppliers As DataView
    ''' <summary>
    ''' Holds one condition at a time. Each search box overwrites it, so the name and code filters
    ''' never combine. It starts as Nothing, which lets every current row through.
    ''' </summary>
    Dim Filter As String

    Private Sub SHOW_DATA()
        ' A new view is built on every call, and the grid is rebound to it. The "Kode ASC" sort
        ' needs a column named Kode in the query result.
        dvSuppliers = New DataView(dtSuppliers, Filter, "Kode ASC", DataViewRowState.CurrentRows)
        DGX.DataSource = dvSuppliers
        FORMAT_DGX()
    End Sub

    Sub SELECT_Suppliers()
        Try
            ' strSQLSuppliers must already be set. Load assigns it just before calling this
            ' method.
            Call DTCreate(strSQLSuppliers, dtSuppliers)
        Catch ex As Exception
            ' DTCreate reports a failed query itself and does not throw; Load then closes the window.
            Call HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Works by column position, so the query must return at least 14 columns in a fixed order.
    ''' Only code, name, the numeric column 10 and columns 12 and 13 stay visible.
    ''' </summary>
    Sub FORMAT_DGX()
        With DGX
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .AllowUserToAddRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .Columns(0).Width = 60
            .Columns(1).Width = 330
            .Columns(2).Visible = False
            .Columns(3).Visible = False
            .Columns(4).Visible = False
            .Columns(5).Visible = False
            .Columns(6).Visible = False
            .Columns(7).Visible = False
            .Columns(8).Visible = False
            .Columns(9).Visible = False
            With .Columns(10)
                .Width = 120
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' With this format, 1234.5 shows as "1,234.50", because the trailing 0 placeholder
                ' forces two decimals.
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            .Columns(11).Visible = False
            .Columns(12).Width = 200
            .Columns(13).Width = 200
        End With
    End Sub

    Sub GET_KODE()
        ' An empty grid or a filter with no matches leaves no current row, so a pick does nothing.
        If DGX.CurrentRow Is Nothing Then Exit Sub
        If Status = "Purchase" Then
            ' Column 0 is the supplier code. For most targets the code is written first and this
            ' window is closed. Then the target's own lookup is called to fill in the rest, and
            ' focus moves to that form's next field.
            Purchase.txtKode_S.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
            Me.Close()
            Purchase.CEK_Supplier()
            Purchase.txtKodeBarang.Select()
        ElseIf Status = "PO" Then
            PO.txtKode_S.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
            Me.Close()
            PO.CEK_Supplier()
            PO.txtKodeBarang.Select()
        ElseIf Status = "Purchase_Return" Then
            Purchase_Return.txtKode_S.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
            Me.Close()
            Purchase_Return.CEK_Supplier()
            Purchase_Return.btnCariFaktur.Focus()
        ElseIf Status = "Hutang Faktur" Then
            Hutang_Faktur.txtKode_S.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
            Me.Close()
            Hutang_Faktur.CEK_Supplier()
            Hutang_Faktur.btnCari.Select()
        ElseIf Status = "Input Supplier" Then
            Supplier.txtKode.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
            Me.Close()
            Supplier.CEK_Supplier()
            Supplier.txtNama.Select()
        ElseIf Status = "Supplier_Detail" Then
            ' For this target the report's preview button is clicked while this window is still
            ' open, and only then is the window closed.
            Reports.txtKode.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
            Reports.txtNama.Text = DGX.Item(1, DGX.CurrentRow.Index).Value
            Reports.btnPreview.PerformClick()
            Me.Close()
        ElseIf Status = "Input Barang" Then
            With Barang
                .txtConsignor.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
                .CEK_Consignor()
            End With
            Me.Close()
        ElseIf Status = "Purchase Supplier" Then
            With Purchase_Supplier
                .txtKodeSupplier.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
                .CEK_Supplier()
            End With
            Me.Close()
        ElseIf Status = "Sales Supplier" Then
            R_Sales_Supplier.txtKode.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
            R_Sales_Supplier.txtNama.Text = DGX.Item(1, DGX.CurrentRow.Index).Value
            Me.Close()
        ElseIf Status = "Kartu Hutang" Then
            With R_Kartu_Hutang
                ' This branch reads cells by column name rather than position, so it does not
                ' depend on the column order that FORMAT_DGX relies on.
                .txtKode.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
                .txtNama.Text = DGX.Item("Nama", DGX.CurrentRow.Index).Value
                .txtAlamat.Text = DGX.Item("Alamat", DGX.CurrentRow.Index).Value
            End With
            Me.Close()
        End If
    End Sub

    Private Sub Find_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Keeps the window inside the MDI parent's free area. For example, a parent 800 high with
        ' a 150 ribbon and a 22 status strip allows at most 800-150-22-30 = 598.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
        StyleManager.ManagerStyle = My.Settings.Style
        ' Only style values 0 to 9 set a colour. Any other value keeps the designer BackColor, and
        ' FORMAT_DGX copies that colour to alternating rows.
        If My.Settings.Style = 0 Then Me.BackColor = Color.FromArgb(194, 217, 247) 'BLUE
        If My.Settings.Style = 1 Then Me.BackColor = Color.FromArgb(202, 205, 214) 'BLACK
        If My.Settings.Style = 2 Then Me.BackColor = Color.FromArgb(125, 125, 125) 'SILVER
        If My.Settings.Style = 3 Then Me.BackColor = Color.FromArgb(238, 243, 250) 'VISTA
        If My.Settings.Style = 4 Then Me.BackColor = Color.WhiteSmoke 'METRONOME
        If My.Settings.Style = 5 Then Me.BackColor = Color.FromArgb(207, 221, 238) 'METRO
        If My.Settings.Style = 6 Then Me.BackColor = Color.FromArgb(211, 211, 211) 'METRO DARK
        If My.Settings.Style = 7 Then Me.BackColor = Color.WhiteSmoke 'WINDOWS 8 METRO
        If My.Settings.Style = 8 Then Me.BackColor = Color.FromArgb(208, 215, 226) 'VS2010
        If My.Settings.Style = 9 Then Me.BackColor = Color.White 'Office 2013 Colorfull (White)
        ' A theme name not listed here leaves the background image as the designer set it.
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
        ' Code '000' is left out of the list. The ORDER BY only sets the initial table order,
        ' since SHOW_DATA sorts the view again.
        strSQLSuppliers = "Select * From Supplier_Detail Where Kode<>'000' Order By Kode"

        ' Lets pending paint and layout messages run before the query blocks the UI thread.
        Application.DoEvents()
        Call SELECT_Suppliers()
        ' A table with no columns means the query did not load.
        If dtSuppliers.Columns.Count = 0 Then
            ' Close is posted, not called here: Mono's Show throws when an MDI child closes in Load.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If
        Call SHOW_DATA()
        Call FORMAT_DGX()
    End Sub

    Sub DGX_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        Call GET_KODE()
    End Sub

    Private Sub txtCariNama_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCariNama.KeyDown
        ' Enter or Down in a search box only moves focus to the grid; the pick itself happens in
        ' DGX_KeyDown.
        If e.KeyCode = Keys.Enter And txtCariNama.Text = "" Then DGX.Focus()
        If e.KeyCode = Keys.Enter And txtCariNama.Text <> "" Then DGX.Focus()
        If e.KeyCode = Keys.Down Then DGX.Focus()
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.End Then Me.Close()
    End Sub

    Private Sub txtCariNama_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCariNama.KeyPress
        ' Blocks typed single quotes. Pasted text can still carry them, which is why TextChanged
        ' doubles quotes as well.
        e.Handled = "'".Contains(e.KeyChar.ToString())
    End Sub

    Private Sub txtCariNama_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCariNama.TextChanged
        ' Doubling quotes keeps the typed text inside the string literal of the DataView filter.
        ' For example, O'Neil becomes O''Neil.
        Filter = "Nama Like '%" & EscapeLike(txtCariNama.Text.Replace("'", "''")) & "%'"
        SHOW_DATA()
    End Sub

    Private Sub DGX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
        If e.KeyCode = Keys.Enter Then Call GET_KODE()
    End Sub

    Private Sub txtCariKode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCariKode.KeyDown
        If e.KeyCode = Keys.Down Then DGX.Focus()
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.End Then Me.Close()
    End Sub

    Private Sub txtCariKode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCariKode.KeyPress
        e.Handled = "'".Contains(e.KeyChar.ToString())
    End Sub

    Private Sub txtCariKode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCariKode.TextChanged
        ' Filters on Kode by substring. This replaces any name filter that was set before.
        Filter = "Kode Like '%" & EscapeLike(txtCariKode.Text.Replace("'", "''")) & "%'"
        SHOW_DATA()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' Opens the supplier entry form and passes along the same Status. This window stays open
        ' behind it.
        With Supplier
            .Form_Status = Status
            .Show()
            .Focus()
        End With
    End Sub
End Class
