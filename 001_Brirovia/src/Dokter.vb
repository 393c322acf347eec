Imports System.Data.SqlClient

' Doctor master (Dokter) for the pharmacy mode, opened from Dokter_List (new or edit).
Public Class Dokter
    Private Sub Dokter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

    Public Sub CEK_Dokter()
        Dim cmd As New SqlCommand("SELECT Nama, Alamat, Telepon FROM Dokter WHERE Kode=@Kode")
        cmd.Parameters.AddWithValue("@Kode", txtKode.Text)
        Using rd As SqlDataReader = ExecuteReaderSafe(cmd)
            If rd.Read Then
                txtNama.Text = rd("Nama").ToString
                txtAlamat.Text = rd("Alamat").ToString
                txtTelepon.Text = rd("Telepon").ToString
                btnSave.Text = "Update"
            Else
                txtNama.Text = ""
                txtAlamat.Text = ""
                txtTelepon.Text = ""
                btnSave.Text = "Simpan"
            End If
        End Using
        txtNama.Select()
    End Sub

    Private Sub txtKode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKode.KeyDown
        If e.KeyCode = Keys.Enter Then CEK_Dokter()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If txtKode.Text.Trim = "" Or txtNama.Text.Trim = "" Then
            MsgBox("Kode dan Nama dokter harus diisi.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim cmd As New SqlCommand("IF EXISTS (SELECT 1 FROM Dokter WHERE Kode=@Kode) UPDATE Dokter SET Nama=@Nama,Alamat=@Alamat,Telepon=@Telepon WHERE Kode=@Kode " &
                                  "ELSE INSERT INTO Dokter (Kode,Nama,Alamat,Telepon) VALUES (@Kode,@Nama,@Alamat,@Telepon)")
        With cmd.Parameters
            .AddWithValue("@Kode", txtKode.Text.Trim)
            .AddWithValue("@Nama", txtNama.Text.Trim)
            .AddWithValue("@Alamat", txtAlamat.Text)
            .AddWithValue("@Telepon", txtTelepon.Text)
        End With
        ExecuteNonQuerySafe(cmd, "Dokter", True, True)
        Uploader_INS("Dokter", "Kode", txtKode.Text.Trim, "Insert", "", "")
        If Dokter_List.Visible Then
            Dokter_List.SELECT_Dokter()
            Dokter_List.DGX_Dokter()
        End If
        Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
