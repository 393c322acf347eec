''' <summary>
''' A Windows form for managing each customer's special item prices, stored in the CSP table. A
''' customer code is first checked against Customer_Detail. That unlocks the grid of the customer's
''' CSP rows, which can be filtered by item name, filled from every Barang row, edited price by
''' price, or deleted one row at a time or all at once. Every reload follows the same order of
''' calls: set the shared strSQLCSP, then SELECT_CSP to fill dtCSP, then DGX_CSP to bind it, then
''' FORMAT_DGX to style it. FORMAT_DGX must run last because the grid columns only exist after
''' binding.
''' </summary>
Public Class CSP
    ''' <summary>
    ''' Looks up the typed code with a parameterized query. On a match it shows the name and
    ''' disables the code box; btnAddAll reads that disabled state as "customer loaded". It then
    ''' moves focus to the name filter and loads that customer's CSP rows sorted by NamaBrg.
    ''' </summary>
    Sub CEK_Customer()
        Dim ksr As New SqlClient.SqlCommand
        With ksr
            .CommandText = "Select * From Customer_Detail WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKode.Text)
        End With
        Try
            Reader = SQL_Safe.ExecuteReaderSafe(ksr)
            If Reader.Read Then
                txtNama.Text = Reader!Nama

                txtKode.Enabled = False
                txtCariNama.Select()

                ' Doubling single quotes keeps the code inside the SQL literal, so O'Neil becomes
                ' 'O''Neil'.
                strSQLCSP = "SELECT * FROM CSP WHERE Customer='" & txtKode.Text.Replace("'", "''") & "' Order By NamaBrg"
                SELECT_CSP()
                DGX_CSP()
                FORMAT_DGX()
            Else
                MsgBox("Customer Tidak Ditemukan.", MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message)
        End Try
    End Sub

    Sub SELECT_CSP()
        Try
            Fungsi.DTCreate(strSQLCSP, dtCSP)
        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Sub DGX_CSP()
        With DGX
            .DataSource = dtCSP
        End With
    End Sub

    ''' <summary>
    ''' Columns 0 and 1 are hidden but stay in the grid. Column 0 holds the CSP key used by the edit
    ''' and delete handlers. Only column 4, the price, is left editable. If the grid has fewer than
    ''' five columns, the indexing throws and the remaining styling is silently skipped.
    ''' </summary>
    Sub FORMAT_DGX()
        Try
            With DGX
                ' Alternate rows take the form colour chosen in CSP_Load.
                .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor

                .Columns(0).Visible = False
                .Columns(1).Visible = False

                With .Columns(2)
                    .Width = 100
                    .ReadOnly = True
                End With

                With .Columns(3)
                    .Width = 200
                    .ReadOnly = True
                End With

                With .Columns(4)
                    .Width = 70
                    ' Groups thousands and always shows two decimals, so 1234.5 displays as
                    ' 1,234.50.
                    .DefaultCellStyle.Format = "###,##0.#0"
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End With
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CSP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        StyleManager.ManagerStyle = CType(My.Settings.Style, DevComponents.DotNetBar.eStyle)
        ' Style indexes 0 to 9 each pick a back colour. Any other value keeps the designer colour.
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

        ' Green Doted is the only theme that tiles its image; the others stretch. An unrecognised
        ' theme name leaves the background image unchanged.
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
    End Sub

    Private Sub txtKode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKode.KeyDown
        ' Enter runs the customer lookup, and F5 opens the search form through the search button.
        If e.KeyCode = Keys.Enter Then
            CEK_Customer()

        ElseIf e.KeyCode = Keys.F5 Then
            btnSearch.PerformClick()
        End If
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        With Find_Customer
            .MdiParent = MDI_Parent
            ' Status is set to "CSP" before the form is shown.
            .Status = "CSP"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub txtCariNama_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCariNama.TextChanged
        ' Runs on every keystroke. An empty filter gives LIKE '%%', which lists all of the
        ' customer's rows; typing "kop" keeps only names containing "kop".
        strSQLCSP = "SELECT * FROM CSP WHERE Customer='" & txtKode.Text.Replace("'", "''") & "' AND NamaBrg Like '%" & txtCariNama.Text.Replace("'", "''") & "%' Order By NamaBrg"
        SELECT_CSP()
        DGX_CSP()
        FORMAT_DGX()
    End Sub

    Private Sub btnAddAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAll.Click
        ' The code box stays enabled until CEK_Customer has loaded a customer.
        If txtKode.Enabled Then
            MsgBox("Customer Tidak Ditemukan.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Copies every Barang row into CSP for this customer, using the item's current selling
        ' price as the starting special price.
        PB.Value = 0

        Dim Kode As String
        Dim NoTrans As String = txtKode.Text
        Dim NoTrans2 As String = txtNama.Text
        Dim Kode2 As String
        Dim Nama2 As String
        Dim HargaJual As String

        DTCreate("SELECT * FROM Barang", dtBarang_CSP)
        ' The counter's maximum is the item count, so after one step per row it ends exactly full.
        PB.Maximum = dtBarang_CSP.Rows.Count

        ' The button is disabled because DoEvents inside the loop would otherwise let a second
        ' click start the same copy again.
        btnAddAll.Enabled = False
        For Each MYDR As DataRow In dtBarang_CSP.Rows
            Try
                Application.DoEvents()
                Me.Cursor = Cursors.WaitCursor

                ' Each row's key is the customer code followed by the item code, so customer C01
                ' and item B005 give C01B005.
                Kode = NoTrans + MYDR(0)

                ' Columns 0, 1 and 7 of Barang supply the item code, name and selling price.
                Kode2 = MYDR(0)
                Nama2 = MYDR(1)
                HargaJual = MYDR(7)

                Dim ksr As New SqlClient.SqlCommand
                With ksr
                    ' The VALUES list is positional, so it depends on the CSP column order: key,
                    ' customer, item code, name, price.
                    .CommandText = "INSERT INTO CSP VALUES(@Kode,@Customer,@KodeBrg,@NamaBrg,@Harga)"
                    .Parameters.AddWithValue("@Kode", Kode)
                    .Parameters.AddWithValue("@Customer", NoTrans)
                    .Parameters.AddWithValue("@KodeBrg", Kode2)
                    .Parameters.AddWithValue("@NamaBrg", Nama2)
                    .Parameters.AddWithValue("@Harga", HargaJual)
                    SQL_Safe.ExecuteNonQuerySafe(ksr, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
                PB.Value += 1
            Catch ex As Exception
                ' A row whose insert fails is skipped, but the counter still advances so it ends
                ' full.
                PB.Value += 1
            End Try
        Next
        btnAddAll.Enabled = True

        ' The list is reloaded once, after the loop, so all newly inserted rows appear together.
        strSQLCSP = "SELECT * FROM CSP WHERE Customer='" & txtKode.Text.Replace("'", "''") & "' Order By NamaBrg"
        SELECT_CSP()
        DGX_CSP()
        FORMAT_DGX()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' After a Yes, removes every CSP row for the current code and reloads the now-empty list.
        Msg = MsgBox("Delete All Special Price For " & txtNama.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If Msg = vbYes Then
            Dim ksr As New SqlClient.SqlCommand
            With ksr
                .CommandText = "DELETE FROM CSP WHERE Customer=@Customer"
                .Parameters.AddWithValue("@Customer", txtKode.Text)
                Try
                    SQL_Safe.ExecuteNonQuerySafe(ksr, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                    strSQLCSP = "SELECT * FROM CSP WHERE Customer='" & txtKode.Text.Replace("'", "''") & "'"
                    SELECT_CSP()
                    DGX_CSP()
                    FORMAT_DGX()
                Catch ex As Exception
                    Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
            End With
        End If
    End Sub

    ''' <summary>
    ''' Saves the edited price in column 4 to the row whose CSP key is in the hidden column 0. The
    ''' row is read from CurrentRow, not from the event arguments.
    ''' </summary>
    Private Sub DGX_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellEndEdit
        Dim ksr As New SqlClient.SqlCommand
        With ksr
            .CommandText = "UPDATE CSP SET Harga=@Harga WHERE CSP=@CSP"
            .Parameters.AddWithValue("@Harga", DGX.Item(4, DGX.CurrentRow.Index).Value)
            .Parameters.AddWithValue("@CSP", DGX.Item(0, DGX.CurrentRow.Index).Value)
            Try
                SQL_Safe.ExecuteNonQuerySafe(ksr, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    Private Sub DGX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
        ' Exits early on an empty grid, because CurrentRow would then have no row to read.
        If DGX.RowCount < 1 Then Exit Sub
        If e.KeyCode = Keys.Delete Then
            Msg = MsgBox("Delete?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If Msg = vbYes Then
                Dim ksr As New SqlClient.SqlCommand
                With ksr
                    .CommandText = "DELETE FROM CSP WHERE CSP=@CSP"
                    ' Deletes only the current row, matched by its key, then reloads the
                    ' customer's list without sorting.
                    .Parameters.AddWithValue("@CSP", DGX.Item(0, DGX.CurrentRow.Index).Value)
                    Try
                        SQL_Safe.ExecuteNonQuerySafe(ksr, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                        strSQLCSP = "SELECT * FROM CSP WHERE Customer='" & txtKode.Text.Replace("'", "''") & "'"
                        SELECT_CSP()
                        DGX_CSP()
                        FORMAT_DGX()
                    Catch ex As Exception
                        Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
                    End Try
                End With
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter opens the current cell for editing, so a price can be typed without a mouse
            ' click.
            DGX.BeginEdit(False)
        End If
    End Sub

End Class
