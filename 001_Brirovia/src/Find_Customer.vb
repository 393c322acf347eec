' Lets the user pick a customer from a searchable grid and pushes the chosen code into whichever
' calling form the Status field names. On load the form applies the saved style and theme, then
' runs a query into the shared dtCustomers table. Typing in a search box rebuilds Filter, and
' SHOW_DATA wraps the table in a fresh sorted DataView bound to DGX. A double-click or Enter on
' the grid calls GET_KODE, which branches on Status, so the caller must set Status before the user
' picks a row.
Imports System.Data.SqlClient

Public Class Find_Customer
    ''' <summary>
    ''' Set by the opening form; GET_KODE and btnNew_Click compare it against exact literals such as
    ''' "Sales" or "Kartu Piutang", so spelling and case must match.
    ''' </summary>
    Public Status As String
    Dim strSQLCustomers, strSQLInsertCustomers As String
    Dim cmdCustomers As SqlClient.SqlCommand
    Dim daCustomers As SqlClient.SqlDataAdapter
    Dim drCustomers As SqlClient.SqlDataReader
    ''' <summary>
    ''' Created once with the form and reused by every load and refresh; each SHOW_DATA call puts a
    ''' new view over this same table.
    ''' </summary>
    Dim dtCustomers As New DataTable
    Dim dvCustomers As DataView
    ''' <summary>
    ''' Row filter expression for the view, rebuilt by the search handlers; before any search it is
    ''' Nothing, which a DataView treats as no filter.
    ''' </summary>
    Dim Filter As String

    Private Sub SHOW_DATA()
        ' Rows are sorted by Kode ascending and only current rows are shown; the grid gets a new
        ' view on every call, so column widths and formats are reapplied after each rebind.
        dvCustomers = New DataView(dtCustomers, Filter, "Kode ASC", DataViewRowState.CurrentRows)
        DGX.DataSource = dvCustomers
        FORMAT_DGX()
    End Sub

    Sub SELECT_Customer()
        Try
            ' Passes the query text and the shared table to DTCreate; this only loads data, and
            ' the grid shows it once SHOW_DATA runs. Failures go to HandleError instead of up to
            ' the caller.
            DTCreate(strSQLCustomers, dtCustomers)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Sub FORMAT_DGX()
        Try
            With DGX
                .EditMode = DataGridViewEditMode.EditProgrammatically
                .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
                .AllowUserToAddRows = False
                .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

                ' Each column is looked up by name; if the query lacks one of these names the
                ' lookup throws, and the empty Catch skips every setting after it, leaving the
                ' grid partly formatted.
                .Columns("Kode").Width = 120
                .Columns("Nama").Width = 150
                .Columns("Alamat").Width = 150
                .Columns("Telepon").Width = 80
                With .Columns("Point")
                    .Width = 70
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    ' With only # placeholders, 12345.678 shows as 12,345.68 and 1234.5 as
                    ' 1,234.5, while a zero value shows as an empty cell.
                    .DefaultCellStyle.Format = "###,###.##"
                End With
                .Columns("Expired").Width = 70
                With .Columns("Limit")
                    .Width = 70
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,###.##"
                End With
                With .Columns("Conversion")
                    .Width = 60
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,###.##"
                End With
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing when the grid has no rows or when Status matches no branch, leaving this form
    ''' open. Most branches copy the first grid column of the current row into the caller's code
    ''' box, close this form, then have the caller look the customer up and move focus; statements
    ''' after Me.Close still run because Close does not leave the method.
    ''' </summary>
    Sub GET_KODE()
        With DGX
            If .RowCount > 0 Then
                If Status = "Sales" Then
                    Sales.txtKode_C.Text = .Item(0, .CurrentRow.Index).Value
                    Me.Close()
                    Sales.CEK_Customer()
                    Sales.txtKodeBarang.Focus()
                ElseIf Status = "Sales_Faktur" Then
                    Sales_Faktur.txtKode_C.Text = .Item(0, .CurrentRow.Index).Value
                    Me.Close()
                    Sales_Faktur.CEK_Customer()
                    Sales_Faktur.txtKodeBarang.Select()
                ElseIf Status = "Sales_Return" Then
                    Sales_Return.txtKode_C.Text = .Item(0, .CurrentRow.Index).Value
                    Me.Close()
                    Sales_Return.CEK_Customer()
                    Sales_Return.txtNoFakJual.Select()
                ElseIf Status = "Sales_Order" Then
                    Sales_Order.txtKode_C.Text = .Item(0, .CurrentRow.Index).Value
                    Me.Close()
                    Sales_Order.CEK_Customer()
                    Sales_Order.txtKodeBarang.Select()
                ElseIf Status = "Piutang_Faktur" Then
                    Piutang_Faktur.txtKode_C.Text = .Item(0, .CurrentRow.Index).Value
                    Me.Close()
                    Piutang_Faktur.CEK_Customer()
                    Piutang_Faktur.btnCari.Focus()
                ElseIf Status = "Input Customer" Then
                    Customer.txtKode.Text = .Item(0, .CurrentRow.Index).Value
                    Me.Close()
                    Customer.CEK_Customer()
                    Customer.txtNama.Select()
                ElseIf Status = "Member" Then
                    Customer_Member.txtKode.Text = .Item(0, .CurrentRow.Index).Value
                    ' This branch disposes the form instead of closing it and does not ask the
                    ' caller to look the customer up.
                    Me.Dispose()
                ElseIf Status = "Customers_Detail" Then
                    Reports.txtKode.Text = .Item(0, .CurrentRow.Index).Value
                    ' The report preview is triggered before this form closes, so it runs with the
                    ' new code already in place.
                    Reports.btnPreview.PerformClick()
                    Me.Close()
                ElseIf Status = "Input Anggota" Then
                    Anggota.txtCID.Text = .Item(0, .CurrentRow.Index).Value
                    Anggota.txtNama.Select()
                    Me.Close()
                ElseIf Status = "Sales Report" Then
                    Anggota.txtCID.Text = .Item(0, .CurrentRow.Index).Value
                    Anggota.txtNama.Select()
                    Me.Close()
                ElseIf Status = "Sales Customer" Then
                    With R_Sales_Customer
                        .txtKodeCustomer.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
                        .CEK_Customer()
                    End With
                    Me.Close()
                ElseIf Status = "CSP" Then
                    With CSP
                        .txtKode.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
                        .CEK_Customer()
                    End With
                    Me.Close()
                ElseIf Status = "Service" Then
                    With Service
                        .txtKode_C.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
                        .CEK_Customer()
                    End With
                    Me.Close()
                ElseIf Status = "Kartu Piutang" Then
                    With R_Kartu_Piutang
                        ' This branch reads cells by column name and fills the name and address
                        ' directly, so the caller gets them without a lookup.
                        .txtKode.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
                        .txtNama.Text = DGX.Item("Nama", DGX.CurrentRow.Index).Value
                        .txtAlamat.Text = DGX.Item("Alamat", DGX.CurrentRow.Index).Value
                    End With
                    Me.Close()
                ElseIf Status = "Komisi" Then
                    With Komisi
                        ' Here the second column (index 1) is taken as the name.
                        .txtMember.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
                        .txtNama.Text = DGX.Item(1, DGX.CurrentRow.Index).Value
                    End With
                    Me.Close()
                ElseIf Status = "R_Komisi" Then
                    With R_Komisi
                        .txtMember.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
                        .txtNama.Text = DGX.Item(1, DGX.CurrentRow.Index).Value
                    End With
                    Me.Close()
                End If
            End If
        End With
    End Sub

    Private Sub Find_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        StyleManager.ManagerStyle = My.Settings.Style
        ' Maps the saved style numbers 0 to 9 to a back colour; any other value leaves the
        ' designer colour. FORMAT_DGX later copies this colour to the alternating grid rows.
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
        ' An unmatched theme name leaves the current background image unchanged; only "None"
        ' removes it, and "Green Doted" tiles its image instead of stretching it.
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

        If My.Settings.Online_Database.Contains("http://") Then
            btnDownload.Visible = True
        Else
            btnDownload.Visible = False
        End If

        txtCariNama.Select()
        strSQLCustomers = "Select * From Customer_Find Where Kode<>'000' Order By Kode"
        ' DoEvents lets pending paint messages run so the form is drawn before the query blocks
        ' the UI thread.
        Application.DoEvents()
        SELECT_Customer()
    End Sub

    Sub DGX_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        GET_KODE()
    End Sub

    Private Sub txtCariNama_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCariNama.KeyDown
        ' Enter on an empty box builds the pattern '%%', which lists every customer except code
        ' 000, then moves to the grid; when text is typed, TextChanged has already filtered, so
        ' Enter only moves focus.
        If e.KeyCode = Keys.Enter And txtCariNama.Text = "" Then
            Filter = "Nama Like '%" & txtCariNama.Text & "%' And Kode<>'000'"
            SHOW_DATA()
            DGX.Focus()
        End If
        If e.KeyCode = Keys.Enter And txtCariNama.Text <> "" Then
            DGX.Focus()
        End If
        If e.KeyCode = Keys.Down Then
            DGX.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        ' Both Escape and End close the form.
        If e.KeyCode = Keys.End Then
            Me.Close()
        End If
    End Sub

    Private Sub txtCariNama_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCariNama.KeyPress
        ' Swallows typed apostrophes, since the search text sits inside single quotes in the row
        ' filter expression.
        e.Handled = "'".Contains(e.KeyChar.ToString)
    End Sub

    Private Sub txtCariNama_TextChanged(sender As Object, e As EventArgs) Handles txtCariNama.TextChanged
        ' Apostrophes that still arrive, for example by paste, are doubled first, so O'Neil
        ' becomes O''Neil before it goes through EscapeLike into the Like pattern. The filter
        ' reruns on every change of the text.
        Filter = "Nama Like '%" & EscapeLike(txtCariNama.Text.Replace("'", "''")) & "%' And Kode<>'000'"
        SHOW_DATA()
    End Sub

    Private Sub DGX_KeyDown(sender As Object, e As KeyEventArgs) Handles DGX.KeyDown
        If e.KeyCode = Keys.Enter Then
            GET_KODE()
        End If
    End Sub

    ''' <summary>
    ''' Handles the same keys as the name box, but Enter always applies the code filter, even when
    ''' the box holds text.
    ''' </summary>
    Private Sub txtCariKode_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            Filter = "Kode Like '%" & txtCariKode.Text & "%' And Kode<>'000'"
            SHOW_DATA()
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

    Private Sub txtCariKode_TextChanged(sender As Object, e As EventArgs)
        ' The code text goes into the pattern as typed; only the KeyPress handler keeps
        ' apostrophes out.
        Filter = "Kode Like '%" & txtCariKode.Text & "%' And Kode<>'000'"
        SHOW_DATA()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        ' Form_Status is set only for the Sales, Sales_Faktur and Service callers; for any other
        ' Status the Customer form keeps whatever value it already had.
        With Customer
            If Status = "Sales" Then
                .Form_Status = "From Sales"
            ElseIf Status = "Sales_Faktur" Then
                .Form_Status = "From Sales Faktur"
            ElseIf Status = "Service" Then
                .Form_Status = "From Service"
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub AddToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddToolStripMenuItem.Click
        btnNew.PerformClick()
    End Sub

    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.Click
        ' Pulls new customers from the online source, then reloads the shared table and rebinds
        ' with the current Filter so the grid reflects the download.
        Me.Cursor = Cursors.WaitCursor
        Online_MySQL.Get_New_Customer()
        Me.Cursor = Cursors.Default
        SELECT_Customer()
        SHOW_DATA()
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RefreshToolStripMenuItem.Click
        ' The menu refresh reuses the download path instead of only requerying the local table.
        btnDownload.PerformClick()
    End Sub

    Private Sub txtCariKode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCariKode.KeyPress
        ' Keeps apostrophes out of the code box for the same quoting reason as the name box.
        e.Handled = "'".Contains(e.KeyChar.ToString)
    End Sub

End Class
