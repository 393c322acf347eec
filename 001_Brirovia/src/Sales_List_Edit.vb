' Lists sales invoice headers for a date range, shows the line items of the selected invoice, and
' writes a changed line location back to the database. On load, the form sets its size, colours
' and dates, then triggers the refresh button. The refresh builds the shared strSQLJualHead query,
' loads it into the shared Ds through SELECT_JualHead, binds it with DGX_JualHead and formats it
' with FORMAT_DGX. It then fills DGX_SUM with column totals. Binding must come before formatting,
' because the formatting routines look columns up by name and those columns only exist after
' binding. Clicking a header row loads that invoice's lines into the shared dtJualDetail, and
' typing in txtCari rebuilds the header query according to Status_Form.
Imports System.Windows.Forms.SendKeys
Imports System.ComponentModel
Imports System
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports System.Data.SqlClient
Public Class Sales_List_Edit
    ''' <summary>
    ''' Set by the caller before the form loads. The code compares it with "Sales", "From Piutang"
    ''' and "From Sales_Return". With any other value, typing in the search box leaves
    ''' strSQLJualHead as it was and simply reruns the last query.
    ''' </summary>
    Public Status_Form As String

    Dim Stock, Stock_New As Double
    Dim Kode_Stock As String
    Dim Stock_Changed As Double
    ''' <summary>
    ''' Runs whatever strSQLJualHead holds and replaces Ds with the result under the table name
    ''' "JualHead". If the query throws, the assignment never happens, so Ds keeps its previous
    ''' contents and the error goes to HandleError.
    ''' </summary>
    Sub SELECT_JualHead()
        Try
            Ds = DataTableFromAdapter(strSQLJualHead, "JualHead")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' The grid binds through the DataSet's view manager, and DataMember must match the "JualHead"
    ''' table name used in SELECT_JualHead. The edit mode set here is overridden by FORMAT_DGX,
    ''' which is always called right after it.
    ''' </summary>
    Sub DGX_JualHead()
        With DGX
            .DataSource = Ds.DefaultViewManager
            .DataMember = "JualHead"
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
        End With
    End Sub
    ''' <summary>
    ''' Switches to EditOnEnter so that the columns left writable can be edited directly. Those are
    ''' Disc_Akhir, Charge, Lunas and Sisa_Faktur. Every other shown column is read-only or hidden.
    ''' Each lookup by name throws if the current query did not return that column, so every header
    ''' query must select these columns.
    ''' </summary>
    Sub FORMAT_DGX()
        With DGX
            .EditMode = DataGridViewEditMode.EditOnEnter
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor

            With .Columns("NoFaktur")
                .Width = 85
                .ReadOnly = True
            End With
            With .Columns("TglFaktur")
                .Width = 70
                .ReadOnly = True
            End With
            With .Columns("JTempo")
                .Width = 70
                .ReadOnly = True
            End With
            With .Columns("Customer")
                .Visible = False
                .ReadOnly = True
            End With
            With .Columns("Nama")
                .Width = 150
                .ReadOnly = True
                .HeaderText = "Nama Customer"
            End With
            With .Columns("Total")
                .ReadOnly = True
                .Width = 70

                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' "###,##0" rounds to a whole number and groups thousands with the current
                ' culture's separator. For example, 1234567.6 is shown as 1,234,568.
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Discount")
                .ReadOnly = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Bayar")
                .ReadOnly = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Disc_Akhir")
                ' DisplayIndex only moves the column on screen; the column's index in Columns is
                ' unchanged. SELECT_JualDetail reads the invoice number by index 0 and is
                ' therefore unaffected by this reordering.
                .DisplayIndex = 7
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Charge")
                .DisplayIndex = 8
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Sisa")
                .ReadOnly = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            .Columns("Jurnal_ID").Visible = False
            .Columns("SalesType").Visible = False
            With .Columns("Lunas")
                .ReadOnly = False
                .Width = 50
            End With
            With .Columns("Sisa_Faktur")
                .ReadOnly = False
                .DisplayIndex = 12
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Salesman")
                .ReadOnly = True
                .Width = 60
            End With
            With .Columns("Piutang")
                .ReadOnly = True
                .DisplayIndex = 11
                .HeaderText = "Piutang+Retur"
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Kas_ID")
                .ReadOnly = True
                .Visible = False
            End With
        End With
    End Sub
    ''' <summary>
    ''' Takes the value in column 0 of the grid's current row as the invoice number and loads its
    ''' lines, sorted by Idx, into dtJualDetail. Single quotes are doubled so that a value like O'1
    ''' becomes 'O''1' inside the literal. If there is no current row, the exception is passed to
    ''' HandleError.
    ''' </summary>
    Sub SELECT_JualDetail()
        Try
            DTCreate("SELECT * FROM Jual_Detail WHERE NoFak='" & Replace(Convert.ToString(DGX(0, DGX.CurrentRow.Index).Value), "'", "''") & "' Order By Idx ASC", dtJualDetail)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Binds straight to the DataTable, so no DataMember is needed. As with the header grid, the
    ''' edit mode is replaced by FORMAT_DGX_Detail.
    ''' </summary>
    Sub DGX_JualDetail()
        With DGX_Detail
            .DataSource = dtJualDetail
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
        End With
    End Sub
    Sub FORMAT_DGX_Detail()
        With DGX_Detail
            .EditMode = DataGridViewEditMode.EditOnEnter
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor

            .Columns("NoFak").Visible = False
            With .Columns("Idx")
                .Width = 35
                .HeaderText = "No"
                .ReadOnly = True
            End With
            With .Columns("TglFak")
                .Visible = False
            End With
            .Columns("Jenis").Visible = False
            With .Columns("KodeBrg")
                .HeaderText = "Kode"
                .Width = 100
                .ReadOnly = True
            End With
            With .Columns("Nama")
                .HeaderText = "Nama Barang"
                .Width = 250
                .ReadOnly = True
            End With
            .Columns("HPP").Visible = False
            With .Columns("Harga")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                ' When automatic pricing is on, the price cannot be typed in. Otherwise the user
                ' may edit it in the grid.
                If My.Settings.Auto_Price = True Then
                    .ReadOnly = True
                Else
                    .ReadOnly = False
                End If
            End With
            With .Columns("Discount")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                If My.Settings.Auto_Disc = True Then
                    .ReadOnly = True
                Else
                    .ReadOnly = False
                End If
            End With
            With .Columns("Qty")
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Unlike the money columns, quantities keep up to two decimals: 1.5 shows as 1.5
                ' and 2 shows as 2.
                .DefaultCellStyle.Format = "###,##0.##"
            End With
            With .Columns("Satuan")
                .Width = 60
                .ReadOnly = True
            End With
            .Columns("SubHPP").Visible = False
            With .Columns("SubTotal")
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                .ReadOnly = True
            End With
            With .Columns("SubDiscount")
                .HeaderText = "Sub Disc"
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                .ReadOnly = True
            End With
            .Columns("UserID").Visible = False
            ' In multi-location mode, the bound column at position 15 is swapped for a combo box
            ' column. Its DataPropertyName keeps it bound to the Lokasi field. The first column of
            ' dtLokasi serves as both the stored value and the displayed text. Position 15 must be
            ' the Lokasi column, because DGX_Detail_CellEndEdit reads the location from index 15.
            If My.Settings.MultiLocation = True Then
                Dim DGC_Combo As New DataGridViewComboBoxColumn
                DGC_Combo.HeaderText = "Lokasi"
                DGC_Combo.DataPropertyName = "Lokasi"
                DGC_Combo.DataSource = dtLokasi
                DGC_Combo.ValueMember = dtLokasi.Columns(0).ColumnName
                DGC_Combo.DisplayMember = dtLokasi.Columns(0).ColumnName

                DGX_Detail.Columns.RemoveAt(15)
                DGX_Detail.Columns.Insert(15, DGC_Combo)
            Else
                With .Columns("Lokasi")
                    .Width = 50
                    .ReadOnly = True
                    .Visible = False
                End With
            End If
            .Columns("BKP").Visible = False
            .Columns("Point_Enabled").Visible = False
        End With
    End Sub
#Region "Add,Edit,Delete"

#End Region
    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        ' The range is taken from the date pickers' text, so the database must be able to parse
        ' that text as dates. Unlike the "Sales" search, this query does not filter on SalesType.
        strSQLJualHead = "Select * From Jual_Head Where TglFaktur Between '" & dtDari.Text & "' AND '" & dtSampai.Text & "' Order By NoFaktur"
        ' Lets pending window messages, such as repaints, run before the query blocks the UI
        ' thread.
        Application.DoEvents()
        SELECT_JualHead()
        DGX_JualHead()
        FORMAT_DGX()
        ' An aggregate query without GROUP BY returns exactly one row. When no invoices fall in
        ' the range, every SUM is NULL, so the totals row shows blank cells.
        Dim strsql As String = "Select SUM(Total),SUM(Discount),SUM(Bayar),SUM(Sisa),SUM(Sisa_Faktur) From Jual_Head Where TglFaktur Between '" & dtDari.Text & "' AND '" & dtSampai.Text & "'"
        Dim dt As New DataTable
        DTCreate(strsql, dt)
        With DGX_SUM
            ' Clearing both columns and rows stops repeated refreshes from stacking duplicate
            ' columns or total rows.
            .Columns.Clear()
            .Rows.Clear()

            .Columns.Add("Total", "Total")
            .Columns.Add("Discount", "Discount")
            .Columns.Add("Bayar", "Bayar")
            .Columns.Add("Sisa", "Sisa")
            .Columns.Add("Sisa_Faktur", "Sisa_Faktur")

            For Each row As DataRow In dt.Rows
                .Rows.Add(row(0), row(1), row(2), row(3), row(4))
            Next
            With .Columns("Total")
                .Width = 130
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Discount")
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Bayar")
                .Width = 110
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Sisa")
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Sisa_Faktur")
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

        End With

    End Sub
    ''' <summary>
    ''' Every cell click reloads and reformats the detail grid for the header grid's current row.
    ''' </summary>
    Private Sub DGX_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellClick
        SELECT_JualDetail()
        DGX_JualDetail()
        FORMAT_DGX_Detail()
    End Sub
    Private Sub Sales_List_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Fills the MDI parent's area below the ribbon and above the status strip, less a margin.
        ' For example, a 1024×768 parent with a 150-pixel ribbon and a 22-pixel status strip gives
        ' 1004×556, since 768−150−22−40 is 556.
        Me.Size = New Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)
        StyleManager.ManagerStyle = My.Settings.Style
        ' Each Style index from 0 to 9 picks a back colour. Any other value keeps the designer
        ' colour. The same colour is reused for alternating rows in both grids.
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

        ' Theme names not listed here leave the background image unchanged.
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
        ' These items are column names that txtCari_TextChanged splices directly into the SQL. Any
        ' new item must be a real column of Jual_Head.
        With cboCari
            .Items.Add("Nama")
            .Items.Add("NoFaktur")

            .Text = "Nama"
        End With
        dtDari.Value = Date.Today.Date
        dtSampai.Value = Date.Today.Date

        ' When opened for receivables or sales returns, the range starts at the first day of the
        ' current month. Otherwise it covers only today.
        If Status_Form = "From Piutang" Then
            dtDari.Value = GetFirstDayOfMonth(Date.Today.Date)
        ElseIf Status_Form = "From Sales_Return" Then
            dtDari.Value = GetFirstDayOfMonth(Date.Today.Date)
        End If
        txtCari.Select()
        btnRefresh.PerformClick()
    End Sub
    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub txtCari_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCari.KeyDown
        ' Enter moves focus into the header grid only when it has rows to select.
        If e.KeyCode = Keys.Enter And DGX.RowCount > 0 Then
            DGX.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Each keystroke rebuilds and reruns the header query. In "Sales" mode, the query keeps the
    ''' date range, limits rows to SalesType 'Faktur' and matches the column chosen in cboCari with
    ''' LIKE '%text%'. In "From Piutang" mode, it ignores the dates and lists unpaid invoices
    ''' (Lunas=0) of the customer code shown on Piutang_Faktur.
    ''' </summary>
    Private Sub txtCari_TextChanged(sender As Object, e As System.EventArgs) Handles txtCari.TextChanged
        If txtCari.Text <> "" Then
            If Status_Form = "Sales" Then
                strSQLJualHead = "Select * From Jual_Head Where SalesType='Faktur' AND TglFaktur Between '" & dtDari.Text & "' AND '" & dtSampai.Text & "' AND " & cboCari.Text & " Like '%" & Replace(txtCari.Text, "'", "''") & "%' Order By NoFaktur"
            ElseIf Status_Form = "From Piutang" Then
                strSQLJualHead = "Select * From Jual_Head Where NoFaktur Like '%" & Replace(txtCari.Text, "'", "''") & "%' AND Lunas=0 AND Customer='" & Replace(Piutang_Faktur.txtKode_C.Text, "'", "''") & "'  Order By NoFaktur"
            End If
        Else
            If Status_Form = "Sales" Then
                strSQLJualHead = "Select * From Jual_Head Where SalesType='Faktur' AND TglFaktur Between '" & dtDari.Text & "' AND '" & dtSampai.Text & "' Order By NoFaktur"
            ElseIf Status_Form = "From Piutang" Then
                ' With empty text this becomes LIKE '%%', which matches every non-null NoFaktur.
                ' The customer's unpaid invoices are therefore all listed.
                strSQLJualHead = "Select * From Jual_Head Where NoFaktur Like '%" & Replace(txtCari.Text, "'", "''") & "%' AND Lunas=0 AND Customer='" & Replace(Piutang_Faktur.txtKode_C.Text, "'", "''") & "'  Order By NoFaktur"
            End If
        End If
        Application.DoEvents()
        SELECT_JualHead()
        DGX_JualHead()
        FORMAT_DGX()
    End Sub
    Private Sub cboCari_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboCari.SelectedIndexChanged
        txtCari.Select()
    End Sub
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        ' Opens the report form as an MDI child and passes on this form's date range. The end date
        ' is moved to 23:59:59 so that invoices timed later on the last day are still included.
        With R_Sales_Head
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .dtDari.Value = dtDari.Value.Date
            .dtSampai.Value = CDate(dtSampai.Value.Date & " 23:59:59")
        End With
    End Sub

    ''' <summary>
    ''' Fires after any detail cell is edited, but only Lokasi is written, whichever cell changed.
    ''' The row is identified by column 0 (invoice number) and column 1 (line index). Values go in
    ''' as parameters, so no quote escaping is needed here.
    ''' </summary>
    Private Sub DGX_Detail_CellEndEdit(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX_Detail.CellEndEdit
        Dim Command As New SqlClient.SqlCommand
        Try

            With Command
                .CommandText = "UPDATE JualDetail SET Lokasi=@Lokasi WHERE NoFak=@NoFak AND Idx=@Idx"
                .Parameters.AddWithValue("@Lokasi", Convert.ToString(DGX_Detail(15, DGX_Detail.CurrentRow.Index).Value))
                .Parameters.AddWithValue("@NoFak", Convert.ToString(DGX_Detail(0, DGX_Detail.CurrentRow.Index).Value))
                .Parameters.AddWithValue("@Idx", Convert.ToString(DGX_Detail(1, DGX_Detail.CurrentRow.Index).Value))
                ' Passes this handler's own name along with the command. Any exception goes to
                ' HandleError in the Catch block below.
                SQL_Safe.ExecuteNonQuerySafe(Command, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
End Class
