Imports System.Data.SqlClient
''' <summary>
''' Authorization form that approves a cancel, a cancel-all, a closing deletion, a list cancel or a
''' point reset. Approval comes either from the password of a user whose level has Editing=1 or from
''' a Telegram yes/no reply that TimerBlink polls for. Callers set Source and ReqText before the
''' form loads.
''' </summary>
Public Class Verification
    Private Password As String
    ''' <summary>
    ''' Source selects the action that runs after approval. It must equal one of the exact strings
    ''' compared in btnLogin_Click and TimerBlink_Tick; any other value makes approval just close
    ''' the form.
    ''' </summary>
    Public Source As String = ""
    Private strSQLAuthorize As String
    Private dtAuthorize As New DataTable
    ''' <summary>
    ''' Result is set True on the "Closing" path and False by btnBatal. Every other path leaves it
    ''' as it was.
    ''' </summary>
    Public Result As Boolean
    ''' <summary>
    ''' ReqText is the message body sent on load to each registered Telegram chat.
    ''' </summary>
    Public ReqText As String

    ''' <summary>
    ''' Fills dtAuthorize with only the users whose level grants Editing and binds that list to
    ''' txtUser. Setting SelectedIndex to 0 throws when no such user exists, and that exception is
    ''' passed to HandleError.
    ''' </summary>
    Public Sub CheckUsers()
        Try
            DTCreate("SELECT Users.User_ID, Users.UserName, Users.Password, Hak_Akses.Editing FROM Users INNER JOIN   Hak_Akses ON Users.[Level] = Hak_Akses.[Level] WHERE Hak_Akses.Editing=1", dtAuthorize)
            With (txtUser)
                .DataSource = dtAuthorize
                .DisplayMember = "UserName"
                .ValueMember = "UserName"
                .SelectedIndex = 0
            End With
            ' Seeds User with the first listed name, so Find_User has a name before any selection
            ' change.
            User = txtUser.Text
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' User is the name that Find_User looks up. It is refreshed from txtUser on load, on each
    ''' selection change and just before the login check.
    ''' </summary>
    Dim User As String
    ''' <summary>
    ''' Looks up the stored password for User. Password stays Nothing when no row matches or the
    ''' read fails, and when several rows match the last one wins.
    ''' </summary>
    Public Sub Find_User()
        objCommand = New SqlClient.SqlCommand
        With objCommand
            .CommandText = "Select [User_ID],[UserName],[Password],[Level] from [Users] where [UserName]=@UserName "
            ' If(User, "") makes the parameter carry an empty string rather than Nothing.
            .Parameters.AddWithValue("@UserName", If(User, ""))
        End With
        ' Cleared first so a password from an earlier lookup never survives a lookup that finds no
        ' row.
        Password = Nothing
        Reader = ExecuteReaderSafe(objCommand)
        Try
            Do While Reader.Read
                ' Index 2 is [Password] in the SELECT list order.
                Password = Reader.GetValue(2)
            Loop
        Catch ex As Exception
            Password = Nothing
            ' A failed query was already reported by ExecuteReaderSafe, which then returns Nothing.
            If Reader IsNot Nothing Then HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Validates both fields, then compares the stored password with the trimmed typed password. On
    ''' a match it closes the form and runs the Source-specific action on Sales, Sales_List or
    ''' DB_Maintenance.
    ''' </summary>
    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        ' The both-blank test uses trimmed text, while the single-field tests below compare
        ' untrimmed text. A whitespace-only field therefore reaches the password comparison.
        If txtUser.Text.Trim = "" And txtPassword.Text.Trim = "" Then
            Msg = MsgBox("Masukan UserName dan Password", MsgBoxStyle.OkOnly, "Pesan")
            txtUser.Focus()
        ElseIf txtUser.Text = "" Then
            Msg = MsgBox("Masukan UserName ", MsgBoxStyle.OkOnly, "Pesan")
            txtUser.Focus()
        ElseIf txtPassword.Text = "" Then
            Msg = MsgBox("Masukan Password ", MsgBoxStyle.OkOnly, "Pesan")
            txtPassword.Focus()
        Else
            If objDataTable.Rows.Count <= 0 Then
                Msg = MsgBox("UserName tidak ada ", MsgBoxStyle.OkOnly, "Pesan")
                txtUser.Focus()
                Exit Sub
            Else
                User = txtUser.Text
                Call Find_User()
                ' When no user matched, Password is Nothing, which VB compares as equal to "".
                ' Because the typed password is non-empty at this point, the mismatch branch runs.
                If Password <> Trim(txtPassword.Text) Then
                    Msg = MsgBox("Password salah!", MsgBoxStyle.OkOnly, "Pesan")
                    txtPassword.Focus()
                Else
                    With Sales
                        If Source = "Sales" Then
                            ' The form closes before each action runs. The Me.Close after End With
                            ' also closes it when Source matches no branch.
                            Me.Close()
                            .Authorized_Cancel()
                            .Authorizhed = False
                            .EditMode = False
                        ElseIf Source = "Sales Cancel All" Then
                            Me.Close()
                            .CANCEL_ALL()
                            .Authorizhed = False
                        ElseIf Source = "Closing" Then
                            Me.Close()
                            .Delete_On_Close()
                            .Authorizhed = False
                            Result = True
                        ElseIf Source = "Sales List" Then
                            Me.Close()
                            Sales_List.Authorized_Cancel()
                            Sales_List.Authorizhed = False
                        ElseIf Source = "Reset Point" Then
                            Me.Close()
                            DB_Maintenance.Authorized_ResetPoint()
                        End If
                    End With
                    Me.Close()
                End If
            End If
        End If
    End Sub

    Private Sub txtUser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtPassword.Select()
        End If
    End Sub

    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnLogin.PerformClick()
        End If
    End Sub

    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        Result = False
        Me.Close()
    End Sub

    Private Sub Verification_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        TimerBlink.Stop()
    End Sub

    Private Sub Verification_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Caps the form height to the space left in MDI_Parent after the ribbon, the status strip
        ' and a 30-pixel margin. For example, a parent height of 800, ribbon height of 150 and
        ' status strip height of 22 give at most 598.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        ' Style values outside 0 to 9 keep the designer back colour.
        StyleManager.ManagerStyle = My.Settings.Style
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
        ' A theme name not listed here keeps the current background image.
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
        txtUser.Text = ""
        txtPassword.Text = ""
        ' CheckUsers runs after the fields are cleared, so the first bound user name replaces the
        ' blank.
        Call CheckUsers()
        ' When Telegram authorization is on, this reads the current authorization state, starts
        ' polling and may send a YesNo request to every registered chat.
        If My.Settings.TelegramAutorize Then
            ReadOtorisasi("Unknown", "Pembatalan")
            TimerBlink.Start()
            ' The empty branch runs when exactly one of the two flags is set, meaning a decision
            ' already exists. No request is sent, but the timer keeps running.
            If GlobalVariable.Telegram_Autorizhed And Not GlobalVariable.Telegram_UnAutorizhed Or Not GlobalVariable.Telegram_Autorizhed And GlobalVariable.Telegram_UnAutorizhed Then
            ElseIf GlobalVariable.dtTelegram_Registered.Rows.Count > 0 Then
                Telegrams.Otorisasi = True
                Telegrams.Otorizhed = False
                Telegrams.UnOtorizhed = False
                Telegrams.Source = Source
                For Each dRow As DataRow In GlobalVariable.dtTelegram_Registered.Rows
                    ' dRow(0) is the chat target. The invoice number from Sales.txtNoFak links
                    ' this request to the reply that TimerBlink_Tick looks up.
                    SEND_Telegram(CStr(dRow(0)), ReqText, "YesNo", Sales.txtNoFak.Text, "Pembatalan")
                Next
            End If
        End If

    End Sub

    Private Sub txtUser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUser.SelectedIndexChanged
        ' Keeps User in step with the dropdown, so Find_User checks the name currently shown.
        User = txtUser.Text
    End Sub

    ''' <summary>
    ''' Each tick toggles the label to make it blink and reads the first inbox row for the current
    ''' invoice with type 'Pembatalan'. YES or Y approves, NO or N rejects, and any other text or no
    ''' row leaves both flags False.
    ''' </summary>
    Private Sub TimerBlink_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerBlink.Tick
        If lblTelegramAuthorize.Visible Then
            lblTelegramAuthorize.Visible = False
        Else
            lblTelegramAuthorize.Visible = True
        End If
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "SELECT * FROM Telegram_Inbox WHERE NoTrx=@NoTrx AND Tipe='Pembatalan'"
            .Parameters.AddWithValue("@NoTrx", Sales.txtNoFak.Text)
        End With
        Dim d As SqlDataReader = ExecuteReaderSafe(cmd)
        If d.Read Then
            Dim Text As String = CStr(d("Pesan"))
            ' Trimmed and upper-cased, so a reply of " y " counts as Y.
            Dim Answer As String = Text.Trim.ToUpper
            If Answer = "YES" Or Answer = "Y" Then
                GlobalVariable.Telegram_Autorizhed = True
                GlobalVariable.Telegram_UnAutorizhed = False
            ElseIf Answer = "NO" Or Answer = "N" Then
                GlobalVariable.Telegram_Autorizhed = False
                GlobalVariable.Telegram_UnAutorizhed = True
            Else
                GlobalVariable.Telegram_Autorizhed = False
                GlobalVariable.Telegram_UnAutorizhed = False
            End If
        Else
            GlobalVariable.Telegram_Autorizhed = False
            GlobalVariable.Telegram_UnAutorizhed = False
        End If
        d.Close()
        ' Approval repeats the login-path actions except "Reset Point", which has no branch here,
        ' so that Source only closes the form.
        If GlobalVariable.Telegram_Autorizhed Then
            TimerBlink.Stop()
            If Source = "Sales" Then
                Me.Close()
                Sales.Authorized_Cancel()
                Sales.Authorizhed = False
            ElseIf Source = "Sales Cancel All" Then
                Me.Close()
                Sales.CANCEL_ALL()
                Sales.Authorizhed = False
            ElseIf Source = "Closing" Then
                Me.Close()
                Sales.Delete_On_Close()
                Sales.Authorizhed = False
                Result = True
            ElseIf Source = "Sales List" Then
                Me.Close()
                Sales_List.Authorized_Cancel()
                Sales_List.Authorizhed = False
            End If
            Me.Close()
        End If
        If GlobalVariable.Telegram_UnAutorizhed Then
            TimerBlink.Stop()
            MsgBox("Otorisasi Ditolak. Silahkan Ulangi Atau Lanjutkan Transaksi", MsgBoxStyle.Critical)
            Me.Close()
        End If
        ' The inbox row for this invoice is deleted and both flags are reset on every tick. Each
        ' reply is therefore acted on once, and later ticks wait for a new reply.
        DELETE_Inbox(Sales.txtNoFak.Text, "Pembatalan")
        GlobalVariable.Telegram_Autorizhed = False
        GlobalVariable.Telegram_UnAutorizhed = False
    End Sub
End Class
