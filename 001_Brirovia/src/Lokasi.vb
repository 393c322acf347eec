' Maintains the Lokasi table of code and name pairs from one form, listing the rows in a grid and
' saving one row at a time. On load the form fits its height under the parent window and applies
' the saved style and theme, then FIRST_LOAD binds the grid and hides the save button. A code is
' chosen by typing it and pressing Enter, which runs CEK_Lokasi, or by double-clicking a grid row;
' either path puts btnSave into Simpan or Update mode. btnSave_Click picks the SQL text from that
' caption and stores it in strSQLInsertLokasi before INSERT_Lokasi runs it.
Imports System.Reflection
Public Class Lokasi

    ''' <summary>
    ''' Holds the statement INSERT_Lokasi executes; btnSave_Click sets it just before each call, and
    ''' it has no value before the first save.
    ''' </summary>
    Private strSQLInsertLokasi As String

    ''' <summary>
    ''' Also run after every save, so the button goes back to Simpan and stays hidden until a code
    ''' is checked or a row is picked.
    ''' </summary>
    Sub FIRST_LOAD()
        txtKode.Select()
        strSQLLokasi = "Select * From Lokasi"
        DGX_Lokasi()
        FORMAT_DGX()

        btnSave.Text = "Simpan"
        btnSave.Visible = False
        txtKode.Select()
    End Sub

    Sub DGX_Lokasi()
        With DGX
            .DataSource = dtLokasi
        End With
    End Sub

    Sub FORMAT_DGX()
        With DGX
            ' Cells cannot be typed into; changes reach the table only through the text boxes and
            ' btnSave.
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .AllowUserToAddRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            ' Indexes 0 and 1 expect the bound table's first two columns to be the code and the
            ' name.
            .Columns(0).Width = 50
            .Columns(0).HeaderText = "Kode"
            .Columns(1).Width = 280
            .Columns(1).HeaderText = "Nama Lokasi"
        End With
    End Sub

    Sub DGX_to_TEXT()
        txtKode.Text = DGX.Item(0, DGX.CurrentRow.Index).Value
        txtNama.Text = DGX.Item(1, DGX.CurrentRow.Index).Value
        ' Locking the code keeps the Update statement's WHERE on the row that was picked.
        txtKode.Enabled = False
        btnSave.Text = "Update"
        btnSave.Visible = True
    End Sub

    Sub CEK_Lokasi()
        strSQLLokasi = "Select * From Lokasi WHERE Kode=@Kode"
        Dim Cmd As New SqlClient.SqlCommand
        With Cmd
            .CommandText = strSQLLokasi
            .Parameters.AddWithValue("@Kode", txtKode.Text)
        End With
        Reader = SQL_Safe.ExecuteReaderSafe(Cmd)
        ' A match switches to Update and locks the code; no match leaves the code editable and
        ' offers Simpan.
        If Reader.HasRows Then
            ' The name is read from the row found for this code.
            Reader.Read()
            txtNama.Text = Reader("Nama").ToString()
            btnSave.Visible = True
            btnSave.Text = "Update"
            txtKode.Enabled = False
        Else

            btnSave.Visible = True
            btnSave.Text = "Simpan"
        End If
        ' Both branches reach this line, so the reader is closed whether or not a row was found.
        Reader.Close()
        txtNama.Select()
    End Sub

    Sub INSERT_Lokasi()

        Dim Cmd As New SqlClient.SqlCommand
        With Cmd
            .CommandText = strSQLInsertLokasi
            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", txtKode.Text)
            .Parameters.AddWithValue("@Nama", txtNama.Text)
            Try
                Dim methodName = MethodBase.GetCurrentMethod().Name
                SQL_Safe.ExecuteNonQuerySafe(Cmd, methodName, True, True)
                ' Runs only when the execute call returns without throwing, and the same Insert
                ' label is sent for both the insert and the update statement.
                Call Uploader_INS("Lokasi", "Kode", txtKode.Text, "Insert", "", "")

            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try


        End With

    End Sub

    Sub CLEAR_TEXT()
        txtKode.Text = ""
        txtNama.Text = ""
    End Sub

    Private Sub Find_Lokasi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Example: a parent 800 high with a 150 ribbon and a 25 status strip gives a limit of
        ' 800-150-25-30 = 595, so a 700-high form shrinks to 595 and keeps its width.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        ' Styles 0 to 9 each set a back color; any other value leaves the current color.
        Me.StyleManager.ManagerStyle = My.Settings.Style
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

        ' Every listed theme is stretched except Green Doted, which is tiled; an unlisted name
        ' keeps the current image.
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

        Call FIRST_LOAD()
    End Sub

    Private Sub txtNama_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNama.KeyDown
        ' With an empty name, Enter leaves focus in the name box, so the button is not reached
        ' this way.
        If e.KeyCode = Keys.Enter And txtNama.Text <> "" Then
            btnSave.Focus()
        End If
    End Sub

    Private Sub DGX_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        Call DGX_to_TEXT()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Msg = MsgBox("Kode Lokasi Adalah Data Permanen.Pastikan Anda Memasukkan Kode Lokasi Dengan Benar. Lanjutkan?", MsgBoxStyle.YesNo)
        If Msg = vbYes Then
            ' If the caption is neither word, nothing is written, but the reset below still runs.
            If btnSave.Text = "Simpan" Then
                strSQLInsertLokasi = "INSERT INTO Lokasi (Kode,Nama) VALUES(@Kode,@Nama)"
                Call INSERT_Lokasi()
            ElseIf btnSave.Text = "Update" Then
                ' Kode is written back with its own value, since the same parameter sets it and
                ' selects the row.
                strSQLInsertLokasi = "UPDATE Lokasi SET Kode=@Kode, Nama=@Nama Where Kode=@Kode"
                Call INSERT_Lokasi()
            End If
            ' This runs before FIRST_LOAD binds the grid to dtLokasi again.
            Call SELECT_Lokasi_Startup()
            Call CLEAR_TEXT()
            txtKode.Enabled = True
            txtKode.Select()
            Call FIRST_LOAD()
        End If
    End Sub

    Private Sub txtKode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKode.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call CEK_Lokasi()
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
