' Edits and stores two SQL Server connection profiles: a remote one (cmbServer, txtUserID,
' cboDBName and the rest) and a local one (the controls ending in L). It also keeps a location
' code, an autosync interval and a start-with-Windows flag, all held in My.Settings. Sync_Load
' fills the controls from the settings and the location list from the Lokasi table, and the
' dropdown handlers fill the server and database lists when opened. Save_Setting writes the
' controls back, btnTest opens and closes one connection per profile to report reachability, and
' the upload and download buttons show the DB_Uploader and DB_Downloader forms.
Imports System.Data.SqlClient
Imports Microsoft.Win32

Public Class MainForm

    ''' <summary>
    ''' The path ends in a backslash, so a file name can be appended directly; a startup folder of
    ''' X:\App gives X:\App\SQL\.
    ''' </summary>
    Dim SQLFile As String = Application.StartupPath & "\SQL\"

    ''' <summary>
    ''' Copies the text of every profile control into its setting, then persists them all with one
    ''' Save call. AutoStart is not written here, because the checkbox handler saves it as soon as
    ''' it changes.
    ''' </summary>
    Sub Save_Setting()
        My.Settings.Server = cmbServer.Text
        My.Settings.UserID = txtUserID.Text
        My.Settings.Password = txtPassword.Text
        My.Settings.Authentication = cmbAuthentication.Text
        My.Settings.DBName = cboDBName.Text

        ' The L settings mirror the remote ones field by field for the local profile.
        My.Settings.ServerL = cmbServerL.Text
        My.Settings.UserIDL = txtUserIDL.Text
        My.Settings.PasswordL = txtPasswordL.Text
        My.Settings.AuthenticationL = cmbAuthenticationL.Text
        My.Settings.DBNameL = cboDBNameL.Text

        My.Settings.Location = cboLokasi.Text
        ' The combo is editable, so typed text reaches this line. Empty or non-numeric text keeps
        ' the stored timer value, and the other settings are still saved.
        Dim timerMinutes As Integer
        If Integer.TryParse(cboAutosyncTimer.Text, timerMinutes) Then
            My.Settings.AutosyncTimer = timerMinutes
        End If
        My.Settings.Save()
        MsgBox("Save Sucess", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' The network scan runs only while cmbServer has no items, so later dropdowns reuse the first
    ''' result. Both server combos are filled from that single scan.
    ''' </summary>
    Sub GET_Server()
        Dim dataSources As DataTable
        Try
            If cmbServer.Items.Count = 0 Then
                MsgBox("Please Wait While We Getting Server Names. Please Click OK to Continue", MsgBoxStyle.Information)
                Windows.Forms.Cursor.Current = Cursors.WaitCursor
                dataSources = System.Data.Sql.SqlDataSourceEnumerator.Instance.GetDataSources

                For Each RowL As DataRow In dataSources.Rows
                    ' A default instance has an empty InstanceName and is listed by server name
                    ' alone. A named instance becomes Server\Instance, so ServerName DBSRV with
                    ' InstanceName SQLEXPRESS gives DBSRV\SQLEXPRESS.
                    If RowL("InstanceName").ToString = "" Then
                        cmbServer.Items.Add(RowL("ServerName"))
                        cmbServerL.Items.Add(RowL("ServerName"))
                    Else
                        cmbServer.Items.Add(RowL("ServerName").ToString & "\" & RowL("InstanceName").ToString)
                        cmbServerL.Items.Add(RowL("ServerName").ToString & "\" & RowL("InstanceName").ToString)
                    End If
                Next
            End If

        Catch ex As Exception
            ' GetCurrentMethod.Name prefixes the message with GET_Server, so the box shows which
            ' step failed.
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Windows.Forms.Cursor.Current = Cursors.Default
            If dataSources IsNot Nothing Then
                dataSources.Dispose()
                ' The first server found is selected only when the scan returned a table and no
                ' server name has been typed. If the enumeration threw, dataSources is still Nothing.
                If cmbServer.Text = "" AndAlso cmbServer.Items.Count > 0 Then
                    cmbServer.Text = CStr(cmbServer.Items(0))
                End If
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Builds a connection string from the remote controls and opens then closes it. The only
    ''' result is the message box. For SQL login, the builder quotes values containing separators
    ''' such as ; or = so they stay inside their key.
    ''' </summary>
    Sub CEK_Server()
        Dim Connection As String

        ' Only the exact text "SQL Server Authentication" selects a SQL login. Any other text,
        ' including empty, falls to Integrated Security with the current Windows account.
        If cmbAuthentication.Text = "SQL Server Authentication" Then
            Dim csb As New SqlConnectionStringBuilder()
            csb.DataSource = cmbServer.Text
            csb.InitialCatalog = cboDBName.Text
            csb.UserID = txtUserID.Text
            csb.Password = txtPassword.Text
            ' The remote check waits up to 10 seconds, while the local check in CEK_ServerL gives
            ' up after 2.
            csb.ConnectTimeout = 10
            Connection = csb.ConnectionString
        Else
            Connection = "Data Source=" & cmbServer.Text & _
                              ";Initial Catalog=" & cboDBName.Text & _
                              ";Integrated Security=True;Connect Timeout=10"
        End If

        Dim cn As New SqlConnection(Connection)
        Try
            cn.Open()
            cn.Close()
            MsgBox("Koneksi Remote Server Sukses", MsgBoxStyle.Information)
        Catch ex As Exception
            ' Err.Description carries the same message as the caught exception at this point.
            MsgBox("Koneksi Remote Server Gagal" & vbNewLine & Err.Description, MsgBoxStyle.Critical)
            cn.Close()
        End Try
    End Sub

    Sub CEK_ServerL()
        Dim Connection As String

        If cmbAuthenticationL.Text = "SQL Server Authentication" Then
            Dim csb As New SqlConnectionStringBuilder()
            csb.DataSource = cmbServerL.Text
            csb.InitialCatalog = cboDBNameL.Text
            csb.UserID = txtUserIDL.Text
            csb.Password = txtPasswordL.Text
            csb.ConnectTimeout = 2
            Connection = csb.ConnectionString
        Else
            Connection = "Data Source=" & cmbServerL.Text & _
                              ";Initial Catalog=" & cboDBNameL.Text & _
                              ";Integrated Security=True;Connect Timeout=2"
        End If

        Dim cn As New SqlConnection(Connection)
        Try
            cn.Open()
            cn.Close()
            MsgBox("Koneksi Local Server Sukses", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Koneksi Local Server Gagal" & vbNewLine & Err.Description, MsgBoxStyle.Critical)
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Connects with no initial catalog, runs sp_databases, and adds the first column of each row
    ''' (the database name) straight into cboDBName's items. The returned list is the one created at
    ''' the top, and the handler shown ignores it. Connection or query errors are not caught here
    ''' and reach cboDBName_DropDown.
    ''' </summary>
    Function GetDatabaseNames() As List(Of String)
        Dim dd As List(Of String) = New List(Of String)
        Dim Connection As String

        If cmbAuthentication.Text = "SQL Server Authentication" Then
            Dim csb As New SqlConnectionStringBuilder()
            csb.DataSource = cmbServer.Text
            csb.UserID = txtUserID.Text
            csb.Password = txtPassword.Text
            Connection = csb.ConnectionString
        Else
            Connection = "Data Source=" & cmbServer.Text & _
                              ";Integrated Security=True;"
        End If

        ' The nested Using blocks close the reader, command and connection even when an exception
        ' leaves early.
        Using sqlConn As New SqlConnection(Connection)

            sqlConn.Open()

            Using sqlCmd As New SqlCommand()

                With sqlCmd
                    .Connection = sqlConn
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "sp_databases"
                End With

                Using reader As SqlDataReader = sqlCmd.ExecuteReader
                    While reader.Read
                        cboDBName.Items.Add(reader.GetString(0))
                    End While
                End Using
            End Using
        End Using


        Return dd
    End Function

    ''' <summary>
    ''' Same as GetDatabaseNames, but uses the local profile's controls and fills cboDBNameL.
    ''' </summary>
    Function GetDatabaseNamesL() As List(Of String)
        Dim dd As List(Of String) = New List(Of String)
        Dim Connection As String

        If cmbAuthenticationL.Text = "SQL Server Authentication" Then
            Dim csb As New SqlConnectionStringBuilder()
            csb.DataSource = cmbServerL.Text
            csb.UserID = txtUserIDL.Text
            csb.Password = txtPasswordL.Text
            Connection = csb.ConnectionString
        Else
            Connection = "Data Source=" & cmbServerL.Text & _
                              ";Integrated Security=True;"
        End If

        Using sqlConn As New SqlConnection(Connection)

            sqlConn.Open()

            Using sqlCmd As New SqlCommand()

                With sqlCmd
                    .Connection = sqlConn
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "sp_databases"
                End With

                Using reader As SqlDataReader = sqlCmd.ExecuteReader
                    While reader.Read
                        cboDBNameL.Items.Add(reader.GetString(0))
                    End While
                End Using
            End Using
        End Using


        Return dd
    End Function

    Private Sub cmbServer_DropDown(sender As Object, e As EventArgs) Handles cmbServer.DropDown
        GET_Server()
    End Sub

    ''' <summary>
    ''' Clearing first makes each opening list only the databases of the server currently typed,
    ''' without duplicates from earlier openings.
    ''' </summary>
    Private Sub cboDBName_DropDown(sender As Object, e As EventArgs) Handles cboDBName.DropDown
        cboDBName.Items.Clear()
        Try
            GetDatabaseNames()
        Catch ex As Exception
            MsgBox("ERROR GET Database" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub cboDBNameL_DropDown(sender As Object, e As EventArgs) Handles cboDBNameL.DropDown
        cboDBNameL.Items.Clear()
        Try
            GetDatabaseNamesL()
        Catch ex As Exception
            MsgBox("ERROR GET Database" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Save_Setting()
    End Sub

    ''' <summary>
    ''' Restores both profiles and the other options from My.Settings, then loads the location
    ''' codes. A failure there shows a message but leaves the rest of the form usable.
    ''' </summary>
    Private Sub Sync_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        cmbServer.Text = My.Settings.Server
        txtUserID.Text = My.Settings.UserID
        txtPassword.Text = My.Settings.Password
        With cmbAuthentication
            .Items.Add("Windows Authentication")
            .Items.Add("SQL Server Authentication")
        End With
        cmbAuthentication.Text = My.Settings.Authentication

        ' User and password boxes are editable only for SQL login. Windows authentication needs
        ' neither.
        If cmbAuthentication.Text = "SQL Server Authentication" Then
            txtUserID.Enabled = True
            txtPassword.Enabled = True
        Else
            txtUserID.Enabled = False
            txtPassword.Enabled = False
        End If

        cboDBName.Text = My.Settings.DBName

        cmbServerL.Text = My.Settings.ServerL
        txtUserIDL.Text = My.Settings.UserIDL
        txtPasswordL.Text = My.Settings.PasswordL
        With cmbAuthenticationL
            .Items.Add("Windows Authentication")
            .Items.Add("SQL Server Authentication")
        End With
        cmbAuthenticationL.Text = My.Settings.AuthenticationL
        If cmbAuthenticationL.Text = "SQL Server Authentication" Then
            txtUserIDL.Enabled = True
            txtPasswordL.Enabled = True
        Else
            txtUserIDL.Enabled = False
            txtPasswordL.Enabled = False
        End If

        cboDBNameL.Text = My.Settings.DBNameL

        cboLokasi.Text = My.Settings.Location
        ' If the stored value differs from the checkbox's current state, this assignment raises
        ' CheckedChanged. The Run registry value is then written or removed again, and the
        ' settings are saved during load.
        chkAutoStart.Checked = My.Settings.AutoStart

        ' Offers 1 to 10. The next line still shows a stored value outside that range, because the
        ' combo accepts typed text.
        cboAutosyncTimer.Items.Clear()
        For t As Integer = 1 To 10
            cboAutosyncTimer.Items.Add(t)
        Next
        cboAutosyncTimer.Text = CStr(My.Settings.AutosyncTimer)

        Dim dtL As DataTable
        Dim rowL As DataRow
        Try
            dtL = New DataTable
            ' DTCreateL is given the query and the new table. The Kode column of each returned row
            ' becomes one item.
            DTCreateL("SELECT * FROM Lokasi", dtL)
            cboLokasi.Items.Clear()
            For Each rowL In dtL.Rows
                cboLokasi.Items.Add(rowL("Kode"))
                ' The saved code is reassigned after each add, so it stays shown once the list has
                ' been rebuilt.
                cboLokasi.Text = My.Settings.Location
            Next
        Catch ex As Exception
            MsgBox("ERROR GET Lokasi" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' DoEvents lets the wait cursor appear before the blocking checks. The remote test runs first
    ''' (up to 10 s), then the local one (up to 2 s), and each shows its own message box.
    ''' </summary>
    Private Sub btnTest_Click(sender As Object, e As EventArgs) Handles btnTest.Click
        Cursor = Cursors.WaitCursor
        Application.DoEvents()

        CEK_Server()
        CEK_ServerL()

        Cursor = Cursors.Default
    End Sub

    Private Sub btnUpload_Click(sender As Object, e As EventArgs) Handles btnUpload.Click
        DB_Uploader.Show()
    End Sub

    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.Click
        DB_Downloader.Show()
    End Sub

    ''' <summary>
    ''' Acts the moment the box changes, independent of btnSave. It also saves AutoStart straight
    ''' away.
    ''' </summary>
    Private Sub chkStartWithWindows_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutoStart.CheckedChanged
        Dim appName As String = Application.ProductName
        Dim appPath As String = Application.ExecutablePath

        If chkAutoStart.Checked Then
            Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
            ' The value is named after ProductName and holds the executable path in quotes, so a
            ' path with spaces stays one command.
            regKey.SetValue(appName, """" & appPath & """")
            regKey.Close()
            My.Settings.AutoStart = True
            My.Settings.Save()
        Else
            Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
            ' Passing False means a value that is already absent is not treated as an error.
            regKey.DeleteValue(appName, False)
            regKey.Close()
            My.Settings.AutoStart = False
            My.Settings.Save()
        End If


    End Sub

End Class
