' A dialog that adds, edits or deletes one row of the Akun_Header table. The caller sets ID, GID,
' HID and Status before the form loads, because Load reads them. "Add New" builds the next HID
' with GET_ID, and "Edit" fills the boxes from the database with Bind_Text. Save and Delete run
' INS_Header or DELETE_Header, which set the shared Done flag. The form refreshes the Account tree
' and closes only when Done is True.
Imports System.Data.SqlClient
Imports System.Reflection

Public Class Account_Header
    Public Status As String
    Dim cmdHeader As SqlClient.SqlCommand
    Public ID, GID, HID As Integer
    ''' <summary>
    ''' Set only after the database call and the upload log both succeed; the click handlers read it
    ''' to decide whether to close.
    ''' </summary>
    Private Done As Boolean


    ''' <summary>
    ''' Builds the next HID for the current GID and writes it to txtHID without saving anything.
    ''' </summary>
    Sub GET_ID()
        Dim id1 As String
        Dim newid As Integer
        Dim ID_max As New SqlClient.SqlCommand("SELECT MAX([HID]) AS MaxID FROM Akun_Header Where GID=" & GID, CONN.Open)
        Dim result = ID_max.ExecuteScalar
        ' When GID has no headers yet, MAX returns NULL and numbering starts at 101.
        If result Is DBNull.Value Then
            newid = 101
        Else
            id1 = CStr(result)
            ' Drops the first three characters of the highest HID and increments the rest, e.g. a
            ' max of "123107" gives "107", so newid becomes 108.
            newid = CInt(id1.Remove(0, 3))
            newid = newid + 1
        End If

        ' The new HID is ID, GID and the counter joined as text, so its length grows with the
        ' counter; Load checks that length.
        id1 = ID & GID & newid.ToString
        txtHID.Text = id1
    End Sub

    Sub INS_Header()
        cmdHeader = New SqlClient.SqlCommand
        With cmdHeader
            .Parameters.Clear()
            .Parameters.AddWithValue("@ID", txtID.Text)
            .Parameters.AddWithValue("@GID", txtGID.Text)
            .Parameters.AddWithValue("@HID", txtHID.Text)
            .Parameters.AddWithValue("@Name", txtHeaderName.Text)

            ' The mode comes from the button caption: Load sets it to "Update" for Edit, and any
            ' other caption inserts.
            If btnSave.Text = "Save" Then
                .CommandText = "Insert Into Akun_Header (CID,GID,HID,Header_Name) VALUES(@ID,@GID,@HID,@Name)"

            Else
                .CommandText = "UPDATE Akun_Header SET CID=@ID,GID=@GID,HID=@HID,Header_Name=@Name Where HID=@HID"
            End If
            ' Reset before the attempt so a failed call leaves Done False and the form stays open.
            Done = False

            Try
                .Connection = CONN.Open
                .ExecuteNonQuery()
                Fungsi.Uploader_INS("Akun_Header", "HID", txtHID.Text, "Insert", "", "")
                Done = True
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
        If Done Then MsgBox("Data Tersimpan.", vbInformation)
    End Sub

    Sub CLEAR_TEXT()
        txtID.Text = ""
        txtGID.Text = ""
        txtHID.Text = ""
        txtHeaderName.Text = ""
    End Sub

    Sub CLEAR_Binding()
        txtID.DataBindings.Clear()
        txtGID.DataBindings.Clear()
        txtHID.DataBindings.Clear()
        txtHeaderName.DataBindings.Clear()
    End Sub

    ''' <summary>
    ''' Fills the boxes from the row matching the HID field, not txtHID.
    ''' </summary>
    Sub Bind_Text()
        cmdHeader = New SqlClient.SqlCommand
        With cmdHeader
            .CommandText = "Select (CID),(GID),(HID),(Header_Name) From Akun_Header Where HID=" & HID
            Reader = SQL_Safe.ExecuteReaderSafe(cmdHeader)

            Try
                ' If several rows match, the boxes keep the values of the last one read.
                While Reader.Read
                    txtID.Text = Reader.GetValue(0)
                    txtGID.Text = Reader.GetValue(1)
                    txtHID.Text = Reader.GetValue(2)
                    txtHeaderName.Text = Reader.GetValue(3)

                End While

            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            Finally
                ' Runs even after an error, so the shared Reader is not left open.
                If Reader IsNot Nothing Then Reader.Close()
            End Try
        End With
    End Sub

    Sub DELETE_Header()
        cmdHeader = New SqlClient.SqlCommand
        With cmdHeader
            .Parameters.AddWithValue("@HID", txtHID.Text)
            .CommandText = "Delete FROM Akun_Header Where HID=@HID"
            Done = False
            Try
                .Connection = CONN.Open
                .ExecuteNonQuery()
                Fungsi.Uploader_INS("Akun_Header", "HID", txtHID.Text, "Delete", "", "")
                Done = True
            Catch ex As Exception
                Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

        End With
        If Done Then MsgBox("Data Terhapus.", vbInformation)

    End Sub

    Private Sub Account_Header_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Keeps the form within the parent's area below the ribbon and above the status strip,
        ' less a 30-pixel margin.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        ' Each style index 0 to 9 gets a matching back color; any other value keeps the designer
        ' color.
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

        'SET STYLE BACKGROUND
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


        ' ID and GID go into the boxes first so GET_ID and the insert have them.
        txtID.Text = ID
        txtGID.Text = GID

        txtHeaderName.Select()
        If Status = "Add New" Then
            GET_ID()
            txtHeaderName.Select()
            ' A generated HID longer than six characters cannot be used, so the form closes
            ' instead of saving.
            If txtHID.TextLength > 6 Then
                MsgBox("Tidak Bisa Dilanjutkan. Jumlah Maksimal Yang Bisa Ditambah Pada Level Ini Adalah 999999.", vbInformation)
                Me.Close()
            End If
            ' Save stays disabled until a name is typed; txtHeaderName_TextChanged enables it.
            btnSave.Enabled = False
            btnDelete.Enabled = False
        End If

        If Status = "Edit" Then
            ' Bindings are cleared first so bound data cannot overwrite the values Bind_Text
            ' writes.
            CLEAR_Binding()
            Bind_Text()
            btnSave.Text = "Update"
            btnSave.Enabled = True

        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        INS_Header()
        ' On failure the form stays open with its input intact so the user can retry.
        If Not Done Then Exit Sub
        Account.EXPAND_Selection()
        CLEAR_TEXT()
        Me.Close()


    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Msg = MsgBox("Yakin Akan Menghapus Header " & txtHID.Text & "  " & txtHeaderName.Text & "?", MsgBoxStyle.YesNo)
        ' Deletion runs only after the user confirms with Yes.
        If Msg = DialogResult.Yes Then
            DELETE_Header()
            If Not Done Then Exit Sub
            Account.EXPAND_Selection()
            CLEAR_TEXT()
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        CLEAR_TEXT()
        Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub txtHeaderName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHeaderName.KeyDown
        ' Enter only moves focus to Save; it does not save, and an empty name leaves focus where
        ' it is.
        If e.KeyCode = Keys.Enter And txtHeaderName.Text <> "" Then
            btnSave.Focus()
        End If
    End Sub

    Private Sub txtHeaderName_TextChanged(sender As Object, e As EventArgs) Handles txtHeaderName.TextChanged
        ' This keeps an empty header name from being saved.
        If txtHeaderName.Text = "" Then
            btnSave.Enabled = False
        Else
            btnSave.Enabled = True
        End If
    End Sub
End Class
