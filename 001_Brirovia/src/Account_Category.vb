''' <summary>
''' Form that adds, edits or deletes one row of the Akun_Category table. The caller sets Status, and
''' ID for editing, before the form loads. On load, "Add New" proposes the next ID with GET_ID,
''' while "Edit" fills the boxes with Bind_Text and changes the Save caption to "Update".
''' INS_Category later reads that caption to choose INSERT or UPDATE, so the caption carries the
''' mode from load to save. Save and delete each run through SQL_Safe and then Fungsi.Uploader_INS,
''' after which the form calls Account.TREE_Category, clears its boxes and closes.
''' </summary>
Public Class Account_Category
    ''' <summary>
    ''' Only the Load handler reads this; any value other than "Add New" or "Edit" skips the setup
    ''' for both modes.
    ''' </summary>
    Public Status As String
    ''' <summary>
    ''' Each method that uses this builds a new command first, so no parameters carry over between
    ''' calls.
    ''' </summary>
    Private cmdCategory As SqlClient.SqlCommand
    ''' <summary>
    ''' Key of the row that Bind_Text loads in Edit mode; it must be set before the form loads.
    ''' </summary>
    Public ID As Integer
    ''' <summary>
    ''' Proposes the highest existing ID plus one, so a maximum of 7 gives 8. On an empty table MAX
    ''' returns NULL, which ExecuteScalar gives back as DBNull, so the first ID is 1.
    ''' </summary>
    Public Sub GET_ID()
        Dim newID As Integer
        Dim cmd1 As New SqlClient.SqlCommand("SELECT MAX([ID]) AS MaxID FROM Akun_Category", CONN.Open)
        Dim maxID As Object

        maxID = cmd1.ExecuteScalar()
        If maxID Is DBNull.Value Then
            newID = 1
        Else
            newID = maxID + 1
        End If
        txtID.Text = newID
    End Sub
    ''' <summary>
    ''' Both values come from the text boxes. A caption of "Save" inserts, and any other caption
    ''' (Load sets "Update") updates the row with the same ID.
    ''' </summary>
    Public Sub INS_Category()
        cmdCategory = New SqlClient.SqlCommand
        With cmdCategory
            .Parameters.Clear()
            .Parameters.AddWithValue("@ID", txtID.Text)
            .Parameters.AddWithValue("@Name", txtCategoryName.Text)
            If btnSave.Text = "Save" Then
                .CommandText = "Insert Into Akun_Category (ID,CategoryName) VALUES(@ID,@Name)"
            Else
                .CommandText = "UPDATE Akun_Category SET ID=@ID,CategoryName=@Name Where ID=@ID"
            End If
            Try
                ' Uploader_INS runs only if the write does not throw; an exception skips it and
                ' goes to HandleError.
                SQL_Safe.ExecuteNonQuerySafe(cmdCategory, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Fungsi.Uploader_INS("Akun_Category", "ID", txtID.Text, "Insert", "", "")
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
        MsgBox("Data Tersimpan.", vbInformation)
    End Sub
    Public Sub CLEAR_TEXT()
        txtCategoryName.Text = ""
        txtID.Text = ""
    End Sub
    ''' <summary>
    ''' Clears any data bindings on the two boxes before their Text is set directly.
    ''' </summary>
    Public Sub CLEAR_Binding()
        txtID.DataBindings.Clear()
        txtCategoryName.DataBindings.Clear()
    End Sub
    ''' <summary>
    ''' Each row read overwrites the boxes, so the last row wins; if no row matches, the boxes keep
    ''' their current text.
    ''' </summary>
    Public Sub Bind_Text()
        cmdCategory = New SqlClient.SqlCommand
        With cmdCategory
            .CommandText = "Select (ID),(CategoryName) From Akun_Category Where ID=" & ID
            Reader = SQL_Safe.ExecuteReaderSafe(cmdCategory)
            Try
                While Reader.Read
                    txtID.Text = Reader.GetValue(0)
                    txtCategoryName.Text = Reader.GetValue(1)
                End While
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Deletes by the ID shown in txtID, not by the ID field.
    ''' </summary>
    Public Sub DELETE_Category()
        cmdCategory = New SqlClient.SqlCommand
        With cmdCategory
            .Parameters.AddWithValue("@ID", txtID.Text)
            .CommandText = "Delete FROM Akun_Category Where ID=@ID"
            Try
                SQL_Safe.ExecuteNonQuerySafe(cmdCategory, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Fungsi.Uploader_INS("Akun_Category", "ID", txtID.Text, "Delete", "", "")
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
        MsgBox("Data Terhapus.", vbInformation)
    End Sub

    Private Sub Account_Category_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Caps the height at the MDI parent's height minus the ribbon, the status strip and a
        ' 30-pixel margin. For example, 800 − 150 − 20 − 30 gives 600.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
        ' Style values 0 to 9 each pick a back colour; any other value keeps the designer colour.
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

        ' A theme name not listed leaves the background image unchanged.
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
        If Status = "Add New" Then
            GET_ID()
            txtCategoryName.Select()
            ' An ID of two or more digits closes the form. For example, a maximum of 9 gives 10,
            ' with length 2. Save stays disabled until a name is typed.
            If txtID.TextLength > 1 Then
                MsgBox("Tidak Bisa Dilanjutkan. Jumlah Maksimal Yang Bisa Ditambah Pada Level Ini Adalah 9.", vbInformation)
                Me.Close()
            End If
            btnSave.Enabled = False
            btnDelete.Enabled = False
        End If
        If Status = "Edit" Then
            CLEAR_Binding()
            Bind_Text()
            txtCategoryName.Select()
            ' Setting this caption is what makes INS_Category run UPDATE instead of INSERT.
            btnSave.Text = "Update"
            btnSave.Enabled = True
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The tree call and clearing run after INS_Category returns, even when the write was
        ' handled as an error.
        INS_Category()
        Account.TREE_Category()
        CLEAR_TEXT()
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' The prompt shows the ID and name currently in the boxes; only Yes deletes.
        Msg = MsgBox("Yakin Akan Menghapus Kategori " & txtID.Text & "  " & txtCategoryName.Text & "?", MsgBoxStyle.YesNo)
        If Msg = vbYes Then
            DELETE_Category()
            Account.TREE_Category()
            CLEAR_TEXT()
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        CLEAR_TEXT()
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub txtCategoryName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCategoryName.KeyDown
        ' `And` evaluates both sides; focus moves to Save only when the name is not empty.
        If e.KeyCode = Keys.Enter And txtCategoryName.Text <> "" Then
            btnSave.Focus()
        End If
    End Sub

    Private Sub txtCategoryName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCategoryName.TextChanged
        ' Keeps Save disabled while the name is empty, in both modes.
        If txtCategoryName.Text = "" Then
            btnSave.Enabled = False
        Else
            btnSave.Enabled = True
        End If
    End Sub
End Class
