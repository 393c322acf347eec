Imports System.Data.SqlClient

''' <summary>
''' User master (Users table). Find_User fills txtUserID and calls CEK_User; Find_Account
''' (StatusAkun "Users") fills txtKas_ID with the user's default cash account.
''' </summary>
Public Class Users

    Private Sub Users_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

        Dim dt As New DataTable
        DTCreate("SELECT DISTINCT Level FROM Hak_Akses", dt)
        For Each r As DataRow In dt.Rows : cboLevel.Items.Add(r(0).ToString) : Next
        dt = New DataTable : DTCreate("SELECT Kode FROM Lokasi", dt)
        For Each r As DataRow In dt.Rows : cboLokasi.Items.Add(r(0).ToString) : Next
    End Sub

    Public Sub CEK_User()
        Dim dt As New DataTable
        Dim cmd As New SqlCommand("SELECT * FROM Users WHERE User_ID=@User_ID")
        cmd.Parameters.AddWithValue("@User_ID", txtUserID.Text)
        Using r As SqlDataReader = SQL_Safe.ExecuteReaderSafe(cmd)
            If r IsNot Nothing Then dt.Load(r)
        End Using
        If dt.Rows.Count = 0 Then Return
        With dt.Rows(0)
            txtUserName.Text = .Item("UserName").ToString : txtPassword.Text = .Item("Password").ToString
            cboLevel.Text = .Item("Level").ToString : cboLokasi.Text = .Item("Lokasi").ToString
            txtKas_ID.Text = .Item("DefaultKas").ToString
        End With
    End Sub

    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click
        If txtUserID.Text = "" Or txtUserName.Text = "" Or txtPassword.Text = "" Then
            MsgBox("Isi User ID, User Name dan Password", MsgBoxStyle.Critical) : Return
        End If
        Dim cmd As New SqlCommand("IF EXISTS (SELECT * FROM Users WHERE User_ID=@User_ID) UPDATE Users SET UserName=@UserName, Password=@Password, Level=@Level, Lokasi=@Lokasi, DefaultKas=@DefaultKas WHERE User_ID=@User_ID ELSE INSERT INTO Users (User_ID, UserName, Password, Level, Lokasi, DefaultKas) VALUES (@User_ID, @UserName, @Password, @Level, @Lokasi, @DefaultKas)")
        With cmd.Parameters
            .AddWithValue("@User_ID", txtUserID.Text) : .AddWithValue("@UserName", txtUserName.Text)
            .AddWithValue("@Password", txtPassword.Text) : .AddWithValue("@Level", cboLevel.Text)
            .AddWithValue("@Lokasi", cboLokasi.Text) : .AddWithValue("@DefaultKas", txtKas_ID.Text)
        End With
        SQL_Safe.ExecuteNonQuerySafe(cmd, "Users.Simpan")
        MsgBox("Data Tersimpan", MsgBoxStyle.Information)
    End Sub

    Private Sub btnHapus_Click(sender As Object, e As EventArgs) Handles btnHapus.Click
        If txtUserID.Text = GlobalVariable.User_ID Then MsgBox("User yang sedang login tidak bisa dihapus", MsgBoxStyle.Critical) : Return
        If MsgBox("Hapus User " & txtUserName.Text & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return
        Dim cmd As New SqlCommand("DELETE FROM Users WHERE User_ID=@User_ID")
        cmd.Parameters.AddWithValue("@User_ID", txtUserID.Text)
        SQL_Safe.ExecuteNonQuerySafe(cmd, "Users.Hapus")
        btnBaru.PerformClick()
    End Sub

    Private Sub btnBaru_Click(sender As Object, e As EventArgs) Handles btnBaru.Click
        For Each c In {txtUserID, txtUserName, txtPassword, txtKas_ID} : c.Text = "" : Next
        cboLevel.Text = "" : cboLokasi.Text = ""
        txtUserID.Select()
    End Sub

    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        Find_User.Status = "Input User"
        Find_User.ShowDialog(Me)
    End Sub

    Private Sub btnKas_Click(sender As Object, e As EventArgs) Handles btnKas.Click
        GlobalVariable.StatusAkun = "Users"
        Find_Account.ShowDialog(Me)
    End Sub

    Private Sub btnTutup_Click(sender As Object, e As EventArgs) Handles btnTutup.Click
        Close()
    End Sub
End Class
