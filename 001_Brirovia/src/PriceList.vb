' Shows the MoPulPriceList table in a grid, lets the user search it, and sends the chosen entry to
' the Sales form. On Shown the table is loaded into dtMoPulPriceList. If that gives two rows or
' fewer, Sales.GetPriceList is called and the table is loaded again. A DataView over the table
' feeds the grid through PopulateDG and is rebuilt on every keystroke in the filter box.
' Double-clicking a row copies its code and type into Sales and closes the form.
Imports System.Data.SqlClient
Public Class PriceList
    Public strSQLMoPulPriceList, strSQLInsertMoPulPriceList, strSQLDeleteMoPulPriceList, strSQLUpdateMoPulPriceList As String
    Public cmdMoPulPriceList As SqlCommand
    Public daMoPulPriceList As SqlDataAdapter
    Public drMoPulPriceList As SqlDataReader
    ''' <summary>
    ''' Shared by SELECT_MoPulPriceList and by every DataView built in this form, so a reload is
    ''' seen by the next view that is built.
    ''' </summary>
    Public dtMoPulPriceList As New DataTable
    Public dvMoPulPriceList As DataView
    Public cmdSumMoPulPriceList As SqlCommand
    Dim DV As New DataView
    ''' <summary>
    ''' Filter is set to empty on Shown and prefixed to FilterSearch, so the search clauses make up
    ''' the whole row filter.
    ''' </summary>
    Dim Filter, FilterSearch As String
    Dim Mopul As Sales

    Sub SELECT_MoPulPriceList()
        Try
            ' Passes the query and the shared table to DTCreate; an exception is routed to
            ' HandleError rather than thrown to the caller.
            DTCreate("Select * From MoPulPriceList Order By Kode", dtMoPulPriceList)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Private Sub PriceList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Style is a numeric setting cast to the DotNetBar style enum; values 0 through 9 also
        ' pick a back color below, and other values leave the back color unchanged.
        StyleManager.ManagerStyle = CType(My.Settings.Style, DevComponents.DotNetBar.eStyle)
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
        ' A theme name not listed here keeps whatever background image the form already has.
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
        Icon = My.Resources.edc
        txtFilter.Select()
    End Sub

    Private Sub PriceList_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Cursor = Cursors.WaitCursor
        Try
            SELECT_MoPulPriceList()
            ' Two or fewer rows are treated as a list that needs filling: Sales is asked for the
            ' price list, and the table is read again before the view is built.
            If dtMoPulPriceList.Rows.Count <= 2 Then
                Me.Cursor = Cursors.WaitCursor
                ' Mopul is bound to the default Sales form instance only the first time it is
                ' needed.
                If Mopul Is Nothing Then Mopul = Sales
                Mopul.GetPriceList()
                SELECT_MoPulPriceList()
                Me.Cursor = Cursors.Default
            End If
            Filter = ""
            DV = New DataView(dtMoPulPriceList, Filter, "Kode ASC,Operator ASC,Harga ASC", DataViewRowState.CurrentRows)
            PopulateDG()
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        Cursor = Cursors.Default
    End Sub

    Public Sub PopulateDG()
        With DG
            .DataSource = DV
            ' Columns 2 and 3 are addressed by position, so they depend on the column order
            ' returned by the Select * query.
            .Columns.Item(2).Width = 300
            With .Columns.Item(3)
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            With .Columns.Item("HPP")
                .Visible = False
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Groups thousands with no decimals, so 12500 shows as 12,500 under a culture that
                ' uses a comma separator.
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns.Item("Harga")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            ' Deskripsi is relabelled and widened only when the bound table has such a column.
            If .Columns.Contains("Deskripsi") Then
                With .Columns.Item("Deskripsi")
                    .HeaderText = "Keterangan"
                    .Width = 320
                End With
            End If
        End With
    End Sub

    Private Sub txtFilter_TextChanged(sender As Object, e As EventArgs) Handles txtFilter.TextChanged
        Dim Pattern As String = ""
        For Each c As Char In txtFilter.Text
            ' Brackets, * and % are wrapped in brackets so the DataView LIKE treats them as
            ' literal characters, and a quote is doubled so it stays inside the string literal;
            ' typing 50% gives the pattern 50[%].
            If c = "["c OrElse c = "]"c OrElse c = "*"c OrElse c = "%"c Then
                Pattern &= "[" & c & "]"
            ElseIf c = "'"c Then
                Pattern &= "''"
            Else
                Pattern &= c
            End If
        Next
        ' Matches the typed text anywhere in Kode, Operator or Nominal, with the clauses joined by
        ' OR.
        FilterSearch = "Kode like '%" & Pattern & "%' OR Operator like '%" & Pattern & "%' OR Nominal like '%" & Pattern & "%'"
        DV = New DataView(dtMoPulPriceList, Filter & FilterSearch,
        "Kode ASC,Operator ASC,Harga ASC", DataViewRowState.CurrentRows)
        PopulateDG()
    End Sub
    Private Sub DG_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        If DG.CurrentRow Is Nothing Then Exit Sub
        With Sales
            ' Column 0 is taken as the product code and is written to the default Sales instance,
            ' not through Mopul.
            .txtKodePulsa.Text = DG.Item(0, DG.CurrentRow.Index).Value
            ' Column 4 holds the type; pulsa and data both map to the single Pulsa/Data choice,
            ' and any other value is copied as it is.
            If DG.Item(4, DG.CurrentRow.Index).Value.ToString = "pulsa" Or DG.Item(4, DG.CurrentRow.Index).Value.ToString = "data" Then
                .cboTipe.Text = "Pulsa/Data"
            Else
                .cboTipe.Text = DG.Item(4, DG.CurrentRow.Index).Value
            End If
        End With
        Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
