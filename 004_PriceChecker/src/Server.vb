''' <summary>
''' Lets the user pick and test a SQL Server connection, keeping the choices in My.Settings.
''' Server_Load fills the controls from the settings, and Save_Setting writes them back. CEK_Server
''' builds a connection string from the same controls, then opens and closes a connection to report
''' success or failure. The server and database drop-downs fill themselves when opened: the server
''' list comes from a network scan, and the database list comes from GetDatabaseNames using the
''' current server, port and login choices. Status decides whether saving also closes the form.
''' </summary>
Public Class Server

    ''' <summary>
    ''' Set by the caller; when it is "Setting" the form stays open after saving, and any other
    ''' value, Nothing included, closes it.
    ''' </summary>
    Public Status As String


    Public Sub Save_Setting()
        My.Settings.TCP = chkOnline.CheckState
        My.Settings.Server = cmbServer.Text
        My.Settings.Port = txtPort.Text
        My.Settings.UserID = txtUserID.Text
        My.Settings.Password = txtPassword.Text
        My.Settings.FTP = chkFTP.CheckState
        My.Settings.Authentication = cmbAuthentication.Text
        My.Settings.DBName = cboDBName.Text
        ' Save persists the values so the next Server_Load reads them; without it the changes last
        ' only for the running program.
        My.Settings.Save()
    End Sub

    Public Sub CEK_Server()
        Dim ConnectionString As String
        ' The FTP box takes priority over the online box: when it is checked the stored Web_Conn
        ' string is used as is and every other field is ignored.
        If chkFTP.Checked = True Then
            ConnectionString = My.Settings.Web_Conn
        ElseIf chkOnline.Checked = True Then
            ' Online mode adds the port after a comma and forces the TCP library, e.g. server
            ' "db1" and port "1433" give "Data Source=db1,1433;Network library=DBMSSOCN;...".
            If cmbAuthentication.Text = "SQL Server Authentication" Then
                ' The builder turns the user name and password into "User ID=...;Password=..."
                ' with quoting, so a ";" inside them does not split the string.
                ConnectionString = "Data Source=" & cmbServer.Text & "," & txtPort.Text & ";Network library=DBMSSOCN;Initial Catalog=" & cboDBName.Text & ";" & (New System.Data.SqlClient.SqlConnectionStringBuilder With {.UserID = txtUserID.Text, .Password = txtPassword.Text}).ConnectionString & ";"
            Else
                ConnectionString = "Data Source=" & cmbServer.Text & "," & txtPort.Text & ";Network library=DBMSSOCN;Initial Catalog=" & cboDBName.Text & ";Integrated Security=True;"
            End If
        Else
            ' Without online mode only the server name is used, so the port box has no effect.
            If cmbAuthentication.Text = "SQL Server Authentication" Then
                ConnectionString = "Data Source=" & cmbServer.Text & ";Initial Catalog=" & cboDBName.Text & ";" & (New System.Data.SqlClient.SqlConnectionStringBuilder With {.UserID = txtUserID.Text, .Password = txtPassword.Text}).ConnectionString & ";"
            Else
                ConnectionString = "Data Source=" & cmbServer.Text & ";Initial Catalog=" & cboDBName.Text & ";Integrated Security=True;"
            End If
        End If

        Dim objConnection As New System.Data.SqlClient.SqlConnection(ConnectionString)
        ' The connection is opened only as a test and closed at once; an error while opening is
        ' shown in a critical message box.
        Try
            objConnection.Open()
            objConnection.Close()
            MsgBox("Koneksi Sukses", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Koneksi Gagal" & vbNewLine & Err.Description, MsgBoxStyle.Critical)
            objConnection.Close()
        End Try
    End Sub
    Private Sub Server_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        chkFTP.Checked = My.Settings.FTP
        chkOnline.Checked = My.Settings.TCP
        cmbServer.Text = My.Settings.Server
        txtPort.Text = My.Settings.Port
        txtUserID.Text = My.Settings.UserID
        txtPassword.Text = My.Settings.Password

        ' The two choices are added before the saved text is assigned, so that text can match a
        ' list item.
        With cmbAuthentication
            .Items.Add("Windows Authentication")
            .Items.Add("SQL Server Authentication")
        End With

        cmbAuthentication.Text = My.Settings.Authentication

        ' User ID and password are editable only under SQL Server Authentication; any other text,
        ' empty included, disables them.
        If cmbAuthentication.Text = "SQL Server Authentication" Then
            txtUserID.Enabled = True
            txtPassword.Enabled = True
        Else
            txtUserID.Enabled = False
            txtPassword.Enabled = False
        End If

        ' The port is editable only in online mode, the same rule chkOnline_CheckedChanged applies
        ' later.
        If My.Settings.TCP = True Then
            txtPort.Enabled = True
        Else
            txtPort.Enabled = False
        End If


        cboDBName.Text = My.Settings.DBName


    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Both branches save and confirm; only a Status other than "Setting" also closes the form.
        If Status = "Setting" Then
            Save_Setting()
            MsgBox("Pengaturan Tersimpan", MsgBoxStyle.Information)
        Else
            Save_Setting()
            MsgBox("Pengaturan Tersimpan", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click


        Me.Close()

    End Sub

    Private Sub chkOnline_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOnline.CheckedChanged
        If chkOnline.Checked = False Then
            txtPort.Enabled = False
        Else
            txtPort.Enabled = True
        End If
    End Sub

    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        CEK_Server()
    End Sub

    ''' <summary>
    ''' Handles both typing and list selection, so typing the exact text also enables the login
    ''' fields.
    ''' </summary>
    Private Sub cmbAuthentication_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAuthentication.TextChanged, cmbAuthentication.SelectedIndexChanged
        If cmbAuthentication.Text = "SQL Server Authentication" Then
            txtUserID.Enabled = True
            txtPassword.Enabled = True
        Else
            txtUserID.Enabled = False
            txtPassword.Enabled = False
        End If
    End Sub

    Private Sub cmbServer_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbServer.DropDown
        Dim dt As DataTable
        Try
            ' The network scan runs only while the list is empty, so it happens once per form
            ' instance.
            If cmbServer.Items.Count = 0 Then
                Cursor.Current = Cursors.WaitCursor
                dt = System.Data.Sql.SqlDataSourceEnumerator.Instance.GetDataSources
                For Each dtr As DataRow In dt.Rows
                    ' Default instances have an empty InstanceName and are listed by server name
                    ' alone, named ones as "server\instance".
                    If dtr("InstanceName").ToString = "" Then
                        cmbServer.Items.Add(dtr("ServerName"))
                    Else : cmbServer.Items.Add(dtr("ServerName").ToString & "\" & dtr("InstanceName").ToString)
                    End If
                Next
            End If
        Catch ex As Exception : MsgBox(ex.Message)
        Finally
            Cursor.Current = Cursors.Default
            ' dt stays Nothing when the list was already filled or the scan failed, hence the
            ' check before disposing.
            If dt Is Nothing = False Then dt.Dispose()
        End Try
    End Sub


    Public Function GetDatabaseNames() As List(Of String)
        Dim databaseNames As New List(Of String)
        Dim ConnectionString As String
        Dim DataSource As String = cmbServer.Text
        ' In online mode the port and network library are folded into DataSource, so both login
        ' branches below carry them.
        If chkOnline.Checked = True Then DataSource = cmbServer.Text & "," & txtPort.Text & ";Network library=DBMSSOCN"
        If cmbAuthentication.Text = "SQL Server Authentication" Then
            ' No catalog is given here, because this connection only lists the databases
            ' on the server.
            ConnectionString = "Data Source=" & DataSource & ";" & (New System.Data.SqlClient.SqlConnectionStringBuilder With {.UserID = txtUserID.Text, .Password = txtPassword.Text}).ConnectionString & ";"
        Else
            ConnectionString = "Data Source=" & DataSource & ";Integrated Security=True;"
        End If


        Using cnn As New System.Data.SqlClient.SqlConnection(ConnectionString)
            cnn.Open()
            Using cmd As New System.Data.SqlClient.SqlCommand
                cmd.Connection = cnn
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "sp_databases"
                Using r As System.Data.SqlClient.SqlDataReader = cmd.ExecuteReader
                    While r.Read
                        ' sp_databases returns one row per database with the name in the first
                        ' column.
                        databaseNames.Add(r.GetString(0))
                    End While
                End Using
            End Using
        End Using
        ' Errors from opening the connection or running the procedure are not caught here; the
        ' caller must handle them.
        Return databaseNames
    End Function

    Private Sub cboDBName_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBName.DropDown
        ' Cleared before each fill so the list follows the current server and login; if the query
        ' fails, the list stays empty and the error text is shown.
        cboDBName.Items.Clear()
        Try
            cboDBName.Items.AddRange(GetDatabaseNames().ToArray())
        Catch ex As Exception : MsgBox(ex.Message)
        End Try
    End Sub
End Class
