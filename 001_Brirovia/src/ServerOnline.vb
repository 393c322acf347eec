' Lets a user enter SQL Server connection details, keep them in application settings, test them
' and pick a database from the server. On load, the saved settings fill the controls, and the
' authentication choice enables or disables the user and password boxes. The same rule runs again
' whenever the authentication text changes. The connection test and the database listing each
' build a connection string from the current control values. The listing leaves out the catalog so
' it can reach the server before any database is chosen. Saving writes the controls back to the
' same five settings that load reads.
Imports System.Data.SqlClient

Public Class ServerOnline

    ''' <summary>
    ''' Each control goes back to the setting Server_Load reads it from, and My.Settings.Save keeps
    ''' the values for later sessions.
    ''' </summary>
    Public Sub Save_Setting()
        My.Settings.OServer = cmbServer.Text
        My.Settings.OUserID = txtUserID.Text
        My.Settings.OPassword = txtPassword.Text
        My.Settings.OAuthentication = cmbAuthentication.Text
        My.Settings.ODBName = cboDBName.Text
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Opens and closes a connection only to prove the details work, then reports success or the
    ''' error text in a message box.
    ''' </summary>
    Public Sub CEK_Server()
        Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor appear before Open blocks the UI thread.
        Application.DoEvents()
        Dim connectionString As String
        ' Only the exact text "SQL Server Authentication" uses the user and password. Any other
        ' text, including an empty or typed value, falls back to Windows integrated security.
        If cmbAuthentication.Text = "SQL Server Authentication" Then
            connectionString = "Data Source=" & cmbServer.Text & ";" & _
            "Initial Catalog=" & cboDBName.Text & ";" & _
            "User ID=" & txtUserID.Text & ";" & _
            "Password=" & txtPassword.Text & ";"
        Else
            connectionString = "Data Source=" & cmbServer.Text & ";" & _
            "Initial Catalog=" & cboDBName.Text & ";" & _
            "Integrated Security=True;"
        End If
        Dim cnOpen As New SqlConnection(connectionString)

        Try
            cnOpen.Open()
            cnOpen.Close()
            Cursor = Cursors.Default
            MsgBox("Koneksi Sukses", MsgBoxStyle.Information)
        Catch ex As Exception
            Cursor = Cursors.Default
            ' Err.Description holds the message of the exception just caught.
            MsgBox("Koneksi Gagal" & vbCrLf & Err.Description, MsgBoxStyle.Critical)
            cnOpen.Close()
        End Try

    End Sub

    Private Sub Server_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Limits the form height to the parent height minus the ribbon, the status strip and a
        ' 30-pixel margin. For example, a parent of 800, a ribbon of 150 and a strip of 22 allow
        ' at most 598.
        If Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New System.Drawing.Size(Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
        ' The style index also picks a matching background colour. Values outside 0 to 9 leave the
        ' existing colour.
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
        Me.cmbServer.Text = My.Settings.OServer
        Me.txtUserID.Text = My.Settings.OUserID
        Me.txtPassword.Text = My.Settings.OPassword
        With cmbAuthentication

            .Items.Add("Windows Authentication")
            .Items.Add("SQL Server Authentication")

        End With
        ' Setting Text already raises TextChanged, so the check below repeats the handler's
        ' enabling rule on the load path.
        cmbAuthentication.Text = My.Settings.OAuthentication
        If cmbAuthentication.Text = "SQL Server Authentication" Then
            Me.txtUserID.Enabled = True
            Me.txtPassword.Enabled = True
        Else
            Me.txtUserID.Enabled = False
            Me.txtPassword.Enabled = False
        End If
        Me.cboDBName.Text = My.Settings.ODBName
        Me.CloseEnabled = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Save_Setting()
        MsgBox("Pengaturan Tersimpan", MsgBoxStyle.Information)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        CEK_Server()
    End Sub

    ''' <summary>
    ''' Handles both TextChanged and SelectedIndexChanged, so typing or picking an item keeps the
    ''' credential boxes in step with the authentication choice.
    ''' </summary>
    Private Sub cmbAuthentication_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAuthentication.TextChanged, cmbAuthentication.SelectedIndexChanged
        If cmbAuthentication.Text = "SQL Server Authentication" Then
            Me.txtUserID.Enabled = True
            Me.txtPassword.Enabled = True
        Else
            Me.txtUserID.Enabled = False
            Me.txtPassword.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Connects without Initial Catalog and runs the system procedure sp_databases. The first
    ''' column of each row, the database name, goes straight into cboDBName's items. Connection or
    ''' query errors pass up to the caller.
    ''' </summary>
    Public Function GetDatabaseNames() As List(Of String)
        Dim databaseNames As New List(Of String)
        Dim connectionString As String
        If cmbAuthentication.Text = "SQL Server Authentication" Then
            connectionString = "Data Source=" & cmbServer.Text & ";" & _
           "User ID=" & txtUserID.Text & ";" & _
           "Password=" & txtPassword.Text & ";"
        Else
            connectionString = "Data Source=" & cmbServer.Text & ";" & _
                                         "Integrated Security=True;"
        End If
        ' The Using blocks close the reader, command and connection even when an exception
        ' escapes.
        Using connection As New SqlConnection(connectionString)
            connection.Open()
            Using command As New SqlCommand()
                command.Connection = connection
                command.CommandType = CommandType.StoredProcedure
                command.CommandText = "sp_databases"
                Using reader As SqlDataReader = command.ExecuteReader()
                    While reader.Read()
                        cboDBName.Items.Add(reader.GetString(0))
                    End While
                End Using
            End Using
        End Using
        Return databaseNames
    End Function
    Private Sub cboDBName_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBName.DropDown
        ' Clearing first stops each drop-down from repeating the names of the previous listing.
        cboDBName.Items.Clear()
        ' On failure the list stays empty and the error is shown instead of escaping the drop-down
        ' event.
        Try
            GetDatabaseNames()
        Catch ex As Exception
            MsgBox("Koneksi Gagal" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
