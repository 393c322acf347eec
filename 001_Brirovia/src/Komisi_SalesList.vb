''' <summary>
''' A Windows Forms list of sales invoices from Jual_Head that have no matching NoTrx row in Komisi
''' yet, filtered by a date range and an optional text search. Each refresh or search first builds
''' the SQL text in the shared strSQLJualHead. It then runs SELECT_JualHead, DGX_JualHead and
''' FORMAT_DGX in that order, because each step needs the one before it. Double-clicking a row, or
''' pressing Enter on it, opens the Komisi form and passes it the row's first cell value. The form
''' shares Ds, strSQLJualHead, MDI_Parent and the Komisi form instance with the rest of the program.
''' </summary>
Public Class Komisi_SalesList
    ''' <summary>
    ''' Pressing Enter in the grid opens Komisi only when this is set to "Komisi". Double-clicking a
    ''' row does not check it.
    ''' </summary>
    Public Status_Form As String
    Private Stock, Stock_New As Double
    Private Kode_Stock As String
    Private Stock_Changed As Double

#Region " Tabel JualHead "

    ''' <summary>
    ''' Runs whatever query is in strSQLJualHead, so the caller must set it first. The result
    ''' replaces the shared Ds and holds a table named "JualHead". Exceptions are passed to
    ''' HandleError and do not stop the form.
    ''' </summary>
    Public Sub SELECT_JualHead()
        Try
            Ds = DataTableFromAdapter(strSQLJualHead, "JualHead")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' The DataMember must match the table name used in SELECT_JualHead, or the grid cannot resolve
    ''' the table.
    ''' </summary>
    Public Sub DGX_JualHead()
        With DGX
            .DataSource = Ds.DefaultViewManager
            .DataMember = "JualHead"
        End With
    End Sub

    ''' <summary>
    ''' Looks up columns by their database names. A column missing from the Select * result returns
    ''' Nothing, and setting its properties then throws. This runs after every rebind so the layout
    ''' is applied to the current columns.
    ''' </summary>
    Public Sub FORMAT_DGX()
        With DGX
            ' Typing cannot start an edit. Disc_Akhir and Charge are not marked read-only, but
            ' they can still change only through code.
            .EditMode = DataGridViewEditMode.EditProgrammatically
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
                .Visible = False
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
                ' Groups thousands with the current culture's separator and shows no decimals, so
                ' 1234567.4 displays as 1,234,567.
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
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Charge")
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns("Sisa")
                .Visible = False
            End With
            .Columns("Jurnal_ID").Visible = False
            .Columns("SalesType").Visible = False
            With .Columns("Lunas")
                .Visible = False
            End With
            With .Columns("Sisa_Faktur")
                .Visible = False
            End With
            With .Columns("Salesman")
                .Visible = False
            End With
            With .Columns("Piutang")
                .Visible = False
            End With
            With .Columns("Kas_ID")
                .Visible = False
            End With
            ' The Dokter column is shown only when the Apotek setting is on.
            If Not My.Settings.Apotek Then
                .Columns("Dokter").Visible = False
            End If
        End With
    End Sub
