' Lets the user pick a SQL Server instance, an authentication mode and an optional TCP port, test
' a connection, save those choices to application settings, and attach an .MDF file under a
' database name. Load restores the saved values into the controls, and the check box and
' authentication combo turn the port and credential fields on or off as they change. The Status
' field sets the flow: with "Setting", Save and Close leave the program running; otherwise Save
' opens Login and Close ends the program. A successful attach stores the server, name and
' credentials, calls CreateDSN.SQL and restarts the splash loader.
Imports System.Data.SqlClient
Imports System.Environment
Imports System.Security.Principal
Imports System.Security

Public Class DB_Attach
    ''' <summary>
    ''' Only ever compared with "Setting"; any other value, including Nothing, runs the form in its
    ''' startup role.
    ''' </summary>
    Public Status As String
    ''' <summary>
    ''' Built in code rather than placed on the form; Load sizes and positions it next to btnAttach,
    ''' and the bottom-right anchor keeps it with that button when the form resizes.
    ''' </summary>
    Friend WithEvents btnSave As New Button With {.Name = "btnSave", .Text = "Save", .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
    ''' <summary>
    ''' Stores the connection fields but not the database name, which only a successful attach
    ''' writes; the port is kept as the raw text of txtPort.
    ''' </summary>
    Sub Save_Setting()
        My.Settings.TCP = chkOnline.CheckState
        My.Settings.Server = cmbServer.Text
        My.Settings.Port = txtPort.Text
        My.Settings.UserID = txtUserID.Text
        My.Settings.Password = txtPassword.Text
        My.Settings.Authentication = cmbAuthentication.Text
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Picks one of four connection strings from the TCP box and the authentication mode, always
    ''' against the saved DBName rather than txtDBName; e.g. TCP on, port 1433, Windows mode gives
    ''' "Data Source=&lt;server&gt;,1433;Network library=DBMSSOCN;Initial
    ''' Catalog=&lt;DBName&gt;;Integrated Security=True;".
    ''' </summary>
    Sub CEK_Server()
        Dim Koneksi As String
        If chkOnline.Checked = True Then
            ' Both branches read the mode from the combo box, so tests follow the current choice.
            If cmbAuthentication.Text = "SQL Server Authentication" Then
                ' The builder emits "User ID=...;Password=..." and quotes values that contain ';'
                ' or '=', so such a password stays one value; DBMSSOCN selects the TCP/IP network
                ' library.
                Koneksi = "Data Source=" & cmbServer.Text & "," & txtPort.Text & ";Network library=DBMSSOCN;Initial Catalog=" & My.Settings.DBName & ";" & (New SqlConnectionStringBuilder With {.UserID = txtUserID.Text, .Password = txtPassword.Text}).ConnectionString & ";"
            Else
                Koneksi = "Data Source=" & cmbServer.Text & "," & txtPort.Text & ";Network library=DBMSSOCN;Initial Catalog=" & My.Settings.DBName & ";Integrated Security=True;"
            End If
        Else
            If cmbAuthentication.Text = "SQL Server Authentication" Then
                Koneksi = "Data Source=" & cmbServer.Text & ";Initial Catalog=" & My.Settings.DBName & ";" & (New SqlConnectionStringBuilder With {.UserID = txtUserID.Text, .Password = txtPassword.Text}).ConnectionString & ";"
            Else
                Koneksi = "Data Source=" & cmbServer.Text & ";Initial Catalog=" & My.Settings.DBName & ";Integrated Security=True;"
            End If
        End If
        Dim Conn As New SqlConnection(Koneksi)
        Try
            ' Opening and closing at once only proves the server accepts these settings; nothing
            ' is queried.
            Conn.Open()
            Conn.Close()
            MsgBox("Koneksi Sukses", MsgBoxStyle.Information)
        Catch ex As Exception
            ' Err.Description carries the message of the exception just caught; Close on a
            ' connection that never opened has no effect.
            MsgBox("Koneksi Gagal" & vbNewLine & Err.Description, MsgBoxStyle.Critical)
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Enumerates servers only while the combo is empty, so later drop-downs reuse the first list;
    ''' the call blocks the UI thread, hence the notice and wait cursor.
    ''' </summary>
    Sub GET_Server()
        Try
            Dim dt As New DataTable
            Try
                If cmbServer.Items.Count = 0 Then
                    MsgBox("Please Wait While We Getting Server Names. Please Click OK to Continue", MsgBoxStyle.Information)
                    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                    ' Replaces the empty table created above with the enumerator's result.
                    dt = System.Data.Sql.SqlDataSourceEnumerator.Instance.GetDataSources()
                    For Each dtrow As DataRow In dt.Rows
                        ' An empty InstanceName marks a default instance, listed by machine name
                        ' alone; named instances become "Machine\Instance".
                        If dtrow("InstanceName").ToString = "" Then
                            cmbServer.Items.Add(dtrow("ServerName"))
                        Else
                            cmbServer.Items.Add(dtrow("ServerName").ToString & "\" & dtrow("InstanceName").ToString)
                        End If
                    Next
                End If
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            Finally
                System.Windows.Forms.Cursor.Current = Cursors.Default
                ' dt is created above and is never Nothing. The first entry is selected only when
                ' no server name has been typed and the list is not empty.
                If dt IsNot Nothing Then
                    dt.Dispose()
                    If cmbServer.Text = "" AndAlso cmbServer.Items.Count > 0 Then cmbServer.Text = cmbServer.Items.Item(0)
                End If
            End Try
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Private Sub Server_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Shrinks the form to fit the parent's free area; e.g. parent 800, ribbon 150, status
        ' strip 22 caps the height at 598.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        StyleManager.ManagerStyle = My.Settings.Style
        ' Styles 0 to 9 each pick a background colour; any other value keeps the form's default.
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

        ' Setting Checked can raise CheckedChanged, which sets txtPort the same way as the check
        ' below.
        chkOnline.Checked = My.Settings.TCP
        cmbServer.Text = My.Settings.Server
        txtPort.Text = My.Settings.Port
        txtUserID.Text = My.Settings.UserID
        txtPassword.Text = My.Settings.Password
        With cmbAuthentication
            .Items.Add("Windows Authentication")
            .Items.Add("SQL Server Authentication")
        End With
        ' The saved Authentication is restored; any other value opens on Windows
        ' Authentication with the user and password fields disabled.
        cmbAuthentication.Text = If(My.Settings.Authentication = "SQL Server Authentication", "SQL Server Authentication", "Windows Authentication")
        If cmbAuthentication.Text = "SQL Server Authentication" Then
            txtUserID.Enabled = True
            txtPassword.Enabled = True
        Else
            txtUserID.Enabled = False
            txtPassword.Enabled = False
        End If
        If My.Settings.TCP = True Then
            txtPort.Enabled = True
        Else
            txtPort.Enabled = False
        End If
        ' Reset on every load instead of read from settings.
        txtDBName.Text = "Brirovia"
        ' Outside settings mode CloseEnabled is turned off, leaving Save and Close, which choose
        ' between Login and ending the program.
        If Status <> "Setting" Then Me.CloseEnabled = False
        ' Puts btnSave 6 px left of btnAttach, 50 px wide, same top and height; btnAttach at Left
        ' 300 gives btnSave 244 to 294.
        btnSave.SetBounds(btnAttach.Left - 56, btnAttach.Top, 50, btnAttach.Height)
        Controls.Add(btnSave)
    End Sub

    ''' <summary>
    ''' Both branches save and call CreateDSN.SQL; only the startup role closes this form and shows
    ''' Login.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Status = "Setting" Then
            Save_Setting()
            CreateDSN.SQL()
            MsgBox("Pengaturan Tersimpan", MsgBoxStyle.Information)
        Else
            Save_Setting()
            CreateDSN.SQL()
            MsgBox("Pengaturan Tersimpan", MsgBoxStyle.Information)
            Me.Close()
            Login.Show()
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        If Status = "Setting" Then
            Me.Close()
        Else
            End
        End If
    End Sub

    Private Sub chkOnline_CheckedChanged(sender As Object, e As EventArgs) Handles chkOnline.CheckedChanged
        If chkOnline.Checked = False Then
            txtPort.Enabled = False
        Else
            txtPort.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Unlike CEK_Server, this ignores the TCP box and port, and names the database from txtDBName.
    ''' </summary>
    Private Sub btnAttach_Click(sender As Object, e As EventArgs) Handles btnAttach.Click
        If txtDBName.Text = "" Then
            MsgBox("Tentukan Nama Database", MsgBoxStyle.Critical)
            Return
        End If
        Dim Conn As New SqlClient.SqlConnection
        If cmbAuthentication.Text = "SQL Server Authentication" Then
            ' AttachDbFilename with Database makes the server attach the chosen file under that
            ' name, e.g.
            ' "...;AttachDbFilename=C:\App\Database\X.MDF;...;Database='Brirovia';Connect
            ' Timeout=30".
            Conn.ConnectionString = "Data Source=" & cmbServer.Text & ";AttachDbFilename=" & txtLocation.Text & ";" & (New SqlConnectionStringBuilder With {.UserID = txtUserID.Text, .Password = txtPassword.Text}).ConnectionString & ";Database='" & txtDBName.Text & "';Connect Timeout=30"
        Else
            Conn.ConnectionString = "Data Source=" & cmbServer.Text & ";AttachDbFilename=" & txtLocation.Text & ";Integrated Security=True;Database='" & txtDBName.Text & "';Connect Timeout=30"
        End If
        Try
            Conn.Open()
            Conn.Close()
            ' Settings change only after the open succeeded, so a failed attach leaves them as
            ' they were.
            My.Settings.Server = cmbServer.Text
            My.Settings.DBName = txtDBName.Text
            My.Settings.Authentication = cmbAuthentication.Text
            My.Settings.UserID = txtUserID.Text
            My.Settings.Password = txtPassword.Text
            CreateDSN.SQL()
            MsgBox("Attach Database Sukses", MsgBoxStyle.Information)
            Me.Close()
            ' Restarts the splash from zero: progress bar cleared, timer and background loader
            ' started.
            With _SplashScreen
                .Show()
                .PB.Value = 0
                .SplashTimer.Start()
                .BW_Loader.RunWorkerAsync()
            End With
        Catch ex As Exception
            ' On failure the form stays open with its entries, so the user can correct and retry.
            HandleError(ex, "N/A (Handled by Global)", "", True)
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Wired to both typing and list selection; only the exact text "SQL Server Authentication"
    ''' enables the credential fields.
    ''' </summary>
    Private Sub cmbAuthentication_TextChanged(sender As Object, e As EventArgs) Handles cmbAuthentication.TextChanged, cmbAuthentication.SelectedIndexChanged
        If cmbAuthentication.Text = "SQL Server Authentication" Then
            txtUserID.Enabled = True
            txtPassword.Enabled = True
        Else
            txtUserID.Enabled = False
            txtPassword.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' One dialog serves every click; its folder and filter are set again before each showing.
    ''' </summary>
    Dim OpenFileDialog As New OpenFileDialog
    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        OpenFileDialog.InitialDirectory = Application.StartupPath & "\Database"
        OpenFileDialog.Filter = "SQL Server Database (*.MDF)|*.MDF"
        If OpenFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            txtLocation.Text = OpenFileDialog.FileName
            Try
                AddDirectorySecurity(txtLocation.Text, System.Environment.UserDomainName & "\" & System.Environment.UserName, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.AccessControlType.Allow)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End If

    End Sub

    Private Sub btnServer_Click(sender As Object, e As EventArgs) Handles btnServer.Click
        ' Passes the role on so the Server form acts the same way as this one.
        Server.Status = Status
        Me.Close()
        If Status = "Setting" Then
            With Server
                .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        Else
            ' Closing it (Save or Close) goes back to the start: the splash checks the database
            ' again, as after an attach.
            AddHandler Server.FormClosed, Sub()
                                              With _SplashScreen
                                                  .Show()
                                                  .PB.Value = 0
                                                  .SplashTimer.Start()
                                                  ' The IsBusy check keeps RunWorkerAsync from
                                                  ' throwing if the loader is still running.
                                                  If Not .BW_Loader.IsBusy Then .BW_Loader.RunWorkerAsync()
                                              End With
                                          End Sub
            Server.Show()
        End If
    End Sub

    Private Sub btnDetach_Click(sender As Object, e As EventArgs)
        Dim command As New SqlCommand
    End Sub

    Private Sub btnGetServer_Click(sender As Object, e As EventArgs)
        GET_Server()
    End Sub

    Private Sub cmbServer_DropDown(sender As Object, e As EventArgs) Handles cmbServer.DropDown
        ' Each opening of the list calls GET_Server, but enumeration runs only while the list is
        ' empty.
        GET_Server()
    End Sub

End Class
