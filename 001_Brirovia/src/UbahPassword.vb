Imports System.Data.SqlClient

''' <summary>
''' Change of the logged-in user's password (Users.Password; Login compares it without case).
''' </summary>
Public Class UbahPassword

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