#End Region

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Lists invoices whose NoFaktur does not yet appear in Komisi.NoTrx and whose TglFaktur
        ' lies between the two pickers. The picker Text values go into the SQL as quoted literals.
        strSQLJualHead = "Select * From Jual_Head Where NoFaktur NOT IN (SELECT NoTrx FROM Komisi) AND TglFaktur Between '" & dtDari.Text & "' AND '" & dtSampai.Text & "' Order By NoFaktur"
        ' Lets pending UI messages run before the query blocks the thread.
        System.Windows.Forms.Application.DoEvents()
        SELECT_JualHead()
        DGX_JualHead()
        FORMAT_DGX()
    End Sub

    Private Sub DGX_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        ' Stops the handler when no row is current, for example on an empty grid.
        If DGX.CurrentRow Is Nothing Then Exit Sub
        With Komisi
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
            ' Copies the first grid column's value into Komisi's invoice box. It must be set
            ' before CEK_Sales runs.
            .txtNoTrx.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
            .CEK_Sales()
        End With
    End Sub

    Private Sub DGX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
        ' Only Enter on a non-empty grid does anything here.
        If DGX.RowCount > 0 Then
            If e.KeyCode = Keys.Enter Then
                If Status_Form = "Komisi" Then
                    With Komisi
                        .MdiParent = MDI_Parent
                        .Show()
                        .Focus()
                        .txtNoTrx.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
                        .CEK_Sales()
                    End With
                End If
            End If
        End If
    End Sub

    Private Sub Sales_List_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shrinks the form so it fits below the ribbon and above the status strip, with a 30-pixel
        ' margin. For example, a parent 800 high with a 150 ribbon and a 22 status strip caps the
        ' height at 598.
        If Me.Size.Height > (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30) Then
            Me.Size = New System.Drawing.Size(Me.Width, (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30))
        End If

        ' Setting values 0 to 9 each pick a back colour. Any other value keeps the designer
        ' colour.
        StyleManager.ManagerStyle = My.Settings.Style
        If My.Settings.Style = 0 Then
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        End If
        If My.Settings.Style = 1 Then
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(214, Byte), Integer))
        End If
        If My.Settings.Style = 2 Then
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer))
        End If
        If My.Settings.Style = 3 Then
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        End If
        If My.Settings.Style = 4 Then
            Me.BackColor = System.Drawing.Color.WhiteSmoke
        End If
        If My.Settings.Style = 5 Then
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer))
        End If
        If My.Settings.Style = 6 Then
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        End If
        If My.Settings.Style = 7 Then
            Me.BackColor = System.Drawing.Color.WhiteSmoke
        End If
        If My.Settings.Style = 8 Then
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(226, Byte), Integer))
        End If
        If My.Settings.Style = 9 Then
            Me.BackColor = System.Drawing.Color.White
        End If

        ' A theme name not listed here leaves the background image unchanged.
        If My.Settings.Theme = "Silver" Then
            Me.BackgroundImage = My.Resources.Resources.Silver
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            Me.BackgroundImage = My.Resources.Resources.Light_Blue
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            Me.BackgroundImage = My.Resources.Resources.Green_Doted
            Me.BackgroundImageLayout = ImageLayout.Tile
        ElseIf My.Settings.Theme = "Pink" Then
            Me.BackgroundImage = My.Resources.Resources.Pink
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Yellow" Then
            Me.BackgroundImage = My.Resources.Resources.Yellow
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Violet" Then
            Me.BackgroundImage = My.Resources.Resources.Violet
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "None" Then
            Me.BackgroundImage = Nothing
        End If

        ' The item texts are real column names, because txtCari_TextChanged puts cboCari.Text
        ' straight into the WHERE clause.
        With cboCari
            .Items.Add("Nama")
            .Items.Add("NoFaktur")
            .Text = "Nama"
        End With

        ' Both pickers start at today, so the first load shows only today's invoices still without
        ' commission.
        dtDari.Value = Date.Today.Date
        dtSampai.Value = Date.Today.Date
        txtCari.Select()
        ' Runs the same query path as a manual refresh.
        btnRefresh.PerformClick()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtCari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCari.KeyDown
        ' Moves focus to the grid so a second Enter opens the selected invoice.
        If e.KeyCode = Keys.Enter And DGX.RowCount > 0 Then
            DGX.Focus()
        End If
    End Sub

    Private Sub txtCari_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCari.KeyPress
        ' Swallows typed apostrophes. Pasted text can still contain them, and the search query
        ' doubles them.
        e.Handled = "'".Contains(e.KeyChar.ToString())
    End Sub

    Private Sub txtCari_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCari.TextChanged
        ' Matches the chosen column as a substring within the date range and requeries on every
        ' keystroke. For example, with Nama selected and "ab" typed, the condition becomes Nama
        ' Like '%ab%'.
        strSQLJualHead = "Select * From Jual_Head Where NoFaktur NOT IN (SELECT NoTrx FROM Komisi) AND " & cboCari.Text & " Like '%" & txtCari.Text.Replace("'", "''") & "%' AND TglFaktur Between '" & dtDari.Text & "' AND '" & dtSampai.Text & "' Order By NoFaktur"
        System.Windows.Forms.Application.DoEvents()
        SELECT_JualHead()
        DGX_JualHead()
        FORMAT_DGX()
    End Sub

    Private Sub cboCari_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCari.SelectedIndexChanged
        ' Returns focus to the search box after the search column changes.
        txtCari.Select()
    End Sub

    Private Sub btnSwitch_Click(sender As System.Object, e As System.EventArgs) Handles btnSwitch.Click
        ' Opens the commission list form and then closes this form.
        With Komisi_List
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
        Me.Close()
    End Sub
End Class
