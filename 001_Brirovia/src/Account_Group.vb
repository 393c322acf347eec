' A dialog that adds, edits or deletes one row of Akun_Group under the parent CID held in ID. The
' caller sets Status, ID and, for edits, GID before the form loads. The Load handler applies the
' theme and then either builds a new GID through GET_ID or fills the boxes through Bind_Text. The
' Save and Delete handlers call INS_Group or DELETE_Group. Only when groupSaved comes back true do
' they refresh the selection on Account, clear the boxes and close.
Imports System.Data.SqlClient
Imports System.Math
Public Class Account_Group
    ''' <summary>
    ''' Load checks this for "Add New" or "Edit". Any other value leaves the boxes unfilled.
    ''' </summary>
    Public Status As String
    Dim cmdGroup As SqlCommand
    ''' <summary>
    ''' Set only after the database call and Uploader_INS both succeed. The button handlers read it
    ''' to decide whether to close.
    ''' </summary>
    Dim groupSaved As Boolean
    Public ID As Integer
    Public GID As Integer
    Public Sub GET_ID()
        ' ID is joined straight into the SQL text, so ID must be numeric for this query to parse.
        Dim cmd = New SqlCommand("SELECT MAX([GID]) AS MaxID FROM Akun_Group Where CID=" & ID, CONN.Open)

        Dim IDvar As String
        Dim IDvar2 As Integer
        Dim sdr As Object = cmd.ExecuteScalar()


        ' With no group yet under this CID, MAX returns DBNull and numbering starts at 1, so ID 5
        ' gives "51".
        If sdr Is System.DBNull.Value Then
            IDvar2 = 1
        Else
            IDvar = sdr
            ' The first character of the current maximum is dropped and the rest is incremented,
            ' then ID is put back in front. For example, ID 5 with maximum 512 gives "12", then
            ' 13, then "513".
            IDvar2 = CInt(IDvar.Remove(0, 1))

            IDvar2 = IDvar2 + 1
        End If
        IDvar = ID & IDvar2.ToString
        txtGID.Text = IDvar

    End Sub
    Public Sub INS_Group()
        groupSaved = False

        cmdGroup = New SqlCommand
        With cmdGroup
            .Parameters.Clear()
            .Parameters.AddWithValue("@ID", txtID.Text)
            .Parameters.AddWithValue("@GID", txtGID.Text)
            .Parameters.AddWithValue("@Name", txtGroupName.Text)
            ' Load renames the button to "Update" in edit mode, so any caption other than "Save"
            ' turns this into an UPDATE keyed on the same GID.
            If btnSave.Text = "Save" Then
                .CommandText = "Insert Into Akun_Group (CID,GID,GroupName) VALUES(@ID,@GID,@Name)"
            Else
                .CommandText = "UPDATE Akun_Group SET CID=@ID,GID=@GID,GroupName=@Name Where GID=@GID"
            End If
            Try
                .Connection = CONN.Open
                .ExecuteNonQuery()
                Uploader_INS("Akun_Group", "GID", txtGID.Text, "Insert", "", "")
                groupSaved = True
            Catch ex As Exception
                ' On failure the error is reported, groupSaved stays False and no success message
                ' is shown.
                HandleError(ex, "N/A (Handled by Global)", "", True)
                Exit Sub

            End Try
        End With
        MsgBox("Data Tersimpan.", MsgBoxStyle.Information)
    End Sub

    Public Sub CLEAR_TEXT()
        txtID.Text = ""
        txtGID.Text = ""
        txtGroupName.Text = ""
    End Sub
    ''' <summary>
    ''' Removes any bindings on the three boxes before Bind_Text writes their Text directly.
    ''' </summary>
    Public Sub CLEAR_Binding()
        txtID.DataBindings.Clear()
        txtGID.DataBindings.Clear()
        txtGroupName.DataBindings.Clear()

    End Sub
    Public Sub Bind_Text()
        cmdGroup = New SqlCommand
        With cmdGroup
            ' GID is concatenated into the SQL rather than passed as a parameter.
            .CommandText = "Select (CID),(GID),(GroupName) From Akun_Group Where GID=" & GID
            Reader = SQL_Safe.ExecuteReaderSafe(cmdGroup)
            Try
                ' If more than one row matches, the boxes end up holding the last row read. If
                ' none match, they keep their current text.
                While Reader.Read = True
                    txtID.Text = Reader.GetValue(0)
                    txtGID.Text = Reader.GetValue(1)
                    txtGroupName.Text = Reader.GetValue(2)


                End While
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)

            End Try
        End With
    End Sub
    Public Sub DELETE_Group()
        groupSaved = False
        cmdGroup = New SqlCommand
        With cmdGroup
            .Parameters.AddWithValue("@GID", txtGID.Text)
            .CommandText = "Delete FROM Akun_Group Where GID=@GID"
            Try
                .Connection = CONN.Open
                .ExecuteNonQuery()
                Uploader_INS("Akun_Group", "GID", txtGID.Text, "Delete", "", "")
                groupSaved = True
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                Exit Sub

            End Try
        End With
        MsgBox("Data Terhapus.", MsgBoxStyle.Information)
    End Sub
    Private Sub Account_Group_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Theme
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
        txtID.Text = ID
        txtGroupName.Select()

        If Status = "Add New" Then
            GET_ID()
            txtGroupName.Select()
            ' A generated GID longer than two characters makes the form show the limit message and
            ' close.
            If txtGID.TextLength > 2 Then
                MsgBox("Tidak Bisa Dilanjutkan. Jumlah Maksimal Yang Bisa Ditambah Pada Level Ini Adalah 99.", MsgBoxStyle.Information)
                Me.Close()
            End If
            ' Save stays disabled until the name box gets text, which txtGroupName_TextChanged
            ' handles.
            btnSave.Enabled = False
            btnDelete.Enabled = False
        End If
        If Status = "Edit" Then
            ' Filling the name here raises TextChanged, which also enables Save. The next lines
            ' make that explicit.
            CLEAR_Binding()
            Bind_Text()
            btnSave.Text = "Update"
            btnSave.Enabled = True
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        INS_Group()
        ' A failed save keeps the dialog open with the typed values intact.
        If Not groupSaved Then Exit Sub
        Account.EXPAND_Selection()
        CLEAR_TEXT()
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Deletion runs only on a Yes answer. A failed delete leaves the dialog open, just as a
        ' failed save does.
        Msg = MsgBox("Yakin Akan Menghapus Group " & txtGID.Text & "  " & txtGroupName.Text & "?", MsgBoxStyle.YesNo)
        If Msg = vbYes Then
            DELETE_Group()
            If Not groupSaved Then Exit Sub
            Account.EXPAND_Selection()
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
    Private Sub txtGroupName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGroupName.KeyDown
        ' Enter only moves focus to Save; saving still needs a click. Pressing Enter with an empty
        ' name does nothing.
        If e.KeyCode = Keys.Enter And txtGroupName.Text <> "" Then
            btnSave.Focus()
        End If

    End Sub

    Private Sub txtGroupName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGroupName.TextChanged
        If txtGroupName.Text = "" Then
            btnSave.Enabled = False
        Else
            btnSave.Enabled = True
        End If
    End Sub
End Class
