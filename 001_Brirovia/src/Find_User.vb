' A lookup dialog that lists rows of the Users table in the grid DGX and passes the chosen row
' back to another form. On load it fits its height to the parent window, applies the configured
' DotNetBar style and background, and shows all users ordered by User_ID. Typing in either search
' box rewrites the shared strSQLUser query. It then reruns SELECT_User, DGX_User and FORMAT_DGX in
' that order, because formatting needs the columns that binding creates. Enter on the grid or a
' double-click calls GET_KODE, which fills the form chosen by Status and closes the dialog.
Imports DevComponents.DotNetBar

Public Class Find_User
    ''' <summary>
    ''' The opener must set this before showing the dialog. Only "Input User" and "Sales User" have
    ''' an effect in GET_KODE, and any other value leaves the dialog open after a pick.
    ''' </summary>
    Public Status As String

    Sub SELECT_User()
        Try
            ' DTCreate runs strSQLUser into dtUser. An exception goes to HandleError instead of
            ' propagating, so the binding and formatting steps after this call still run.
            DTCreate(strSQLUser, dtUser)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Sub DGX_User()
        With DGX
            .DataSource = dtUser
        End With
    End Sub

    Sub FORMAT_DGX()
        With DGX
            ' Users cannot type into cells, while code can still change them.
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .AllowUserToAddRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            ' These indexes follow the Users column order. GET_KODE reads column 0 as the user
            ' code and column 1 as the name, and the third column stays hidden.
            .Columns(0).Width = 60
            .Columns(1).Width = 150
            .Columns(2).Visible = False
        End With
    End Sub

    Sub GET_KODE()
        If DGX.CurrentRow Is Nothing Then Exit Sub
        If Status = "Input User" Then
            ' The cell value is converted implicitly to text. CEK_User runs only after the ID box
            ' is filled, so it sees the picked code.
            Users.txtUserID.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
            Users.CEK_User()
            Me.Close()
        ElseIf Status = "Sales User" Then
            R_Sales_User.txtKodeUser.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
            R_Sales_User.txtUserName.Text = DGX.Item(1, DGX.CurrentRow.Index).Value
            Me.Close()
        End If
    End Sub

    Private Sub Find_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        'UBAH TAMPILAN FORM
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            ' The height is capped to the room under the parent's ribbon and above its status
            ' strip, less 30. For example, a parent 800 high with a 150 ribbon and a 22 strip
            ' gives 598, so a form 650 high shrinks to 598.
            Me.Size = New System.Drawing.Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        'OFFICE 2007       
        StyleManager.ManagerStyle = My.Settings.Style
        ' Each style is checked on its own. A style not listed here keeps the designer BackColor.
        If My.Settings.Style = eStyle.Office2007Blue Then
            Me.BackColor = Color.FromArgb(194, 217, 247)
        End If
        If My.Settings.Style = eStyle.Office2007Silver Then
            Me.BackColor = Color.FromArgb(202, 205, 214)
        End If
        If My.Settings.Style = eStyle.Office2007Black Then
            Me.BackColor = Color.FromArgb(125, 125, 125)
        End If
        If My.Settings.Style = eStyle.Office2007VistaGlass Then
            Me.BackColor = Color.FromArgb(238, 243, 250)
        End If
        If My.Settings.Style = eStyle.Office2010Silver Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = eStyle.Windows7Blue Then
            Me.BackColor = Color.FromArgb(207, 221, 238)
        End If
        If My.Settings.Style = eStyle.VisualStudio2010Blue Then
            Me.BackColor = Color.FromArgb(211, 211, 211)
        End If
        If My.Settings.Style = eStyle.Office2010Blue Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = eStyle.Office2010Black Then
            Me.BackColor = Color.FromArgb(208, 215, 226)
        End If
        If My.Settings.Style = eStyle.Metro Then
            Me.BackColor = Color.White
        End If

        'BACKGROUND THEME
        If My.Settings.Theme = "Silver" Then
            ' An unrecognised theme name leaves the background image unchanged.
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

        ' The query must be set before SELECT_User, which reads it.
        strSQLUser = "Select * From Users Order By User_ID"

        'TAMPILKAN DATA
        SELECT_User()
        DGX_User()
        FORMAT_DGX()
    End Sub

    Sub DGX_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        ' A header double-click (row index -1) selects nothing; otherwise the current row is used.
        If e.RowIndex < 0 Then Exit Sub
        GET_KODE()
    End Sub

    Private Sub txtCariNama_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCariNama.KeyDown
        ' Enter and Down move focus to the grid, where Enter then picks the current row. Escape
        ' and End close the dialog without a pick.
        If e.KeyCode = Keys.Enter Then DGX.Focus()
        If e.KeyCode = Keys.Down Then DGX.Focus()
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.End Then Me.Close()
    End Sub

    Private Sub txtCariNama_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCariNama.KeyPress
        ' This only blocks an apostrophe typed as a key. A pasted one still arrives, and it is
        ' doubled when the query is built.
        e.Handled = "'".Contains(e.KeyChar.ToString())
    End Sub

    Private Sub txtCariNama_TextChanged(sender As Object, e As System.EventArgs) Handles txtCariNama.TextChanged
        ' Typing "an" gives Where UserName Like '%an%'. Empty text gives '%%', which lists every
        ' user again.
        strSQLUser = "Select * From Users Where UserName Like '%" & txtCariNama.Text.Replace("'", "''") & "%' Order By User_ID"

        'TAMPILKAN DATA
        SELECT_User()
        DGX_User()
        FORMAT_DGX()
    End Sub

    Private Sub DGX_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the grid takes the current row, just as a double-click does.
            GET_KODE()
        End If
    End Sub

    Private Sub txtCariKode_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCariKode.KeyDown
        If e.KeyCode = Keys.Enter Then DGX.Focus()
        If e.KeyCode = Keys.Down Then DGX.Focus()
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.End Then Me.Close()
    End Sub

    Private Sub txtCariKode_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCariKode.KeyPress
        e.Handled = "'".Contains(e.KeyChar.ToString())
    End Sub

    Private Sub txtCariKode_TextChanged(sender As Object, e As System.EventArgs) Handles txtCariKode.TextChanged
        ' This is the same substring search as for the name, applied to User_ID.
        strSQLUser = "Select * From Users Where User_ID Like '%" & txtCariKode.Text.Replace("'", "''") & "%' Order By User_ID"

        'TAMPILKAN DATA
        SELECT_User()
        DGX_User()
        FORMAT_DGX()
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
