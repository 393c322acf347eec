Imports System.Data.SqlClient

''' <summary>
''' Change of the logged-in user's password (Users.Password; Login compares it without case).
''' </summary>
Public Class UbahPassword

    Private Sub UbahPassword_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
    End Sub

    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click
        Dim cmd As New SqlCommand("SELECT Password FROM Users WHERE User_ID=@User_ID")
        cmd.Parameters.AddWithValue("@User_ID", GlobalVariable.User_ID)
        Dim lama As String = Convert.ToString(SQL_Safe.ExecuteScalarSafe(cmd))
        If txtLama.Text.Trim.ToUpper <> lama.ToUpper Then
            MsgBox("Password lama salah!", MsgBoxStyle.Critical)
        ElseIf txtBaru.Text.Trim = "" Or txtBaru.Text <> txtBaru2.Text Then
            MsgBox("Password baru kosong atau tidak sama", MsgBoxStyle.Critical)
        Else
            cmd = New SqlCommand("UPDATE Users SET Password=@Password WHERE User_ID=@User_ID")
            cmd.Parameters.AddWithValue("@Password", txtBaru.Text.Trim)
            cmd.Parameters.AddWithValue("@User_ID", GlobalVariable.User_ID)
            SQL_Safe.ExecuteNonQuerySafe(cmd, "UbahPassword")
            MsgBox("Password Tersimpan", MsgBoxStyle.Information)
            Close()
        End If
    End Sub

    Private Sub btnTutup_Click(sender As Object, e As EventArgs) Handles btnTutup.Click
        Close()
    End Sub
End Class
