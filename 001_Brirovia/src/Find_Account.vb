''' <summary>
''' Lets the user pick an account from Akun_Daftar and hands its number to whichever form opened the
''' picker. On load the form fits itself inside the MDI parent, applies the saved style and theme,
''' loads the accounts once into dtFAkun and binds a sorted DataView of it to DGX. Typing in txtCari
''' rebuilds that view with a name filter over the in-memory table, so no new query runs. A
''' double-click or Enter on the grid calls DGX_CLICK, which uses the global StatusAkun to choose
''' the target form and text box for the column 3 value, then closes the picker.
''' </summary>
Public Class Find_Account
    Dim strSQLFAkun As String
    Dim cmdFAkun As SqlClient.SqlCommand
    Dim daFAkun As SqlClient.SqlDataAdapter
    Dim drFAkun As SqlClient.SqlDataReader
    ''' <summary>
    ''' Filled once by SELECT_FAkun at load; every later view and filter is built over this same
    ''' table.
    ''' </summary>
    Dim dtFAkun As New DataTable
    Dim dvFAkun As DataView
    ''' <summary>
    ''' Stays Nothing until the search text first changes, so the first DataView applies no row
    ''' filter and lists every account.
    ''' </summary>
    Dim Filter As String
    Sub SELECT_FAkun()
        Try
            ' Any failure goes to HandleError and leaves dtFAkun as it was, so the grid is then
            ' bound to whatever the table holds.
            DTCreate("Select * From Akun_Daftar Order By KodeAkun", dtFAkun)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Sub DGX_FAkun()
        With DGX
            .DataSource = dtFAkun
        End With
        ' Sorting by KodeAkun ascending and showing only CurrentRows. The grid ends up bound to
        ' this view, not to the raw table set just above.
        dvFBarang = New DataView(dtFAkun, Filter, "KodeAkun Asc", DataViewRowState.CurrentRows)
        With DGX
            .DataSource = dvFBarang
        End With
    End Sub
    ''' <summary>
    ''' Needs at least 12 grid columns in the order Select * returns them; fewer would make
    ''' .Columns(11) throw. Only columns 3 and 4 stay visible.
    ''' </summary>
    Sub FORMAT_DGX()
        With DGX
            'Format Data Grid
            .EditMode = DataGridViewEditMode.EditProgrammatically
            ' Reads Me.BackColor, so the load handler must set the style colour before this runs.
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor

            .Columns(0).Visible = False
            .Columns(1).Visible = False
            .Columns(2).Visible = False
            .Columns(3).HeaderText = "No.Per"
            .Columns(3).Width = 70
            .Columns(4).HeaderText = "Nama Perkiraan"
            .Columns(4).Width = 300
            .Columns(5).Visible = False
            .Columns(6).Visible = False
            .Columns(7).Visible = False
            .Columns(8).Visible = False
            .Columns(9).Visible = False
            .Columns(10).Visible = False
            .Columns(11).Visible = False
        End With
    End Sub
    ''' <summary>
    ''' Runs from a double-click or Enter on the grid. StatusAkun, set elsewhere, names the caller.
    ''' Each If is checked on its own, and only a match copies the value and closes the form. An
    ''' unknown StatusAkun leaves the picker open.
    ''' </summary>
    Sub DGX_CLICK()
        ' Guards an empty grid, for example when the filter matches no account, so nothing is read
        ' or sent.
        If DGX.Rows.Count > 0 Then
            If StatusAkun = "JUM" Then
                With Transaksi_Jurnal
                    ' Column 3 is the visible "No.Per" column. CEK_Akun on the caller runs right
                    ' after the text is set.
                    .txtNokun.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    .CEK_Akun()
                End With
                Me.Close()
            End If
            If StatusAkun = "JUM Project" Then
                With Transaksi_Jurnal_Project
                    .txtNokun.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    .CEK_Akun()
                End With
                Me.Close()
            End If
            If StatusAkun = "Buku Besar" Then
                With Buku_Besar
                    .txtNokun.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    .CEK_Akun()
                End With
                Me.Close()
            End If
            If StatusAkun = "Users" Then
                With Users
                    ' Unlike the other callers, Users only gets the text; no CEK_Akun follows.
                    .txtKas_ID.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                End With
                Me.Close()
            End If
            If StatusAkun = "Jurnal_Kasir" Then
                With Transaksi_Jurnal_Kasir
                    .txtNokun.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    .CEK_Akun()
                End With
                Me.Close()
            End If
            If StatusAkun = "Conected Account" Then
                With Conected_Account
                    ' Account_ID on Conected_Account says which of its many account boxes to fill.
                    ' If it matches none, the form still closes without writing anything.
                    If .Account_ID = "Kas" Then
                        .txtKas_ID.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                    If .Account_ID = "Persediaan" Then
                        .txtPersediaan_ID.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                    If .Account_ID = "PersediaanJasa" Then
                        .txtPersediaanJasa_ID.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                    If .Account_ID = "Piutang" Then
                        .txtPiutang_ID.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                    If .Account_ID = "Hutang" Then
                        .txtHutang_ID.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                    If .Account_ID = "Penjualan" Then
                        .txtPenjualan_ID.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                    If .Account_ID = "HPP" Then
                        .txtHPP_ID.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                    If .Account_ID = "HPP_Jasa" Then
                        .txtHPPJasa_ID.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                    If .Account_ID = "ByDisc" Then
                        .txtByDiscount_ID.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                    If .Account_ID = "PndDisc" Then
                        .txtPndDisc_ID.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                    If .Account_ID = "ByRetur" Then
                        .txtByRetur_ID.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                    If .Account_ID = "PndHPP" Then
                        .txtPndHPP_ID.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                    If .Account_ID = "ByHPP" Then
                        .txtByHPP_ID.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                    If .Account_ID = "PndStok" Then
                        .txtPndStok_ID.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                    If .Account_ID = "ByStok" Then
                        .txtByStok_ID.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                    If .Account_ID = "ByPenggunaanStok" Then
                        .txtPenggunaan_ID.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                    If .Account_ID = "Laba Ditahan" Then
                        .txtLabaDitahan_ID.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                    If .Account_ID = "SP" Then
                        .txtSP.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                    If .Account_ID = "SW" Then
                        .txtSW.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                    If .Account_ID = "SS" Then
                        .txtSS.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                    If .Account_ID = "Jasa" Then
                        .txtJasa_ID.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If

                    If .Account_ID = "BGOut" Then
                        .txtBGOut.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                    If .Account_ID = "BGIn" Then
                        .txtBGIn.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                    If .Account_ID = "BGAdm" Then
                        .txtBGAdm.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                    If .Account_ID = "Komisi Penjualan" Then
                        .txtKomisi_ID.Text = DGX.Item(3, DGX.CurrentRow.Index).Value
                    End If
                End With
                Me.Close()
            End If
        End If
    End Sub
    Private Sub Find_Account_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Example: parent height 800, ribbon 150, status strip 22 gives 628; a form taller than
        ' 598 is cut to 598 so it fits the parent's free area.
        Dim cAutoHeight As Integer = MDI_Parent.Height - (MDI_Parent.ribbonControl.Height) - MDI_Parent.StatusStrip.Height
        If Me.Size.Height > cAutoHeight - 30 Then
            Me.Size = New Size(Me.Width, cAutoHeight - 30)
        End If
        ' Style values 0 to 9 each pick a back colour. Any other value leaves the designer colour,
        ' which FORMAT_DGX then copies to alternating rows.
        StyleManager.ManagerStyle = My.Settings.Style
        If My.Settings.Style = 0 Then 'Color Tone >> Blue
            Me.BackColor = Color.FromArgb(194, 217, 247)
        End If
        If My.Settings.Style = 1 Then 'Color Tone >> Silver
            Me.BackColor = Color.FromArgb(202, 205, 214)
        End If
        If My.Settings.Style = 2 Then 'Color Tone >> Black
            Me.BackColor = Color.FromArgb(125, 125, 125)
        End If
        If My.Settings.Style = 3 Then 'Color Tone >> VS2010
            Me.BackColor = Color.FromArgb(238, 243, 250)
        End If
        If My.Settings.Style = 4 Then 'Color Tone >> Metro
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 5 Then 'Color Tone >> Blue1
            Me.BackColor = Color.FromArgb(207, 221, 238)
        End If
        If My.Settings.Style = 6 Then 'Color Tone >> Silver1
            Me.BackColor = Color.FromArgb(211, 211, 211)
        End If
        If My.Settings.Style = 7 Then 'Color Tone >> Black1
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 8 Then 'Color Tone >> Blue
            Me.BackColor = Color.FromArgb(208, 215, 226)
        End If

        If My.Settings.Style = 9 Then 'Color Tone >> Blue2
            Me.BackColor = Color.White
        End If

        ' Only the listed theme names change the background. An unlisted name keeps the designer
        ' image.
        If My.Settings.Theme = "Silver" Then 'Background Image 
            Me.BackgroundImage = My.Resources.Silver
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then    'Background Image 
            Me.BackgroundImage = My.Resources.Light_Blue
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then    'Background Image 
            Me.BackgroundImage = My.Resources.Green_Doted
            Me.BackgroundImageLayout = ImageLayout.Tile
        ElseIf My.Settings.Theme = "Pink" Then    'Background Image 
            Me.BackgroundImage = My.Resources.Pink
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Yellow" Then    'Background Image 
            Me.BackgroundImage = My.Resources.Yellow
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Violet" Then    'Background Image 
            Me.BackgroundImage = My.Resources.Violet
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "None" Then    'Background Image 
            Me.BackgroundImage = Nothing
        End If

        ' Focus goes to the search box so the user can type at once. The data is loaded and
        ' formatted after the style, as FORMAT_DGX depends on BackColor.
        txtCari.Select()
        SELECT_FAkun()
        DGX_FAkun()
        FORMAT_DGX()
    End Sub

    Private Sub DGXFAkun_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGX.DoubleClick
        DGX_CLICK()
    End Sub
    ''' <summary>
    ''' Enter selects the current row, the same as a double-click.
    ''' </summary>
    Private Sub DGXFAkun_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
        If e.KeyCode = Keys.Enter Then
            DGX_CLICK()
        End If
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtCari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCari.KeyDown
        ' Enter or Down arrow moves focus into the grid, so keyboard users can search, step down
        ' and then press Enter to pick.
        If e.KeyCode = Keys.Enter Then
            DGX.Focus()
        End If
        If e.KeyCode = Keys.Down Then
            DGX.Focus()
        End If
    End Sub
    Private Sub txtCari_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCari.TextChanged
        ' Quotes are doubled before EscapeLike so the text stays inside the literal. Example:
        ' typing kas gives NamaAkun Like '%kas%', which matches any name containing kas.
        Filter = "NamaAkun Like '%" & EscapeLike(txtCari.Text.Replace("'", "''")) & "%'"
        ' Rebinding the grid to a new view can regenerate its columns, so FORMAT_DGX runs again to
        ' re-hide columns and restore headers and widths.
        DGX_FAkun()
        FORMAT_DGX()
    End Sub


End Class
