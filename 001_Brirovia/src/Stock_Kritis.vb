''' <summary>
''' Lists the items whose stock is below their minimum, and lets the user print or export that list.
''' On load the form fits its height to the MDI parent and applies the saved style and theme. It
''' then runs SELECT_Stock, DGX_Stock and FORMAT_DGX in that order: query, bind, format. All three
''' share dtStock_Kritis, which the export handler also refreshes and copies into an .xls file.
''' </summary>
Public Class Stock_Kritis

    Sub SELECT_Stock()
        Try
            ' The strict "<" leaves out items whose stock equals the minimum. The result lands in
            ' the shared dtStock_Kritis that the grid and the export read.
            Fungsi.DTCreate("Select * FROM Stock_Kritis WHERE Stock < Stock_Minimum", dtStock_Kritis)
        Catch ex As Exception
            ' The exception is handed to Fungsi.HandleError and not rethrown, so the load sequence
            ' carries on to binding and formatting.
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        
    End Sub

    Sub DGX_Stock()
        With DGX
            ' FORMAT_DGX addresses columns by position, so it must run after this binding has
            ' created them.
            .DataSource = dtStock_Kritis
        End With
    End Sub

    Sub FORMAT_DGX()
        With DGX
            ' Users cannot type into cells; only code can change them.
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor

            ' Indexes follow the column order of "Select * FROM Stock_Kritis". If the table's
            ' columns are reordered, the widths and formats land on the wrong fields, and fewer
            ' than eight columns throws.
            .Columns(0).Width = 100
            .Columns(1).Width = 210
            .Columns(2).Width = 50
            With .Columns(3)
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' For example, 1234.5 shows as "1,234.50" where the culture groups with commas.
                ' The two trailing zero placeholders always give two decimals.
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns(4)
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns(5)
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            .Columns(6).Width = 100
            ' The eighth column stays in the data and the export but is not shown.
            .Columns(7).Visible = False

        End With
    End Sub

    Private Sub Stock_Kritis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor

        ' Caps the height to the parent's free area. With a parent of 800, a ribbon of 150 and a
        ' status strip of 22, the limit is 800-150-22-30=598, so a 650-tall form becomes 598 and
        ' keeps its width.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New System.Drawing.Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If


        ' Only style values 0 to 9 set a colour; any other value leaves the designer BackColor.
        ' FORMAT_DGX reuses this colour for alternating rows, so it must be set first.
        StyleManager.ManagerStyle = My.Settings.Style
        If My.Settings.Style = 0 Then Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        If My.Settings.Style = 1 Then Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(214, Byte), Integer))
        If My.Settings.Style = 2 Then Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer))
        If My.Settings.Style = 3 Then Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        If My.Settings.Style = 4 Then Me.BackColor = System.Drawing.Color.WhiteSmoke
        If My.Settings.Style = 5 Then Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer))
        If My.Settings.Style = 6 Then Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        If My.Settings.Style = 7 Then Me.BackColor = System.Drawing.Color.WhiteSmoke
        If My.Settings.Style = 8 Then Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(226, Byte), Integer))
        If My.Settings.Style = 9 Then Me.BackColor = System.Drawing.Color.White

        ' A theme name not matched here leaves the current background image unchanged.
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

        ' The order matters: fill the table, bind it, then format the generated columns.
        SELECT_Stock()
        DGX_Stock()
        FORMAT_DGX()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        ' The Reports form's label takes this text before the form is shown.
        ReportType = "Stock Kritis"
        With Reports
            .MdiParent = MDI_Parent
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            ' Preview starts straight away, and the GroupBox is hidden after it.
            .btnPreview.PerformClick()
            .GroupBox.Visible = False
        End With

    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim Result As DialogResult = ExportFolder.ShowDialog()
        If Result = Windows.Forms.DialogResult.OK Then
            ' Querying again makes the export hold current data rather than what the grid showed
            ' at load.
            SELECT_Stock()
            Dim dsSales As New DataSet
            Dim Directory As String

            ' A copy is added because a DataTable can belong to only one DataSet, and the original
            ' stays bound to the grid.
            dsSales.Tables.Add(dtStock_Kritis.Copy())
            Directory = ExportFolder.SelectedPath & "\Stock Kritis.xls"

            Fungsi.WriteXLSFile(Directory, dsSales, "Stock Kritis")
        End If

    End Sub

End Class
