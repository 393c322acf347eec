Imports DevComponents.DotNetBar.Metro.ColorTables

''' <summary>
''' Lets the user set a lock date stored in My_Setting, guarded by a password kept in the same
''' table, and holds a hidden panel for changing that password.
''' </summary>
Public Class Lock_Date

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Applies the saved style index to the style manager, then the checks below choose a
        ' matching form background; an index outside 0 to 9 leaves the designer's BackColor
        ' unchanged.
        StyleManager.ManagerStyle = My.Settings.Style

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
        ' Puts focus on the password box so the user can type straight away.
        txtPassword.Select()
    End Sub

    Private Sub btnSavePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavePassword.Click
        Dim Password As String

        ' Both new-password fields must match before the stored password is even read.
        If PswBaruTxt.Text = PswBaru2Txt.Text Then


            'Cek password lama
            'Buat dataset 
            Dim dt As New DataTable
            DTCreate("select Lock_Password from My_Setting", dt)

            ' If My_Setting holds several rows, the last row's value wins; a NULL column becomes
            ' an empty password.
            For Each Dr As DataRow In dt.Rows
                If Not IsDBNull(Dr("Lock_Password")) Then
                    Password = Dr("Lock_Password")
                Else
                    Password = ""
                End If
            Next



            ' With no password set yet, the stored value is empty, so leaving the old-password box
            ' blank passes this check and saves the first password.
            If Password = PswLamaTxt.Text Then
                'Simpan Password Baru
                DMLSql.Connection = CONN.Open
                DMLSql.CommandType = CommandType.Text
                ' The update has no WHERE clause, so every row of My_Setting gets the new
                ' password.
                DMLSql.CommandText = "update My_Setting set Lock_Password = @Lock_Password"
                ' DMLSql is not local to this form, so its parameters are cleared before adding
                ' and again after executing, leaving nothing stale for its next use.
                DMLSql.Parameters.Clear()
                DMLSql.Parameters.AddWithValue("@Lock_Password", PswBaruTxt.Text)

                ' The name of the current handler is passed to ExecuteNonQuerySafe together with
                ' the command.
                ExecuteNonQuerySafe(DMLSql, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                DMLSql.Parameters.Clear()

                MsgBox("Password berhasil diubah", vbInformation)
            Else
                MsgBox("Password tidak berhasil diubah. Password lama tidak benar", vbCritical)
            End If

        Else
            MsgBox("Password Baru tidak sama", vbCritical)
        End If

    End Sub

    Private Sub btnLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLock.Click

        'Cek password
        Dim Password As String = ""

        Dim dt As New DataTable
        DTCreate("select Lock_Password from My_Setting", dt)

        For Each Dr As DataRow In dt.Rows
            If Not IsDBNull(Dr("Lock_Password")) Then
                Password = Dr("Lock_Password")
            Else
                Password = ""
            End If
        Next

        ' Locking is refused until a password has been saved through the change-password panel.
        If Password = "" Then
            MsgBox("Password Belum di tentukan. Silahkan ubah password terlebih dahulu", vbExclamation)
            Exit Sub
        End If

        If Password = txtPassword.Text Then

            'Update Database
            DMLSql.Connection = CONN.Open
            DMLSql.CommandType = CommandType.Text
            DMLSql.CommandText = "update My_Setting set Lock_Date = @Lock_Date"
            DMLSql.Parameters.Clear()
            ' Only the date part is stored, so choosing a day at 14:30 saves midnight of that day.
            DMLSql.Parameters.AddWithValue("@Lock_Date", dtTanggal.Value.Date)

            ExecuteNonQuerySafe(DMLSql, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            DMLSql.Parameters.Clear()

            MsgBox("Sukses", MsgBoxStyle.Information)

            ' Keeps the LockDate variable in step with the value just written to the table.
            LockDate = dtTanggal.Value.Date

        Else
            MsgBox("Gagal. Password salah", MsgBoxStyle.Critical)
        End If

    End Sub

    Private Sub btnChangePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangePassword.Click
        ' Each click flips the change-password panel between shown and hidden.
        If grpUbahPassword.Visible Then
            grpUbahPassword.Visible = False
        Else
            grpUbahPassword.Visible = True
        End If

    End Sub


End Class
