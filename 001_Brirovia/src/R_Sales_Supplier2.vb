' A Windows Forms report that lists per-item stock, sales and order figures from
' Lokasi_Stock_Sales, optionally narrowed to one supplier (Consignor) or to a name search. The two
' buttons, the supplier combo and the search box each write a query into strSQLSalesSupplier and
' then call Show_Data. Show_Data fills dtSalesSupplier, binds it to DGX, formats the columns and
' colours each row. Load sets the size, colours, background theme, default date range and supplier
' list. The date pickers only update Dari and Sampai and call ProsesData, which just resets the
' cursor.
Imports DevComponents
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Public Class R_Sales_Supplier2
    ''' <summary>
    ''' When set to "Sales" before the form loads, Load keeps the designer size instead of fitting
    ''' the form to MDI_Parent.
    ''' </summary>
    Public Source As String = ""
    Private CSVPath As String
    ''' <summary>
    ''' Query run by Show_Data; every caller must assign it first, because Show_Data reads it as it
    ''' stands.
    ''' </summary>
    Public strSQLSalesSupplier As String
    Public cmdSalesSupplier As SqlCommand
    Public daSalesSupplier As SqlDataAdapter
    Public drSalesSupplier As SqlDataReader
    ''' <summary>
    ''' Created once with the form and passed to DTCreate on every query, then bound to DGX.
    ''' </summary>
    Public dtSalesSupplier As New DataTable
    Public dvSalesSupplier As DataView
    ''' <summary>
    ''' Defaults to yesterday at midnight, and Dari to seven days before that; if today is day 10 of
    ''' a month, Sampai is day 9 and Dari is day 2.
    ''' </summary>
    Dim Sampai As Date = DateAdd(DateInterval.Day, -1, Date.Today.Date)
    Dim Dari As Date = DateAdd(DateInterval.Day, -7, Sampai)
    ''' <summary>
    ''' SelectedValue yields Kode, which the query handlers compare with the Consignor column.
    ''' </summary>
    Private Sub Fill_Supplier()
        With cboSupplier
            .DataSource = dtSupplierStartup
            .DisplayMember = "Nama"
            .ValueMember = "Kode"
        End With
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fits inside the MDI parent, minus its ribbon, its status strip and a 40-pixel margin.
        If Source <> "Sales" Then
            Me.Size = New Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)
        End If
        ' Style indexes 0 to 9 each get a back colour; any other value keeps the designer colour.
        Me.StyleManager.ManagerStyle = My.Settings.Style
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

        ' Green Doted is tiled while the other images are stretched; an unrecognised theme leaves
        ' the background image unchanged.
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

        ' If these assignments change the pickers' values, their ValueChanged handlers run and may
        ' update Dari or Sampai.
        dtSampai.Value = Sampai
        dtDari.Value = Dari

        ' Legend swatches use the same four colours that Show_Data gives the grid rows.
        PanelRed.BackColor = Color.Red
        lblRed.BackColor = Color.Red
        PanelGreen.BackColor = Color.Green
        lblGreen.BackColor = Color.Green
        PanelYellow.BackColor = Color.Yellow
        lblYellow.BackColor = Color.Yellow
        PanelWhite.BackColor = Color.White
        lblWhite.BackColor = Color.White

        Fill_Supplier()
    End Sub

    ''' <summary>
    ''' ProsesData only restores the default cursor, so the grid stays empty until a button, a
    ''' supplier choice or a search fills it.
    ''' </summary>
    Private Sub R_Sales_Supplier2_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ProsesData()
    End Sub

    Sub ProsesData()
        Me.Cursor = Cursors.Default
    End Sub

    Sub Show_Data()
        Try
            ' A query error is reported through HandleError, but the grid is still bound and
            ' formatted afterwards.
            DTCreate(strSQLSalesSupplier, dtSalesSupplier)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        With DGX
            .DataSource = dtSalesSupplier
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            ' These column names must match the aliases selected by every query built in this
            ' form.
            .Columns("Lokasi").Width = 40
            .Columns("Kode").Width = 100
            .Columns("Nama").Width = 500
            With .Columns("HPP")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' With this format 1234567 shows as 1,234,567 (using the culture's separator), and
                ' 0 shows as an empty cell, because # digits are dropped when insignificant.
                .DefaultCellStyle.Format = "###,###"
                .ReadOnly = True
            End With
            With .Columns("Harga")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###"
                .ReadOnly = True
            End With
            .Columns("Satuan").Width = 60
            With .Columns("Stock")
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###"
                .ReadOnly = True
            End With
            With .Columns("Jual")
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###"
                .ReadOnly = True
                .DefaultCellStyle.Font = New Font(DGX.DefaultCellStyle.Font, FontStyle.Bold)
            End With
            With .Columns("Order")
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###"
                .ReadOnly = True
            End With
            With .Columns("Total Order")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###"
                .ReadOnly = True
            End With

            ' Traced: Order 5 with Stock -2 turns red; Order 5 with Stock 3 turns green; Order 0
            ' with Stock 0 and Jual 0 turns yellow; anything else turns white. A row with Order
            ' above zero never reaches the yellow test.
            For x As Integer = 0 To .RowCount - 1
                If .Rows(x).Cells("Order").Value > 0 And .Rows(x).Cells("Stock").Value < 0 Then
                    .Rows(x).DefaultCellStyle.BackColor = Color.Red
                ElseIf .Rows(x).Cells("Order").Value > 0 And .Rows(x).Cells("Stock").Value >= 0 Then
                    .Rows(x).DefaultCellStyle.BackColor = Color.Green
                ElseIf .Rows(x).Cells("Stock").Value = 0 And .Rows(x).Cells("Jual").Value = 0 And .Rows(x).Cells("Order").Value = 0 Then
                    .Rows(x).DefaultCellStyle.BackColor = Color.Yellow
                Else
                    .Rows(x).DefaultCellStyle.BackColor = Color.White
                End If
            Next
        End With
    End Sub
   
    Private Sub btnSumariesStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSumariesStock.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' "TAMPILKAN SEMUA" or empty text means no supplier filter. Rows are sorted by Order
            ' descending, so items to be ordered come first, then by JENIS and NAMA.
            If cboSupplier.Text = "TAMPILKAN SEMUA" Or cboSupplier.Text = "" Then
                strSQLSalesSupplier = "SELECT Lokasi,Kode,Nama,HPP,Harga,Satuan,Stock,Jual,[Order],[Total Order] FROM Lokasi_Stock_Sales " & _
                        "ORDER BY [Order] DESC, JENIS ASC,NAMA ASC"
            Else
                ' Doubling single quotes keeps a code such as A'B inside the SQL literal as A''B.
                strSQLSalesSupplier = "SELECT Lokasi,Kode,Nama,HPP,Harga,Satuan,Stock,Jual,[Order],[Total Order] FROM Lokasi_Stock_Sales " & _
                                      "WHERE Consignor='" & Replace(cboSupplier.SelectedValue.ToString, "'", "''") & "'" & _
                                      " ORDER BY [Order] DESC, JENIS ASC,NAMA ASC"
            End If
            Show_Data()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnSumariesStock2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSumariesStock2.Click
        ' This report needs a specific supplier and lists only that supplier's rows with Order
        ' above zero.
        If cboSupplier.Text = "TAMPILKAN SEMUA" Or cboSupplier.Text = "" Then
            MsgBox("Pilih Supplier", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Try
            strSQLSalesSupplier = "SELECT Lokasi,Kode,Nama,HPP,Harga,Satuan,Stock,Jual,[Order],[Total Order] FROM Lokasi_Stock_Sales " & _
                        "WHERE Consignor='" & Replace(cboSupplier.SelectedValue.ToString, "'", "''") & "' AND [Order]>0 ORDER BY  JENIS ASC,NAMA ASC"
            Show_Data()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Re-queries on every keystroke. An empty search text matches every name, since the pattern
    ''' becomes '%%'. Unlike the first button, the sort does not put Order first.
    ''' </summary>
    Private Sub txtCariNama_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCariNama.TextChanged
        If cboSupplier.Text = "TAMPILKAN SEMUA" Or cboSupplier.Text = "" Then
            strSQLSalesSupplier = "SELECT Lokasi,Kode,Nama,HPP,Harga,Satuan,Stock,Jual,[Order],[Total Order] FROM Lokasi_Stock_Sales " & _
                        "WHERE Nama Like '%" & Replace(txtCariNama.Text, "'", "''") & "%' " & _
                        "ORDER BY JENIS ASC,NAMA ASC"
        Else
            ' Convert.ToString turns a Nothing SelectedValue into an empty string rather than
            ' throwing.
            strSQLSalesSupplier = "SELECT Lokasi,Kode,Nama,HPP,Harga,Satuan,Stock,Jual,[Order],[Total Order] FROM Lokasi_Stock_Sales " & _
                                     "WHERE Nama Like '%" & Replace(txtCariNama.Text, "'", "''") & "%' AND Consignor='" & Replace(Convert.ToString(cboSupplier.SelectedValue), "'", "''") & "'" & _
                                     " ORDER BY JENIS ASC,NAMA ASC"
        End If
        Show_Data()
    End Sub

    Private Sub cboSupplier_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSupplier.KeyDown
        ' Enter moves focus to the name search and runs the same supplier query as the first
        ' button.
        If e.KeyCode = Keys.Enter Then
            txtCariNama.Select()
            btnSumariesStock.PerformClick()
        End If
    End Sub

    Private Sub cboSupplier_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSupplier.SelectionChangeCommitted
        Try
            ' Copies the chosen item's display text into Text, because the button handler decides
            ' between all suppliers and one supplier from Text. Exceptions here are swallowed.
            cboSupplier.Text = cboSupplier.GetItemText(cboSupplier.SelectedItem)
            txtCariNama.Select()
            btnSumariesStock.PerformClick()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DGX_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        ' Uses the default Stock_Opname instance. Source and the item code are set before
        ' CEK_Barang, so the check runs on the double-clicked row's Kode.
        With Stock_Opname
            .Source = "Sales"
            .txtKodeBarang.Text = DGX.Item("Kode", DGX.CurrentRow.Index).Value
            .Show()
            .Focus()
            .CEK_Barang()
        End With
    End Sub

    Private Sub dtDari_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtDari.ValueChanged
        ' Returning on an unchanged date avoids calling ProsesData again.
        If dtDari.Value.Date = Dari Then Exit Sub
        Dari = dtDari.Value.Date
        ProsesData()
    End Sub

    Private Sub dtSampai_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtSampai.ValueChanged
        ' Sampai is kept as the end of the chosen day, so day 9 becomes day 9 at 23:59:59, and the
        ' comparison is made against that same end-of-day value.
        If CDate(dtSampai.Value.Date & " 23:59:59") = Sampai Then Exit Sub
        Sampai = CDate(dtSampai.Value.Date & " 23:59:59")
        ProsesData()
    End Sub
End Class
